' Declares the controls and fields of a designer-laid-out Windows Forms dialog for adding
' context-menu entries. It holds Send To caption and folder inputs with an apply button, AdvTree
' nodes for commands, image lists, and DotNetBar save and cancel buttons. It also keeps a
' main-form reference, a shell-registration model and a command limit.
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar

Namespace Context_Menu_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAddContextMenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, handlers with Handles clauses stay attached
    ''' even when the designer assigns a new control.
    ''' </summary>
    Friend WithEvents txbAddSendToCaption As System.Windows.Forms.TextBox
    Friend WithEvents pibAddSentTo As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txbAddSendToFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnApplyAddSendTo As System.Windows.Forms.Button
    ''' <summary>
    ''' Each node stands for one command; the name prefix (Desktop, DirectoryBG, Computer, File,
    ''' Directory, Drive, CompressedFolder) groups it by the shell location it belongs to.
    ''' </summary>
    Friend WithEvents NodeDesktopChoosePowerPlan As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGLockWorkStation As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryBGTurnoffMonitorAndLockComputer As DevComponents.AdvTree.Node
    Friend WithEvents NodeDesktopSafeMode As DevComponents.AdvTree.Node
    Friend WithEvents NodeDesktopFind As DevComponents.AdvTree.Node
    Friend WithEvents NodeRootCompressedFolder As DevComponents.AdvTree.Node
    Friend WithEvents NodeCompressedFolderSearch As DevComponents.AdvTree.Node
    Friend WithEvents NodeRootComputer As DevComponents.AdvTree.Node
    Friend WithEvents NodeComputerAdminTools As DevComponents.AdvTree.Node
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NodeComputerDeviceManager As DevComponents.AdvTree.Node
    Friend WithEvents ilAddNormal As System.Windows.Forms.ImageList
    Friend WithEvents ilCommandGroup As System.Windows.Forms.ImageList
    Friend WithEvents btnXCancel As ButtonX
    Friend WithEvents btnXSave As ButtonX
    Friend WithEvents NodeDesktopDisableScreenSaver As DevComponents.AdvTree.Node
    Friend WithEvents NodeFileCopyToClipboard As DevComponents.AdvTree.Node
    Friend WithEvents llWinUtilities As System.Windows.Forms.LinkLabel
    Friend WithEvents NodeFileAdvancedSecurity As DevComponents.AdvTree.Node
    Friend WithEvents NodeDirectoryAdvancedSecurity As DevComponents.AdvTree.Node
    Friend WithEvents NodeDriveAdvancedSecurity As DevComponents.AdvTree.Node

    ''' <summary>
    ''' Shared, so a single reference serves every instance of this form; it is Nothing until some
    ''' code assigns it.
    ''' </summary>
    Public Shared ObjfrmMain As frmMain
    ''' <summary>
    ''' Created with New as each form instance is constructed, so it is never Nothing before use.
    ''' </summary>
    Private _contextMenuModel As New AppSettings.ShellSetup.ShellRegistration
    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Private _checkEventsEnabled As Boolean
    ''' <summary>
    ''' The most commands the custom group may hold; each list group past the first counts as one
    ''' more.
    ''' </summary>
    Private Const CommandLimit As Integer = 17
End Class
End Namespace
