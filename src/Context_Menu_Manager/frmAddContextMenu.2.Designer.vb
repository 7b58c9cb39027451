Namespace Context_Menu_Manager
Partial Class frmAddContextMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents taiAddNormal As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents taiAddCustom As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents taiAddAdmin As DevComponents.DotNetBar.TabItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grpFileCM As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rabFileTakeOwner As System.Windows.Forms.RadioButton
    Friend WithEvents rabFileDefault As System.Windows.Forms.RadioButton
    Friend WithEvents grpDirectoryCM As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents rabDirectoryTakeOwner As System.Windows.Forms.RadioButton
    Friend WithEvents rabDirectoryDefault As System.Windows.Forms.RadioButton
    Friend WithEvents rabDirectoryAdminCMD As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkShiftNeeded As System.Windows.Forms.CheckBox
    Friend WithEvents picOpenIcon As System.Windows.Forms.PictureBox
    Friend WithEvents txtIconPath As System.Windows.Forms.TextBox
    Friend WithEvents lblIcon As System.Windows.Forms.Label
    Friend WithEvents grpTarget As System.Windows.Forms.GroupBox
    Friend WithEvents cboURL As System.Windows.Forms.ComboBox
    Friend WithEvents rbOpenURL As System.Windows.Forms.RadioButton
    Friend WithEvents picOpenFile As System.Windows.Forms.PictureBox
    Friend WithEvents rbRunFile As System.Windows.Forms.RadioButton
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents chkDirectoryBackground As System.Windows.Forms.CheckBox
    Friend WithEvents txtItemName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents chkFolder As System.Windows.Forms.CheckBox
    Friend WithEvents chkFile As System.Windows.Forms.CheckBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents AdvTree1 As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeRootFile As DevComponents.AdvTree.Node
    Friend WithEvents NodeFileNotepad As DevComponents.AdvTree.Node
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents NodeRootFolder As DevComponents.AdvTree.Node
    Friend WithEvents NodeFolderOpenCMDHere As DevComponents.AdvTree.Node
    Friend WithEvents NodeFolderCopyListToClipboard As DevComponents.AdvTree.Node
    Friend WithEvents NodeFolderAddFind As DevComponents.AdvTree.Node
    Friend WithEvents NodeFolderStartMenuPin As DevComponents.AdvTree.Node
    Friend WithEvents NodeRootDirectory As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryFolderOptions As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryEmptyFolderAndSubfolders As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryEmptyFolderAndSubfoldersPrompt As DevComponents.AdvTree.Node
    Friend WithEvents NodeRootDirectoryBackground As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGSelectAll As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGShowHideHiddenFile As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGShowHideKnownFileExtension As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGEmptyRecycleBin As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGPlayAll As DevComponents.AdvTree.Node

End Class
End Namespace
