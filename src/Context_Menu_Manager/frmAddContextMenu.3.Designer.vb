Namespace Context_Menu_Manager
Partial Class frmAddContextMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents NodeRootAllFileSystemObjects As DevComponents.AdvTree.Node
    Friend WithEvents NodeAFSOEncryptionContextMenu As DevComponents.AdvTree.Node
    Friend WithEvents NodeAFSOCopyToFolder As DevComponents.AdvTree.Node
    Friend WithEvents NodeAFSOMoveToFolder As DevComponents.AdvTree.Node
    Friend WithEvents NodeRootLibraryFolderBG As DevComponents.AdvTree.Node
    Friend WithEvents NodeLibraryFolderBGPlayAll As DevComponents.AdvTree.Node
    Friend WithEvents NodeRootDrive As DevComponents.AdvTree.Node
    Friend WithEvents NodeDriveDefrag As DevComponents.AdvTree.Node
    Friend WithEvents NodeDriveDiskCleanup As DevComponents.AdvTree.Node
    Friend WithEvents NodeDriveAddFind As DevComponents.AdvTree.Node
    Friend WithEvents NodeRootDesktop As DevComponents.AdvTree.Node
    Friend WithEvents NodeDesktopFlip3D As DevComponents.AdvTree.Node
    Friend WithEvents NodeDesktopDisplayDPI As DevComponents.AdvTree.Node
    Friend WithEvents NodeDesktopUserFolder As DevComponents.AdvTree.Node
    Friend WithEvents NodeRootSpecifiedFileType As DevComponents.AdvTree.Node
    Friend WithEvents NodeSFTRegDLL As DevComponents.AdvTree.Node
    Friend WithEvents NodeSFTRegOCX As DevComponents.AdvTree.Node
    Friend WithEvents NodeSFTCopyTXTToClipboard As DevComponents.AdvTree.Node
    Friend WithEvents NodeRootNew As DevComponents.AdvTree.Node
    Friend WithEvents NodeDotreg As DevComponents.AdvTree.Node
    Friend WithEvents NodeDothtml As DevComponents.AdvTree.Node
    Friend WithEvents NodeDotbat As DevComponents.AdvTree.Node
    Friend WithEvents NodeDotcmd As DevComponents.AdvTree.Node
    Friend WithEvents NodeDotini As DevComponents.AdvTree.Node
    Friend WithEvents chkExpandAll As System.Windows.Forms.CheckBox
    Friend WithEvents NodeDirectoryBGEmptyClipboard As DevComponents.AdvTree.Node
    Friend WithEvents NodeDesktopRemoveHardware As DevComponents.AdvTree.Node
    Friend WithEvents NodeDesktopCreateSR As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGOpenCDDoor As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGCloseCDDoor As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGStartScreenSaver As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGTurnOffMonitor As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGMuteVolume As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGVolume As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryHideFileFolder As DevComponents.AdvTree.Node
    Friend WithEvents NodeRelockBitLockerDrive As DevComponents.AdvTree.Node
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rabDriveTakeOwner As System.Windows.Forms.RadioButton
    Friend WithEvents rabDriveDefault As System.Windows.Forms.RadioButton
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents livCommandGroup As System.Windows.Forms.ListView
    Friend WithEvents clhTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhCommandLine As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhIconPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhIconIndex As System.Windows.Forms.ColumnHeader
    Friend WithEvents taiCommandGroup As DevComponents.DotNetBar.TabItem
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents clhSubCommand As System.Windows.Forms.ColumnHeader
    Friend WithEvents txbCaption As System.Windows.Forms.TextBox
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NodeDesktopWindowsDefender As DevComponents.AdvTree.Node
    Friend WithEvents NodeFolderScanWithWindowsDefender As DevComponents.AdvTree.Node
    Friend WithEvents NodeLockBitLockerDrive As DevComponents.AdvTree.Node
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
End Class
End Namespace
