Namespace Context_Menu_Manager
Partial Class frmAddContextMenu
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddContextMenu))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("程序", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("链接", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("窗口类型", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("窗口状态", System.Windows.Forms.HorizontalAlignment.Left)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkExpandAll = New System.Windows.Forms.CheckBox()
        Me.AdvTree1 = New DevComponents.AdvTree.AdvTree()
        Me.ilAddNormal = New System.Windows.Forms.ImageList(Me.components)
        Me.NodeRootFile = New DevComponents.AdvTree.Node()
        Me.NodeFileNotepad = New DevComponents.AdvTree.Node()
        Me.NodeFileCopyToClipboard = New DevComponents.AdvTree.Node()
        Me.NodeRootFolder = New DevComponents.AdvTree.Node()
        Me.NodeFolderOpenCMDHere = New DevComponents.AdvTree.Node()
        Me.NodeFolderCopyListToClipboard = New DevComponents.AdvTree.Node()
        Me.NodeFolderAddFind = New DevComponents.AdvTree.Node()
        Me.NodeFolderStartMenuPin = New DevComponents.AdvTree.Node()
        Me.NodeFolderScanWithWindowsDefender = New DevComponents.AdvTree.Node()
        Me.NodeRootDirectory = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryFolderOptions = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryEmptyFolderAndSubfolders = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryEmptyFolderAndSubfoldersPrompt = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryHideFileFolder = New DevComponents.AdvTree.Node()
        Me.NodeRootDirectoryBackground = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGSelectAll = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGShowHideHiddenFile = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGShowHideKnownFileExtension = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGEmptyRecycleBin = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGEmptyClipboard = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGPlayAll = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGOpenCDDoor = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGCloseCDDoor = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGStartScreenSaver = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGLockWorkStation = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGTurnOffMonitor = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGTurnoffMonitorAndLockComputer = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGMuteVolume = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryBGVolume = New DevComponents.AdvTree.Node()
        Me.NodeRootCompressedFolder = New DevComponents.AdvTree.Node()
        Me.NodeCompressedFolderSearch = New DevComponents.AdvTree.Node()
        Me.NodeRootLibraryFolderBG = New DevComponents.AdvTree.Node()
        Me.NodeLibraryFolderBGPlayAll = New DevComponents.AdvTree.Node()
        Me.NodeRootAllFileSystemObjects = New DevComponents.AdvTree.Node()
        Me.NodeAFSOEncryptionContextMenu = New DevComponents.AdvTree.Node()
        Me.NodeAFSOCopyToFolder = New DevComponents.AdvTree.Node()
        Me.NodeAFSOMoveToFolder = New DevComponents.AdvTree.Node()
        Me.NodeRootDrive = New DevComponents.AdvTree.Node()
        Me.NodeDriveDefrag = New DevComponents.AdvTree.Node()
        Me.NodeDriveDiskCleanup = New DevComponents.AdvTree.Node()
        Me.NodeDriveAddFind = New DevComponents.AdvTree.Node()
        Me.NodeLockBitLockerDrive = New DevComponents.AdvTree.Node()
        Me.NodeRelockBitLockerDrive = New DevComponents.AdvTree.Node()
        Me.NodeRootDesktop = New DevComponents.AdvTree.Node()
        Me.NodeDesktopFind = New DevComponents.AdvTree.Node()
        Me.NodeDesktopFlip3D = New DevComponents.AdvTree.Node()
        Me.NodeDesktopDisplayDPI = New DevComponents.AdvTree.Node()
        Me.NodeDesktopUserFolder = New DevComponents.AdvTree.Node()
        Me.NodeDesktopRemoveHardware = New DevComponents.AdvTree.Node()
        Me.NodeDesktopCreateSR = New DevComponents.AdvTree.Node()
        Me.NodeDesktopSafeMode = New DevComponents.AdvTree.Node()
        Me.NodeDesktopWindowsDefender = New DevComponents.AdvTree.Node()
        Me.NodeDesktopChoosePowerPlan = New DevComponents.AdvTree.Node()
        Me.NodeDesktopDisableScreenSaver = New DevComponents.AdvTree.Node()
        Me.NodeRootComputer = New DevComponents.AdvTree.Node()
        Me.NodeComputerAdminTools = New DevComponents.AdvTree.Node()
        Me.NodeComputerDeviceManager = New DevComponents.AdvTree.Node()
        Me.NodeRootSpecifiedFileType = New DevComponents.AdvTree.Node()
        Me.NodeSFTRegDLL = New DevComponents.AdvTree.Node()
        Me.NodeSFTRegOCX = New DevComponents.AdvTree.Node()
        Me.NodeSFTCopyTXTToClipboard = New DevComponents.AdvTree.Node()
        Me.NodeRootNew = New DevComponents.AdvTree.Node()
        Me.NodeDotreg = New DevComponents.AdvTree.Node()
        Me.NodeDothtml = New DevComponents.AdvTree.Node()
        Me.NodeDotbat = New DevComponents.AdvTree.Node()
        Me.NodeDotcmd = New DevComponents.AdvTree.Node()
        Me.NodeDotini = New DevComponents.AdvTree.Node()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.taiAddNormal = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.txbAddSendToCaption = New System.Windows.Forms.TextBox()
        Me.pibAddSentTo = New System.Windows.Forms.PictureBox()
        Me.txbAddSendToFolder = New System.Windows.Forms.TextBox()
        Me.btnApplyAddSendTo = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkShiftNeeded = New System.Windows.Forms.CheckBox()
        Me.picOpenIcon = New System.Windows.Forms.PictureBox()
        Me.txtIconPath = New System.Windows.Forms.TextBox()
        Me.grpTarget = New System.Windows.Forms.GroupBox()
        Me.cboURL = New System.Windows.Forms.ComboBox()
        Me.picOpenFile = New System.Windows.Forms.PictureBox()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.rbOpenURL = New System.Windows.Forms.RadioButton()
        Me.rbRunFile = New System.Windows.Forms.RadioButton()
        Me.chkDirectoryBackground = New System.Windows.Forms.CheckBox()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.chkFolder = New System.Windows.Forms.CheckBox()
        Me.chkFile = New System.Windows.Forms.CheckBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.lblIcon = New System.Windows.Forms.Label()
        Me.taiAddCustom = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.txbCaption = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.livCommandGroup = New System.Windows.Forms.ListView()
        Me.clhTitle = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clhCommandLine = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clhIconPath = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clhIconIndex = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clhSubCommand = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ilCommandGroup = New System.Windows.Forms.ImageList(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.taiCommandGroup = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rabDriveTakeOwner = New System.Windows.Forms.RadioButton()
        Me.rabDriveDefault = New System.Windows.Forms.RadioButton()
        Me.grpFileCM = New System.Windows.Forms.GroupBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rabFileTakeOwner = New System.Windows.Forms.RadioButton()
        Me.rabFileDefault = New System.Windows.Forms.RadioButton()
        Me.grpDirectoryCM = New System.Windows.Forms.GroupBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.rabDirectoryTakeOwner = New System.Windows.Forms.RadioButton()
        Me.rabDirectoryDefault = New System.Windows.Forms.RadioButton()
        Me.rabDirectoryAdminCMD = New System.Windows.Forms.RadioButton()
        Me.taiAddAdmin = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.btnXCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnXSave = New DevComponents.DotNetBar.ButtonX()
        Me.llWinUtilities = New System.Windows.Forms.LinkLabel()
        Me.NodeFileAdvancedSecurity = New DevComponents.AdvTree.Node()
        Me.NodeDirectoryAdvancedSecurity = New DevComponents.AdvTree.Node()
        Me.NodeDriveAdvancedSecurity = New DevComponents.AdvTree.Node()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.AdvTree1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        CType(Me.pibAddSentTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picOpenIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTarget.SuspendLayout()
        CType(Me.picOpenFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFileCM.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDirectoryCM.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.SystemColors.Window
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Microsoft YaHei", 9.5!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(597, 377)
        Me.TabControl1.Style = DevComponents.DotNetBar.eTabStripStyle.Metro
        Me.TabControl1.TabIndex = 16
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.taiAddNormal)
        Me.TabControl1.Tabs.Add(Me.taiAddAdmin)
        Me.TabControl1.Tabs.Add(Me.taiCommandGroup)
        Me.TabControl1.Tabs.Add(Me.taiAddCustom)
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.TabControlPanel1.Controls.Add(Me.Panel1)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(597, 344)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.taiAddNormal
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.chkExpandAll)
        Me.Panel1.Controls.Add(Me.AdvTree1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(595, 342)
        Me.Panel1.TabIndex = 0
        '
        'chkExpandAll
        '
        Me.chkExpandAll.AutoSize = True
        Me.chkExpandAll.Location = New System.Drawing.Point(9, 312)
        Me.chkExpandAll.Name = "chkExpandAll"
        Me.chkExpandAll.Size = New System.Drawing.Size(88, 21)
        Me.chkExpandAll.TabIndex = 22
        Me.chkExpandAll.Text = "智能展开"
        Me.chkExpandAll.UseVisualStyleBackColor = True
        '
        'AdvTree1
        '
        Me.AdvTree1.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.AdvTree1.AllowDrop = True
        Me.AdvTree1.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.AdvTree1.BackgroundStyle.Class = "TreeBorderKey"
        Me.AdvTree1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.AdvTree1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AdvTree1.DragDropEnabled = False
        Me.AdvTree1.ImageList = Me.ilAddNormal
        Me.AdvTree1.Location = New System.Drawing.Point(0, 0)
        Me.AdvTree1.Name = "AdvTree1"
        Me.AdvTree1.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeRootFile, Me.NodeRootFolder, Me.NodeRootDirectory, Me.NodeRootDirectoryBackground, Me.NodeRootCompressedFolder, Me.NodeRootLibraryFolderBG, Me.NodeRootAllFileSystemObjects, Me.NodeRootDrive, Me.NodeRootDesktop, Me.NodeRootComputer, Me.NodeRootSpecifiedFileType, Me.NodeRootNew})
        Me.AdvTree1.NodesConnector = Me.NodeConnector1
        Me.AdvTree1.NodeSpacing = 8
        Me.AdvTree1.NodeStyle = Me.ElementStyle1
        Me.AdvTree1.PathSeparator = ";"
        Me.AdvTree1.Size = New System.Drawing.Size(595, 308)
        Me.AdvTree1.Styles.Add(Me.ElementStyle1)
        Me.AdvTree1.TabIndex = 19
        '
        'ilAddNormal
        '
        Me.ilAddNormal.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilAddNormal.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilAddNormal.TransparentColor = System.Drawing.Color.Transparent
        '
        'NodeRootFile
        '
        Me.NodeRootFile.Expanded = True
        Me.NodeRootFile.ImageIndex = 0
        Me.NodeRootFile.Name = "NodeRootFile"
        Me.NodeRootFile.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeFileNotepad, Me.NodeFileCopyToClipboard, Me.NodeFileAdvancedSecurity})
        Me.NodeRootFile.Text = "文件"
        '
        'NodeFileNotepad
        '
        Me.NodeFileNotepad.CheckBoxVisible = True
        Me.NodeFileNotepad.Expanded = True
        Me.NodeFileNotepad.Name = "NodeFileNotepad"
        Me.NodeFileNotepad.Text = "使用记事本编辑"
        '
        'NodeFileCopyToClipboard
        '
        Me.NodeFileCopyToClipboard.CheckBoxVisible = True
        Me.NodeFileCopyToClipboard.Expanded = True
        Me.NodeFileCopyToClipboard.Name = "NodeFileCopyToClipboard"
        Me.NodeFileCopyToClipboard.Text = "复制文件路径到剪贴板"
        '
        'NodeRootFolder
        '
        Me.NodeRootFolder.ImageIndex = 1
        Me.NodeRootFolder.Name = "NodeRootFolder"
        Me.NodeRootFolder.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeFolderOpenCMDHere, Me.NodeFolderCopyListToClipboard, Me.NodeFolderAddFind, Me.NodeFolderStartMenuPin, Me.NodeFolderScanWithWindowsDefender})
        Me.NodeRootFolder.Text = "文件夹"
        '
        'NodeFolderOpenCMDHere
        '
        Me.NodeFolderOpenCMDHere.CheckBoxVisible = True
        Me.NodeFolderOpenCMDHere.Expanded = True
        Me.NodeFolderOpenCMDHere.Name = "NodeFolderOpenCMDHere"
        Me.NodeFolderOpenCMDHere.Text = "使用命令提示符打开文件夹"
        '
        'NodeFolderCopyListToClipboard
        '
        Me.NodeFolderCopyListToClipboard.CheckBoxVisible = True
        Me.NodeFolderCopyListToClipboard.Expanded = True
        Me.NodeFolderCopyListToClipboard.Name = "NodeFolderCopyListToClipboard"
        Me.NodeFolderCopyListToClipboard.Text = "复制文件夹中的文件列表到剪贴板"
        '
        'NodeFolderAddFind
        '
        Me.NodeFolderAddFind.CheckBoxVisible = True
        Me.NodeFolderAddFind.Expanded = True
        Me.NodeFolderAddFind.Name = "NodeFolderAddFind"
        Me.NodeFolderAddFind.Text = "添加搜索"
        '
        'NodeFolderStartMenuPin
        '
        Me.NodeFolderStartMenuPin.CheckBoxVisible = True
        Me.NodeFolderStartMenuPin.Expanded = True
        Me.NodeFolderStartMenuPin.Name = "NodeFolderStartMenuPin"
        Me.NodeFolderStartMenuPin.Text = "固定到开始菜单"
        '
        'NodeFolderScanWithWindowsDefender
        '
        Me.NodeFolderScanWithWindowsDefender.CheckBoxVisible = True
        Me.NodeFolderScanWithWindowsDefender.Expanded = True
        Me.NodeFolderScanWithWindowsDefender.Name = "NodeFolderScanWithWindowsDefender"
        Me.NodeFolderScanWithWindowsDefender.Text = "使用 Windows Defender 扫描"
        '
        'NodeRootDirectory
        '
        Me.NodeRootDirectory.ImageIndex = 2
        Me.NodeRootDirectory.Name = "NodeRootDirectory"
        Me.NodeRootDirectory.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeDirectoryFolderOptions, Me.NodeDirectoryEmptyFolderAndSubfolders, Me.NodeDirectoryEmptyFolderAndSubfoldersPrompt, Me.NodeDirectoryHideFileFolder, Me.NodeDirectoryAdvancedSecurity})
        Me.NodeRootDirectory.Text = "文件夹"
        '
        'NodeDirectoryFolderOptions
        '
        Me.NodeDirectoryFolderOptions.CheckBoxVisible = True
        Me.NodeDirectoryFolderOptions.Expanded = True
        Me.NodeDirectoryFolderOptions.Name = "NodeDirectoryFolderOptions"
        Me.NodeDirectoryFolderOptions.Text = "添加十二种文件夹优化方案"
        '
        'NodeDirectoryEmptyFolderAndSubfolders
        '
        Me.NodeDirectoryEmptyFolderAndSubfolders.CheckBoxVisible = True
        Me.NodeDirectoryEmptyFolderAndSubfolders.Expanded = True
        Me.NodeDirectoryEmptyFolderAndSubfolders.Name = "NodeDirectoryEmptyFolderAndSubfolders"
        Me.NodeDirectoryEmptyFolderAndSubfolders.Text = "清空文件夹和子文件夹"
        '
        'NodeDirectoryEmptyFolderAndSubfoldersPrompt
        '
        Me.NodeDirectoryEmptyFolderAndSubfoldersPrompt.CheckBoxVisible = True
        Me.NodeDirectoryEmptyFolderAndSubfoldersPrompt.Expanded = True
        Me.NodeDirectoryEmptyFolderAndSubfoldersPrompt.Name = "NodeDirectoryEmptyFolderAndSubfoldersPrompt"
        Me.NodeDirectoryEmptyFolderAndSubfoldersPrompt.Text = "清空文件夹和子文件夹前添加确认框"
        '
        'NodeDirectoryHideFileFolder
        '
        Me.NodeDirectoryHideFileFolder.CheckBoxVisible = True
        Me.NodeDirectoryHideFileFolder.Expanded = True
        Me.NodeDirectoryHideFileFolder.Name = "NodeDirectoryHideFileFolder"
        Me.NodeDirectoryHideFileFolder.Text = "隐藏或显示文件夹中的文件"
        '
        'NodeRootDirectoryBackground
        '
        Me.NodeRootDirectoryBackground.ImageIndex = 3
        Me.NodeRootDirectoryBackground.Name = "NodeRootDirectoryBackground"
        Me.NodeRootDirectoryBackground.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeDirectoryBGSelectAll, Me.NodeDirectoryBGShowHideHiddenFile, Me.NodeDirectoryBGShowHideKnownFileExtension, Me.NodeDirectoryBGEmptyRecycleBin, Me.NodeDirectoryBGEmptyClipboard, Me.NodeDirectoryBGPlayAll, Me.NodeDirectoryBGOpenCDDoor, Me.NodeDirectoryBGCloseCDDoor, Me.NodeDirectoryBGStartScreenSaver, Me.NodeDirectoryBGLockWorkStation, Me.NodeDirectoryBGTurnOffMonitor, Me.NodeDirectoryBGTurnoffMonitorAndLockComputer, Me.NodeDirectoryBGMuteVolume, Me.NodeDirectoryBGVolume})
        Me.NodeRootDirectoryBackground.Text = "文件夹背景"
        '
        'NodeDirectoryBGSelectAll
        '
        Me.NodeDirectoryBGSelectAll.CheckBoxVisible = True
        Me.NodeDirectoryBGSelectAll.Expanded = True
        Me.NodeDirectoryBGSelectAll.Name = "NodeDirectoryBGSelectAll"
        Me.NodeDirectoryBGSelectAll.Text = "全选文件夹中的所有文件"
        '
        'NodeDirectoryBGShowHideHiddenFile
        '
        Me.NodeDirectoryBGShowHideHiddenFile.CheckBoxVisible = True
        Me.NodeDirectoryBGShowHideHiddenFile.Expanded = True
        Me.NodeDirectoryBGShowHideHiddenFile.Name = "NodeDirectoryBGShowHideHiddenFile"
        Me.NodeDirectoryBGShowHideHiddenFile.Text = "显示或隐藏文件夹中的隐藏文件"
        '
        'NodeDirectoryBGShowHideKnownFileExtension
        '
        Me.NodeDirectoryBGShowHideKnownFileExtension.CheckBoxVisible = True
        Me.NodeDirectoryBGShowHideKnownFileExtension.Expanded = True
        Me.NodeDirectoryBGShowHideKnownFileExtension.Name = "NodeDirectoryBGShowHideKnownFileExtension"
        Me.NodeDirectoryBGShowHideKnownFileExtension.Text = "显示或隐藏文件夹中已知文件的扩展名"
        '
        'NodeDirectoryBGEmptyRecycleBin
        '
        Me.NodeDirectoryBGEmptyRecycleBin.CheckBoxVisible = True
        Me.NodeDirectoryBGEmptyRecycleBin.Expanded = True
        Me.NodeDirectoryBGEmptyRecycleBin.Name = "NodeDirectoryBGEmptyRecycleBin"
        Me.NodeDirectoryBGEmptyRecycleBin.Text = "清空回收站"
        '
        'NodeDirectoryBGEmptyClipboard
        '
        Me.NodeDirectoryBGEmptyClipboard.CheckBoxVisible = True
        Me.NodeDirectoryBGEmptyClipboard.Expanded = True
        Me.NodeDirectoryBGEmptyClipboard.Name = "NodeDirectoryBGEmptyClipboard"
        Me.NodeDirectoryBGEmptyClipboard.Text = "清空剪贴板"
        '
        'NodeDirectoryBGPlayAll
        '
        Me.NodeDirectoryBGPlayAll.CheckBoxVisible = True
        Me.NodeDirectoryBGPlayAll.Expanded = True
        Me.NodeDirectoryBGPlayAll.Name = "NodeDirectoryBGPlayAll"
        Me.NodeDirectoryBGPlayAll.Text = "播放文件夹中的所有文件"
        '
        'NodeDirectoryBGOpenCDDoor
        '
        Me.NodeDirectoryBGOpenCDDoor.CheckBoxVisible = True
        Me.NodeDirectoryBGOpenCDDoor.Expanded = True
        Me.NodeDirectoryBGOpenCDDoor.Name = "NodeDirectoryBGOpenCDDoor"
        Me.NodeDirectoryBGOpenCDDoor.Text = "弹出或收回CD刻录机光驱舱"
        '
        'NodeDirectoryBGCloseCDDoor
        '
        Me.NodeDirectoryBGCloseCDDoor.CheckBoxVisible = True
        Me.NodeDirectoryBGCloseCDDoor.Expanded = True
        Me.NodeDirectoryBGCloseCDDoor.Name = "NodeDirectoryBGCloseCDDoor"
        Me.NodeDirectoryBGCloseCDDoor.Text = "弹出或收回CD刻录机光驱舱"
        '
        'NodeDirectoryBGStartScreenSaver
        '
        Me.NodeDirectoryBGStartScreenSaver.CheckBoxVisible = True
        Me.NodeDirectoryBGStartScreenSaver.Expanded = True
        Me.NodeDirectoryBGStartScreenSaver.Name = "NodeDirectoryBGStartScreenSaver"
        Me.NodeDirectoryBGStartScreenSaver.Text = "启动屏幕保护程序"
        '
        'NodeDirectoryBGLockWorkStation
        '
        Me.NodeDirectoryBGLockWorkStation.CheckBoxVisible = True
        Me.NodeDirectoryBGLockWorkStation.Expanded = True
        Me.NodeDirectoryBGLockWorkStation.Name = "NodeDirectoryBGLockWorkStation"
        Me.NodeDirectoryBGLockWorkStation.Text = "锁定计算机"
        '
        'NodeDirectoryBGTurnOffMonitor
        '
        Me.NodeDirectoryBGTurnOffMonitor.CheckBoxVisible = True
        Me.NodeDirectoryBGTurnOffMonitor.Expanded = True
        Me.NodeDirectoryBGTurnOffMonitor.Name = "NodeDirectoryBGTurnOffMonitor"
        Me.NodeDirectoryBGTurnOffMonitor.Text = "关闭显示器"
        '
        'NodeDirectoryBGTurnoffMonitorAndLockComputer
        '
        Me.NodeDirectoryBGTurnoffMonitorAndLockComputer.CheckBoxVisible = True
        Me.NodeDirectoryBGTurnoffMonitorAndLockComputer.Expanded = True
        Me.NodeDirectoryBGTurnoffMonitorAndLockComputer.Name = "NodeDirectoryBGTurnoffMonitorAndLockComputer"
        Me.NodeDirectoryBGTurnoffMonitorAndLockComputer.Text = "关闭显示器并锁定计算机"
        '
        'NodeDirectoryBGMuteVolume
        '
        Me.NodeDirectoryBGMuteVolume.CheckBoxVisible = True
        Me.NodeDirectoryBGMuteVolume.Expanded = True
        Me.NodeDirectoryBGMuteVolume.Name = "NodeDirectoryBGMuteVolume"
        Me.NodeDirectoryBGMuteVolume.Text = "全面静音"
        '
        'NodeDirectoryBGVolume
        '
        Me.NodeDirectoryBGVolume.CheckBoxVisible = True
        Me.NodeDirectoryBGVolume.Expanded = True
        Me.NodeDirectoryBGVolume.Name = "NodeDirectoryBGVolume"
        Me.NodeDirectoryBGVolume.Text = "音量"
        '
        'NodeRootCompressedFolder
        '
        Me.NodeRootCompressedFolder.ImageIndex = 4
        Me.NodeRootCompressedFolder.Name = "NodeRootCompressedFolder"
        Me.NodeRootCompressedFolder.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeCompressedFolderSearch})
        Me.NodeRootCompressedFolder.Text = "压缩文件"
        '
        'NodeCompressedFolderSearch
        '
        Me.NodeCompressedFolderSearch.CheckBoxVisible = True
        Me.NodeCompressedFolderSearch.Expanded = True
        Me.NodeCompressedFolderSearch.Name = "NodeCompressedFolderSearch"
        Me.NodeCompressedFolderSearch.Text = "添加搜索"
        '
        'NodeRootLibraryFolderBG
        '
        Me.NodeRootLibraryFolderBG.ImageIndex = 5
        Me.NodeRootLibraryFolderBG.Name = "NodeRootLibraryFolderBG"
        Me.NodeRootLibraryFolderBG.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeLibraryFolderBGPlayAll})
        Me.NodeRootLibraryFolderBG.Text = "库文件夹背景"
        '
        'NodeLibraryFolderBGPlayAll
        '
        Me.NodeLibraryFolderBGPlayAll.CheckBoxVisible = True
        Me.NodeLibraryFolderBGPlayAll.Expanded = True
        Me.NodeLibraryFolderBGPlayAll.Name = "NodeLibraryFolderBGPlayAll"
        Me.NodeLibraryFolderBGPlayAll.Text = "播放文件夹中的所有文件"
        '
        'NodeRootAllFileSystemObjects
        '
        Me.NodeRootAllFileSystemObjects.ImageIndex = 6
        Me.NodeRootAllFileSystemObjects.Name = "NodeRootAllFileSystemObjects"
        Me.NodeRootAllFileSystemObjects.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeAFSOEncryptionContextMenu, Me.NodeAFSOCopyToFolder, Me.NodeAFSOMoveToFolder})
        Me.NodeRootAllFileSystemObjects.Text = "所有的文件系统对象"
        '
        'NodeAFSOEncryptionContextMenu
        '
        Me.NodeAFSOEncryptionContextMenu.CheckBoxVisible = True
        Me.NodeAFSOEncryptionContextMenu.Expanded = True
        Me.NodeAFSOEncryptionContextMenu.Name = "NodeAFSOEncryptionContextMenu"
        Me.NodeAFSOEncryptionContextMenu.Text = "添加加密和解密右键菜单"
        '
        'NodeAFSOCopyToFolder
        '
        Me.NodeAFSOCopyToFolder.CheckBoxVisible = True
        Me.NodeAFSOCopyToFolder.Expanded = True
        Me.NodeAFSOCopyToFolder.Name = "NodeAFSOCopyToFolder"
        Me.NodeAFSOCopyToFolder.Text = "复制到文件夹"
        '
        'NodeAFSOMoveToFolder
        '
        Me.NodeAFSOMoveToFolder.CheckBoxVisible = True
        Me.NodeAFSOMoveToFolder.Expanded = True
        Me.NodeAFSOMoveToFolder.Name = "NodeAFSOMoveToFolder"
        Me.NodeAFSOMoveToFolder.Text = "移动到文件夹"
        '
        'NodeRootDrive
        '
        Me.NodeRootDrive.Expanded = True
        Me.NodeRootDrive.ImageIndex = 7
        Me.NodeRootDrive.Name = "NodeRootDrive"
        Me.NodeRootDrive.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeDriveDefrag, Me.NodeDriveDiskCleanup, Me.NodeDriveAddFind, Me.NodeLockBitLockerDrive, Me.NodeRelockBitLockerDrive, Me.NodeDriveAdvancedSecurity})
        Me.NodeRootDrive.Text = "驱动器"
        '
        'NodeDriveDefrag
        '
        Me.NodeDriveDefrag.CheckBoxVisible = True
        Me.NodeDriveDefrag.Expanded = True
        Me.NodeDriveDefrag.Name = "NodeDriveDefrag"
        Me.NodeDriveDefrag.Text = "磁盘碎片整理"
        '
        'NodeDriveDiskCleanup
        '
        Me.NodeDriveDiskCleanup.CheckBoxVisible = True
        Me.NodeDriveDiskCleanup.Expanded = True
        Me.NodeDriveDiskCleanup.Name = "NodeDriveDiskCleanup"
        Me.NodeDriveDiskCleanup.Text = "磁盘清理"
        '
        'NodeDriveAddFind
        '
        Me.NodeDriveAddFind.CheckBoxVisible = True
        Me.NodeDriveAddFind.Expanded = True
        Me.NodeDriveAddFind.Name = "NodeDriveAddFind"
        Me.NodeDriveAddFind.Text = "添加搜索"
        '
        'NodeLockBitLockerDrive
        '
        Me.NodeLockBitLockerDrive.CheckBoxVisible = True
        Me.NodeLockBitLockerDrive.Expanded = True
        Me.NodeLockBitLockerDrive.Name = "NodeLockBitLockerDrive"
        Me.NodeLockBitLockerDrive.Text = "锁定BitLocker驱动器"
        '
        'NodeRelockBitLockerDrive
        '
        Me.NodeRelockBitLockerDrive.CheckBoxVisible = True
        Me.NodeRelockBitLockerDrive.Expanded = True
        Me.NodeRelockBitLockerDrive.Name = "NodeRelockBitLockerDrive"
        Me.NodeRelockBitLockerDrive.Text = "重新锁定BitLocker驱动器"
        '
        'NodeRootDesktop
        '
        Me.NodeRootDesktop.Expanded = True
        Me.NodeRootDesktop.ImageIndex = 8
        Me.NodeRootDesktop.Name = "NodeRootDesktop"
        Me.NodeRootDesktop.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeDesktopFind, Me.NodeDesktopFlip3D, Me.NodeDesktopDisplayDPI, Me.NodeDesktopUserFolder, Me.NodeDesktopRemoveHardware, Me.NodeDesktopCreateSR, Me.NodeDesktopSafeMode, Me.NodeDesktopWindowsDefender, Me.NodeDesktopChoosePowerPlan, Me.NodeDesktopDisableScreenSaver})
        Me.NodeRootDesktop.Text = "桌面"
        '
        'NodeDesktopFind
        '
        Me.NodeDesktopFind.CheckBoxVisible = True
        Me.NodeDesktopFind.Expanded = True
        Me.NodeDesktopFind.Name = "NodeDesktopFind"
        Me.NodeDesktopFind.Text = "添加搜索"
        '
        'NodeDesktopFlip3D
        '
        Me.NodeDesktopFlip3D.CheckBoxVisible = True
        Me.NodeDesktopFlip3D.Expanded = True
        Me.NodeDesktopFlip3D.Name = "NodeDesktopFlip3D"
        Me.NodeDesktopFlip3D.Text = "添加 3D 任务视图"
        '
        'NodeDesktopDisplayDPI
        '
        Me.NodeDesktopDisplayDPI.CheckBoxVisible = True
        Me.NodeDesktopDisplayDPI.Expanded = True
        Me.NodeDesktopDisplayDPI.Name = "NodeDesktopDisplayDPI"
        Me.NodeDesktopDisplayDPI.Text = "添加自定义分辨率"
        '
        'NodeDesktopUserFolder
        '
        Me.NodeDesktopUserFolder.CheckBoxVisible = True
        Me.NodeDesktopUserFolder.Expanded = True
        Me.NodeDesktopUserFolder.Name = "NodeDesktopUserFolder"
        Me.NodeDesktopUserFolder.Text = "显示或隐藏用户文件夹"
        '
        'NodeDesktopRemoveHardware
        '
        Me.NodeDesktopRemoveHardware.CheckBoxVisible = True
        Me.NodeDesktopRemoveHardware.Expanded = True
        Me.NodeDesktopRemoveHardware.Name = "NodeDesktopRemoveHardware"
        Me.NodeDesktopRemoveHardware.Text = "弹出无线显示和 USB 设备"
        '
        'NodeDesktopCreateSR
        '
        Me.NodeDesktopCreateSR.CheckBoxVisible = True
        Me.NodeDesktopCreateSR.Expanded = True
        Me.NodeDesktopCreateSR.Name = "NodeDesktopCreateSR"
        Me.NodeDesktopCreateSR.Text = "创建系统还原"
        '
        'NodeDesktopSafeMode
        '
        Me.NodeDesktopSafeMode.CheckBoxVisible = True
        Me.NodeDesktopSafeMode.Name = "NodeDesktopSafeMode"
        Me.NodeDesktopSafeMode.Text = "添加安全模式菜单"
        '
        'NodeDesktopWindowsDefender
        '
        Me.NodeDesktopWindowsDefender.CheckBoxVisible = True
        Me.NodeDesktopWindowsDefender.Expanded = True
        Me.NodeDesktopWindowsDefender.Name = "NodeDesktopWindowsDefender"
        Me.NodeDesktopWindowsDefender.Text = "添加 Windows Defender 扫描菜单"
        '
        'NodeDesktopChoosePowerPlan
        '
        Me.NodeDesktopChoosePowerPlan.CheckBoxVisible = True
        Me.NodeDesktopChoosePowerPlan.Expanded = True
        Me.NodeDesktopChoosePowerPlan.Name = "NodeDesktopChoosePowerPlan"
        Me.NodeDesktopChoosePowerPlan.Text = "添加电源计划选择菜单"
        '
        'NodeDesktopDisableScreenSaver
        '
        Me.NodeDesktopDisableScreenSaver.CheckBoxVisible = True
        Me.NodeDesktopDisableScreenSaver.Expanded = True
        Me.NodeDesktopDisableScreenSaver.Name = "NodeDesktopDisableScreenSaver"
        Me.NodeDesktopDisableScreenSaver.Text = "禁用计算机的屏幕保护程序"
        '
        'NodeRootComputer
        '
        Me.NodeRootComputer.Expanded = True
        Me.NodeRootComputer.ImageIndex = 9
        Me.NodeRootComputer.Name = "NodeRootComputer"
        Me.NodeRootComputer.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeComputerAdminTools, Me.NodeComputerDeviceManager})
        Me.NodeRootComputer.Text = "计算机"
        '
        'NodeComputerAdminTools
        '
        Me.NodeComputerAdminTools.CheckBoxVisible = True
        Me.NodeComputerAdminTools.Name = "NodeComputerAdminTools"
        Me.NodeComputerAdminTools.Text = "打开常用管理程序"
        '
        'NodeComputerDeviceManager
        '
        Me.NodeComputerDeviceManager.CheckBoxVisible = True
        Me.NodeComputerDeviceManager.Expanded = True
        Me.NodeComputerDeviceManager.Name = "NodeComputerDeviceManager"
        Me.NodeComputerDeviceManager.Text = "打开设备管理器"
        '
        'NodeRootSpecifiedFileType
        '
        Me.NodeRootSpecifiedFileType.Expanded = True
        Me.NodeRootSpecifiedFileType.ImageIndex = 10
        Me.NodeRootSpecifiedFileType.Name = "NodeRootSpecifiedFileType"
        Me.NodeRootSpecifiedFileType.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeSFTRegDLL, Me.NodeSFTRegOCX, Me.NodeSFTCopyTXTToClipboard})
        Me.NodeRootSpecifiedFileType.Text = "指定的文件类型"
        '
        'NodeSFTRegDLL
        '
        Me.NodeSFTRegDLL.CheckBoxVisible = True
        Me.NodeSFTRegDLL.Expanded = True
        Me.NodeSFTRegDLL.Name = "NodeSFTRegDLL"
        Me.NodeSFTRegDLL.Text = "注册DLL"
        '
        'NodeSFTRegOCX
        '
        Me.NodeSFTRegOCX.CheckBoxVisible = True
        Me.NodeSFTRegOCX.Expanded = True
        Me.NodeSFTRegOCX.Name = "NodeSFTRegOCX"
        Me.NodeSFTRegOCX.Text = "注册OCX"
        '
        'NodeSFTCopyTXTToClipboard
        '
        Me.NodeSFTCopyTXTToClipboard.CheckBoxVisible = True
        Me.NodeSFTCopyTXTToClipboard.Expanded = True
        Me.NodeSFTCopyTXTToClipboard.Name = "NodeSFTCopyTXTToClipboard"
        Me.NodeSFTCopyTXTToClipboard.Text = "复制内容到剪贴板"
        '
        'NodeRootNew
        '
        Me.NodeRootNew.Expanded = True
        Me.NodeRootNew.ImageIndex = 11
        Me.NodeRootNew.Name = "NodeRootNew"
        Me.NodeRootNew.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.NodeDotreg, Me.NodeDothtml, Me.NodeDotbat, Me.NodeDotcmd, Me.NodeDotini})
        Me.NodeRootNew.Text = "新建"
        '
        'NodeDotreg
        '
        Me.NodeDotreg.CheckBoxVisible = True
        Me.NodeDotreg.Expanded = True
        Me.NodeDotreg.Name = "NodeDotreg"
        Me.NodeDotreg.Text = ".reg"
        '
        'NodeDothtml
        '
        Me.NodeDothtml.CheckBoxVisible = True
        Me.NodeDothtml.Expanded = True
        Me.NodeDothtml.Name = "NodeDothtml"
        Me.NodeDothtml.Text = ".html"
        '
        'NodeDotbat
        '
        Me.NodeDotbat.CheckBoxVisible = True
        Me.NodeDotbat.Expanded = True
        Me.NodeDotbat.Name = "NodeDotbat"
        Me.NodeDotbat.Text = ".bat"
        '
        'NodeDotcmd
        '
        Me.NodeDotcmd.CheckBoxVisible = True
        Me.NodeDotcmd.Expanded = True
        Me.NodeDotcmd.Name = "NodeDotcmd"
        Me.NodeDotcmd.Text = ".cmd"
        '
        'NodeDotini
        '
        Me.NodeDotini.CheckBoxVisible = True
        Me.NodeDotini.Expanded = True
        Me.NodeDotini.Name = "NodeDotini"
        Me.NodeDotini.Text = ".ini"
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.Class = ""
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'taiAddNormal
        '
        Me.taiAddNormal.AttachedControl = Me.TabControlPanel1
        Me.taiAddNormal.Image = CType(resources.GetObject("taiAddNormal.Image"), System.Drawing.Image)
        Me.taiAddNormal.Name = "taiAddNormal"
        Me.taiAddNormal.Text = "添加常规项目"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.Panel3)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(597, 344)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.taiAddCustom
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Window
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.ExpandablePanel1)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(1, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(595, 342)
        Me.Panel3.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(17, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(560, 32)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "新建自定义项目，添加到各类文件和磁盘驱动器右键菜单。"
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.AutoSize = True
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.TopToBottom
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ExpandablePanel1.Controls.Add(Me.txbAddSendToCaption)
        Me.ExpandablePanel1.Controls.Add(Me.pibAddSentTo)
        Me.ExpandablePanel1.Controls.Add(Me.txbAddSendToFolder)
        Me.ExpandablePanel1.Controls.Add(Me.btnApplyAddSendTo)
        Me.ExpandablePanel1.Controls.Add(Me.Label5)
        Me.ExpandablePanel1.Controls.Add(Me.Label4)
        Me.ExpandablePanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ExpandablePanel1.Expanded = False
        Me.ExpandablePanel1.ExpandedBounds = New System.Drawing.Rectangle(0, 244, 595, 98)
        Me.ExpandablePanel1.ExpandOnTitleClick = True
        Me.ExpandablePanel1.Location = New System.Drawing.Point(0, 316)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(595, 26)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExpandablePanel1.Style.BackColor2.Color = System.Drawing.SystemColors.Window
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 66
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel1.TitleStyle.Font = New System.Drawing.Font("Microsoft YaHei", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ExpandablePanel1.TitleStyle.ForeColor.Color = System.Drawing.Color.Red
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "添加""发送到""项目"
        '
        'txbAddSendToCaption
        '
        Me.txbAddSendToCaption.Location = New System.Drawing.Point(134, 67)
        Me.txbAddSendToCaption.Name = "txbAddSendToCaption"
        Me.txbAddSendToCaption.Size = New System.Drawing.Size(307, 24)
        Me.txbAddSendToCaption.TabIndex = 13
        '
        'pibAddSentTo
        '
        Me.pibAddSentTo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pibAddSentTo.Image = CType(resources.GetObject("pibAddSentTo.Image"), System.Drawing.Image)
        Me.pibAddSentTo.Location = New System.Drawing.Point(508, 34)
        Me.pibAddSentTo.Name = "pibAddSentTo"
        Me.pibAddSentTo.Size = New System.Drawing.Size(24, 24)
        Me.pibAddSentTo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibAddSentTo.TabIndex = 12
        Me.pibAddSentTo.TabStop = False
        '
        'txbAddSendToFolder
        '
        Me.txbAddSendToFolder.BackColor = System.Drawing.SystemColors.Window
        Me.txbAddSendToFolder.Location = New System.Drawing.Point(133, 35)
        Me.txbAddSendToFolder.Name = "txbAddSendToFolder"
        Me.txbAddSendToFolder.ReadOnly = True
        Me.txbAddSendToFolder.Size = New System.Drawing.Size(367, 24)
        Me.txbAddSendToFolder.TabIndex = 10
        '
        'btnApplyAddSendTo
        '
        Me.btnApplyAddSendTo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApplyAddSendTo.Enabled = False
        Me.btnApplyAddSendTo.Location = New System.Drawing.Point(449, 65)
        Me.btnApplyAddSendTo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnApplyAddSendTo.Name = "btnApplyAddSendTo"
        Me.btnApplyAddSendTo.Size = New System.Drawing.Size(81, 29)
        Me.btnApplyAddSendTo.TabIndex = 4
        Me.btnApplyAddSendTo.Text = "创建"
        Me.btnApplyAddSendTo.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(53, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 17)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "快捷方式名称:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(74, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "显示名称:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.chkShiftNeeded)
        Me.GroupBox1.Controls.Add(Me.picOpenIcon)
        Me.GroupBox1.Controls.Add(Me.txtIconPath)
        Me.GroupBox1.Controls.Add(Me.grpTarget)
        Me.GroupBox1.Controls.Add(Me.chkDirectoryBackground)
        Me.GroupBox1.Controls.Add(Me.txtItemName)
        Me.GroupBox1.Controls.Add(Me.chkFolder)
        Me.GroupBox1.Controls.Add(Me.chkFile)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.Controls.Add(Me.lblLocation)
        Me.GroupBox1.Controls.Add(Me.lblIcon)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 38)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(557, 267)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        '
        'chkShiftNeeded
        '
        Me.chkShiftNeeded.AutoSize = True
        Me.chkShiftNeeded.Location = New System.Drawing.Point(281, 65)
        Me.chkShiftNeeded.Name = "chkShiftNeeded"
        Me.chkShiftNeeded.Size = New System.Drawing.Size(190, 21)
        Me.chkShiftNeeded.TabIndex = 21
        Me.chkShiftNeeded.Text = "按住Shift键时才显示该选项"
        Me.chkShiftNeeded.UseVisualStyleBackColor = True
        '
        'picOpenIcon
        '
        Me.picOpenIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOpenIcon.Image = CType(resources.GetObject("picOpenIcon.Image"), System.Drawing.Image)
        Me.picOpenIcon.Location = New System.Drawing.Point(475, 226)
        Me.picOpenIcon.Name = "picOpenIcon"
        Me.picOpenIcon.Size = New System.Drawing.Size(24, 24)
        Me.picOpenIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOpenIcon.TabIndex = 20
        Me.picOpenIcon.TabStop = False
        '
        'txtIconPath
        '
        Me.txtIconPath.Location = New System.Drawing.Point(132, 227)
        Me.txtIconPath.Name = "txtIconPath"
        Me.txtIconPath.Size = New System.Drawing.Size(337, 24)
        Me.txtIconPath.TabIndex = 19
        '
        'grpTarget
        '
        Me.grpTarget.Controls.Add(Me.cboURL)
        Me.grpTarget.Controls.Add(Me.picOpenFile)
        Me.grpTarget.Controls.Add(Me.txtFileName)
        Me.grpTarget.Controls.Add(Me.rbOpenURL)
        Me.grpTarget.Controls.Add(Me.rbRunFile)
        Me.grpTarget.Location = New System.Drawing.Point(24, 97)
        Me.grpTarget.Name = "grpTarget"
        Me.grpTarget.Size = New System.Drawing.Size(508, 117)
        Me.grpTarget.TabIndex = 12
        Me.grpTarget.TabStop = False
        Me.grpTarget.Text = "点击时……"
        '
        'cboURL
        '
        Me.cboURL.FormattingEnabled = True
        Me.cboURL.Items.AddRange(New Object() {"https://www.baidu.com", "https://github.com", "https://www.live.com/", "http://www.bing.com", "https://www.google.com", "http://www.yahoo.com", "https://www.mozilla.org/en-US/firefox/new/", ""})
        Me.cboURL.Location = New System.Drawing.Point(130, 74)
        Me.cboURL.Name = "cboURL"
        Me.cboURL.Size = New System.Drawing.Size(315, 25)
        Me.cboURL.TabIndex = 10
        Me.cboURL.Text = "https://www.baidu.com"
        '
        'picOpenFile
        '
        Me.picOpenFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOpenFile.Image = CType(resources.GetObject("picOpenFile.Image"), System.Drawing.Image)
        Me.picOpenFile.Location = New System.Drawing.Point(453, 31)
        Me.picOpenFile.Name = "picOpenFile"
        Me.picOpenFile.Size = New System.Drawing.Size(24, 24)
        Me.picOpenFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOpenFile.TabIndex = 7
        Me.picOpenFile.TabStop = False
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileName.Location = New System.Drawing.Point(130, 31)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(315, 24)
        Me.txtFileName.TabIndex = 6
        '
        'rbOpenURL
        '
        Me.rbOpenURL.AutoSize = True
        Me.rbOpenURL.Location = New System.Drawing.Point(41, 75)
        Me.rbOpenURL.Name = "rbOpenURL"
        Me.rbOpenURL.Size = New System.Drawing.Size(85, 21)
        Me.rbOpenURL.TabIndex = 10
        Me.rbOpenURL.Text = "打开链接"
        Me.rbOpenURL.UseVisualStyleBackColor = True
        '
        'rbRunFile
        '
        Me.rbRunFile.AutoSize = True
        Me.rbRunFile.Checked = True
        Me.rbRunFile.Location = New System.Drawing.Point(42, 32)
        Me.rbRunFile.Name = "rbRunFile"
        Me.rbRunFile.Size = New System.Drawing.Size(84, 21)
        Me.rbRunFile.TabIndex = 8
        Me.rbRunFile.TabStop = True
        Me.rbRunFile.Text = "运行文件"
        Me.rbRunFile.UseVisualStyleBackColor = True
        '
        'chkDirectoryBackground
        '
        Me.chkDirectoryBackground.AutoSize = True
        Me.chkDirectoryBackground.BackColor = System.Drawing.Color.Transparent
        Me.chkDirectoryBackground.Checked = True
        Me.chkDirectoryBackground.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDirectoryBackground.Location = New System.Drawing.Point(358, 28)
        Me.chkDirectoryBackground.Name = "chkDirectoryBackground"
        Me.chkDirectoryBackground.Size = New System.Drawing.Size(96, 21)
        Me.chkDirectoryBackground.TabIndex = 11
        Me.chkDirectoryBackground.Text = "空白区域"
        Me.chkDirectoryBackground.UseVisualStyleBackColor = True
        '
        'txtItemName
        '
        Me.txtItemName.Location = New System.Drawing.Point(103, 64)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(131, 24)
        Me.txtItemName.TabIndex = 4
        '
        'chkFolder
        '
        Me.chkFolder.AutoSize = True
        Me.chkFolder.BackColor = System.Drawing.Color.Transparent
        Me.chkFolder.Checked = True
        Me.chkFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFolder.Location = New System.Drawing.Point(226, 28)
        Me.chkFolder.Name = "chkFolder"
        Me.chkFolder.Size = New System.Drawing.Size(64, 21)
        Me.chkFolder.TabIndex = 2
        Me.chkFolder.Text = "文件夹"
        Me.chkFolder.UseVisualStyleBackColor = True
        '
        'chkFile
        '
        Me.chkFile.AutoSize = True
        Me.chkFile.Checked = True
        Me.chkFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFile.Location = New System.Drawing.Point(106, 28)
        Me.chkFile.Name = "chkFile"
        Me.chkFile.Size = New System.Drawing.Size(46, 21)
        Me.chkFile.TabIndex = 1
        Me.chkFile.Text = "文件"
        Me.chkFile.UseVisualStyleBackColor = True
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(49, 66)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(43, 17)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "名称："
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblLocation.Location = New System.Drawing.Point(35, 29)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(57, 17)
        Me.lblLocation.TabIndex = 0
        Me.lblLocation.Text = "位置(L):"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIcon
        '
        Me.lblIcon.AutoSize = True
        Me.lblIcon.BackColor = System.Drawing.Color.Transparent
        Me.lblIcon.Location = New System.Drawing.Point(32, 229)
        Me.lblIcon.Name = "lblIcon"
        Me.lblIcon.Size = New System.Drawing.Size(94, 17)
        Me.lblIcon.TabIndex = 18
        Me.lblIcon.Text = "菜单图标(I):"
        Me.lblIcon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'taiAddCustom
        '
        Me.taiAddCustom.AttachedControl = Me.TabControlPanel3
        Me.taiAddCustom.Image = CType(resources.GetObject("taiAddCustom.Image"), System.Drawing.Image)
        Me.taiAddCustom.Name = "taiAddCustom"
        Me.taiAddCustom.Text = "添加自定义项目"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.Panel4)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(597, 344)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.taiCommandGroup
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Window
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.cmbLocation)
        Me.Panel4.Controls.Add(Me.txbCaption)
        Me.Panel4.Controls.Add(Me.GroupBox3)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.lblCaption)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(595, 342)
        Me.Panel4.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(259, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(315, 83)
        Me.Label7.TabIndex = 70
        Me.Label7.Text = "新建自定义项目组，添加到各类文件和磁盘驱动器右键菜单。"
        '
        'cmbLocation
        '
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Location = New System.Drawing.Point(366, 156)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(169, 25)
        Me.cmbLocation.TabIndex = 67
        '
        'txbCaption
        '
        Me.txbCaption.Location = New System.Drawing.Point(366, 116)
        Me.txbCaption.Name = "txbCaption"
        Me.txbCaption.Size = New System.Drawing.Size(169, 24)
        Me.txbCaption.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.livCommandGroup)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(242, 342)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "添加自定义组"
        '
        'livCommandGroup
        '
        Me.livCommandGroup.CheckBoxes = True
        Me.livCommandGroup.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clhTitle, Me.clhCommandLine, Me.clhIconPath, Me.clhIconIndex, Me.clhSubCommand})
        Me.livCommandGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.livCommandGroup.FullRowSelect = True
        ListViewGroup1.Header = "程序"
        ListViewGroup1.Name = "lvgProgram"
        ListViewGroup2.Header = "链接"
        ListViewGroup2.Name = "lvgLink"
        ListViewGroup3.Header = "窗口类型"
        ListViewGroup3.Name = "lvgNormalStart"
        ListViewGroup4.Header = "窗口状态"
        ListViewGroup4.Name = "lvgAdvanceStart"
        Me.livCommandGroup.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4})
        Me.livCommandGroup.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.livCommandGroup.Location = New System.Drawing.Point(3, 20)
        Me.livCommandGroup.MultiSelect = False
        Me.livCommandGroup.Name = "livCommandGroup"
        Me.livCommandGroup.Size = New System.Drawing.Size(236, 319)
        Me.livCommandGroup.SmallImageList = Me.ilCommandGroup
        Me.livCommandGroup.TabIndex = 1
        Me.livCommandGroup.UseCompatibleStateImageBehavior = False
        Me.livCommandGroup.View = System.Windows.Forms.View.Details
        '
        'clhTitle
        '
        Me.clhTitle.Text = "名称"
        Me.clhTitle.Width = 200
        '
        'clhCommandLine
        '
        Me.clhCommandLine.Text = ""
        Me.clhCommandLine.Width = 0
        '
        'clhIconPath
        '
        Me.clhIconPath.Text = ""
        Me.clhIconPath.Width = 0
        '
        'clhIconIndex
        '
        Me.clhIconIndex.Text = ""
        Me.clhIconIndex.Width = 0
        '
        'clhSubCommand
        '
        Me.clhSubCommand.Text = ""
        Me.clhSubCommand.Width = 0
        '
        'ilCommandGroup
        '
        Me.ilCommandGroup.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilCommandGroup.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilCommandGroup.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(276, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 17)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "图标显示于:"
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.Location = New System.Drawing.Point(309, 119)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(53, 17)
        Me.lblCaption.TabIndex = 1
        Me.lblCaption.Text = "标题(T):"
        '
        'taiCommandGroup
        '
        Me.taiCommandGroup.AttachedControl = Me.TabControlPanel4
        Me.taiCommandGroup.Image = CType(resources.GetObject("taiCommandGroup.Image"), System.Drawing.Image)
        Me.taiCommandGroup.Name = "taiCommandGroup"
        Me.taiCommandGroup.Text = "添加自定义组"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.Panel2)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(597, 344)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.taiAddAdmin
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.grpFileCM)
        Me.Panel2.Controls.Add(Me.grpDirectoryCM)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(595, 342)
        Me.Panel2.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(17, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(560, 41)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "创建必要的脚本，用于在需要时在系统中运行命令。"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.rabDriveTakeOwner)
        Me.GroupBox2.Controls.Add(Me.rabDriveDefault)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(558, 73)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "磁盘驱动器菜单"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(33, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 17)
        Me.Label1.TabIndex = 4
        '
        'rabDriveTakeOwner
        '
        Me.rabDriveTakeOwner.AutoSize = True
        Me.rabDriveTakeOwner.Location = New System.Drawing.Point(238, 30)
        Me.rabDriveTakeOwner.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rabDriveTakeOwner.Name = "rabDriveTakeOwner"
        Me.rabDriveTakeOwner.Size = New System.Drawing.Size(118, 21)
        Me.rabDriveTakeOwner.TabIndex = 3
        Me.rabDriveTakeOwner.Text = "取得磁盘所有权"
        Me.rabDriveTakeOwner.UseVisualStyleBackColor = True
        '
        'rabDriveDefault
        '
        Me.rabDriveDefault.AutoSize = True
        Me.rabDriveDefault.Checked = True
        Me.rabDriveDefault.Location = New System.Drawing.Point(99, 30)
        Me.rabDriveDefault.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rabDriveDefault.Name = "rabDriveDefault"
        Me.rabDriveDefault.Size = New System.Drawing.Size(112, 21)
        Me.rabDriveDefault.TabIndex = 2
        Me.rabDriveDefault.TabStop = True
        Me.rabDriveDefault.Text = "默认右键菜单"
        Me.rabDriveDefault.UseVisualStyleBackColor = True
        '
        'grpFileCM
        '
        Me.grpFileCM.BackColor = System.Drawing.Color.Transparent
        Me.grpFileCM.Controls.Add(Me.PictureBox8)
        Me.grpFileCM.Controls.Add(Me.Label2)
        Me.grpFileCM.Controls.Add(Me.rabFileTakeOwner)
        Me.grpFileCM.Controls.Add(Me.rabFileDefault)
        Me.grpFileCM.Location = New System.Drawing.Point(18, 227)
        Me.grpFileCM.Name = "grpFileCM"
        Me.grpFileCM.Size = New System.Drawing.Size(558, 73)
        Me.grpFileCM.TabIndex = 27
        Me.grpFileCM.TabStop = False
        Me.grpFileCM.Text = "文件菜单"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(33, 27)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 7
        Me.PictureBox8.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(53, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 17)
        Me.Label2.TabIndex = 4
        '
        'rabFileTakeOwner
        '
        Me.rabFileTakeOwner.AutoSize = True
        Me.rabFileTakeOwner.Location = New System.Drawing.Point(238, 31)
        Me.rabFileTakeOwner.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rabFileTakeOwner.Name = "rabFileTakeOwner"
        Me.rabFileTakeOwner.Size = New System.Drawing.Size(118, 21)
        Me.rabFileTakeOwner.TabIndex = 3
        Me.rabFileTakeOwner.Text = "取得磁盘所有权"
        Me.rabFileTakeOwner.UseVisualStyleBackColor = True
        '
        'rabFileDefault
        '
        Me.rabFileDefault.AutoSize = True
        Me.rabFileDefault.Checked = True
        Me.rabFileDefault.Location = New System.Drawing.Point(99, 31)
        Me.rabFileDefault.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rabFileDefault.Name = "rabFileDefault"
        Me.rabFileDefault.Size = New System.Drawing.Size(112, 21)
        Me.rabFileDefault.TabIndex = 2
        Me.rabFileDefault.TabStop = True
        Me.rabFileDefault.Text = "默认右键菜单"
        Me.rabFileDefault.UseVisualStyleBackColor = True
        '
        'grpDirectoryCM
        '
        Me.grpDirectoryCM.BackColor = System.Drawing.Color.Transparent
        Me.grpDirectoryCM.Controls.Add(Me.PictureBox9)
        Me.grpDirectoryCM.Controls.Add(Me.rabDirectoryTakeOwner)
        Me.grpDirectoryCM.Controls.Add(Me.rabDirectoryDefault)
        Me.grpDirectoryCM.Controls.Add(Me.rabDirectoryAdminCMD)
        Me.grpDirectoryCM.Location = New System.Drawing.Point(18, 136)
        Me.grpDirectoryCM.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpDirectoryCM.Name = "grpDirectoryCM"
        Me.grpDirectoryCM.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpDirectoryCM.Size = New System.Drawing.Size(558, 83)
        Me.grpDirectoryCM.TabIndex = 25
        Me.grpDirectoryCM.TabStop = False
        Me.grpDirectoryCM.Text = "文件夹右键菜单"
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(33, 28)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 6
        Me.PictureBox9.TabStop = False
        '
        'rabDirectoryTakeOwner
        '
        Me.rabDirectoryTakeOwner.AutoSize = True
        Me.rabDirectoryTakeOwner.Location = New System.Drawing.Point(99, 51)
        Me.rabDirectoryTakeOwner.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rabDirectoryTakeOwner.Name = "rabDirectoryTakeOwner"
        Me.rabDirectoryTakeOwner.Size = New System.Drawing.Size(118, 21)
        Me.rabDirectoryTakeOwner.TabIndex = 2
        Me.rabDirectoryTakeOwner.Text = "取得磁盘所有权"
        Me.rabDirectoryTakeOwner.UseVisualStyleBackColor = True
        '
        'rabDirectoryDefault
        '
        Me.rabDirectoryDefault.AutoSize = True
        Me.rabDirectoryDefault.Checked = True
        Me.rabDirectoryDefault.Location = New System.Drawing.Point(99, 23)
        Me.rabDirectoryDefault.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rabDirectoryDefault.Name = "rabDirectoryDefault"
        Me.rabDirectoryDefault.Size = New System.Drawing.Size(112, 21)
        Me.rabDirectoryDefault.TabIndex = 1
        Me.rabDirectoryDefault.TabStop = True
        Me.rabDirectoryDefault.Text = "默认右键菜单"
        Me.rabDirectoryDefault.UseVisualStyleBackColor = True
        '
        'rabDirectoryAdminCMD
        '
        Me.rabDirectoryAdminCMD.AutoSize = True
        Me.rabDirectoryAdminCMD.Location = New System.Drawing.Point(238, 23)
        Me.rabDirectoryAdminCMD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rabDirectoryAdminCMD.Name = "rabDirectoryAdminCMD"
        Me.rabDirectoryAdminCMD.Size = New System.Drawing.Size(299, 21)
        Me.rabDirectoryAdminCMD.TabIndex = 0
        Me.rabDirectoryAdminCMD.Text = "使用管理员身份运行命令提示符(PowerShell)"
        Me.rabDirectoryAdminCMD.UseVisualStyleBackColor = True
        '
        'taiAddAdmin
        '
        Me.taiAddAdmin.AttachedControl = Me.TabControlPanel2
        Me.taiAddAdmin.Image = CType(resources.GetObject("taiAddAdmin.Image"), System.Drawing.Image)
        Me.taiAddAdmin.Name = "taiAddAdmin"
        Me.taiAddAdmin.Text = "添加管理员选项"
        '
        'btnXCancel
        '
        Me.btnXCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnXCancel.Location = New System.Drawing.Point(502, 381)
        Me.btnXCancel.Name = "btnXCancel"
        Me.btnXCancel.Size = New System.Drawing.Size(86, 29)
        Me.btnXCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnXCancel.TabIndex = 20
        Me.btnXCancel.Text = "取消"
        '
        'btnXSave
        '
        Me.btnXSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXSave.Location = New System.Drawing.Point(410, 381)
        Me.btnXSave.Name = "btnXSave"
        Me.btnXSave.Size = New System.Drawing.Size(86, 29)
        Me.btnXSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnXSave.TabIndex = 19
        Me.btnXSave.Text = "保存"
        '
        'llWinUtilities
        '
        Me.llWinUtilities.AutoSize = True
        Me.llWinUtilities.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llWinUtilities.Location = New System.Drawing.Point(10, 387)
        Me.llWinUtilities.Name = "llWinUtilities"
        Me.llWinUtilities.Size = New System.Drawing.Size(107, 17)
        Me.llWinUtilities.TabIndex = 21
        Me.llWinUtilities.TabStop = True
        Me.llWinUtilities.Text = "查看更多下载"
        '
        'NodeFileAdvancedSecurity
        '
        Me.NodeFileAdvancedSecurity.CheckBoxVisible = True
        Me.NodeFileAdvancedSecurity.Expanded = True
        Me.NodeFileAdvancedSecurity.Name = "NodeFileAdvancedSecurity"
        Me.NodeFileAdvancedSecurity.Text = "添加高级安全设置"
        '
        'NodeDirectoryAdvancedSecurity
        '
        Me.NodeDirectoryAdvancedSecurity.CheckBoxVisible = True
        Me.NodeDirectoryAdvancedSecurity.Expanded = True
        Me.NodeDirectoryAdvancedSecurity.Name = "NodeDirectoryAdvancedSecurity"
        Me.NodeDirectoryAdvancedSecurity.Text = "添加高级安全设置"
        '
        'NodeDriveAdvancedSecurity
        '
        Me.NodeDriveAdvancedSecurity.CheckBoxVisible = True
        Me.NodeDriveAdvancedSecurity.Expanded = True
        Me.NodeDriveAdvancedSecurity.Name = "NodeDriveAdvancedSecurity"
        Me.NodeDriveAdvancedSecurity.Text = "添加高级安全设置"
        '
        'frmAddContextMenu
        '
        Me.AcceptButton = Me.btnXSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnXCancel
        Me.ClientSize = New System.Drawing.Size(597, 414)
        Me.Controls.Add(Me.llWinUtilities)
        Me.Controls.Add(Me.btnXCancel)
        Me.Controls.Add(Me.btnXSave)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddContextMenu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "点击添加"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.AdvTree1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        CType(Me.pibAddSentTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picOpenIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTarget.ResumeLayout(False)
        Me.grpTarget.PerformLayout()
        CType(Me.picOpenFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFileCM.ResumeLayout(False)
        Me.grpFileCM.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDirectoryCM.ResumeLayout(False)
        Me.grpDirectoryCM.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
