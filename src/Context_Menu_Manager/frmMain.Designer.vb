Namespace Context_Menu_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btiAdd = New System.Windows.Forms.ToolStripButton()
        Me.btiOpenWithList = New System.Windows.Forms.ToolStripButton()
        Me.btiRefresh = New System.Windows.Forms.ToolStripButton()
        Me.livContextMenu = New System.Windows.Forms.ListView()
        Me.clhVerb = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clhText = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clhCommand = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btiAdd, Me.btiOpenWithList, Me.btiRefresh})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btiAdd
        '
        Me.btiAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btiAdd.Name = "btiAdd"
        Me.btiAdd.Text = "点击添加"
        '
        'btiOpenWithList
        '
        Me.btiOpenWithList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btiOpenWithList.Name = "btiOpenWithList"
        Me.btiOpenWithList.Text = "打开方式列表"
        '
        'btiRefresh
        '
        Me.btiRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btiRefresh.Name = "btiRefresh"
        Me.btiRefresh.Text = "刷新"
        '
        'livContextMenu
        '
        Me.livContextMenu.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clhVerb, Me.clhText, Me.clhCommand})
        Me.livContextMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.livContextMenu.FullRowSelect = True
        Me.livContextMenu.Name = "livContextMenu"
        Me.livContextMenu.View = System.Windows.Forms.View.Details
        '
        'clhVerb
        '
        Me.clhVerb.Text = "名称"
        Me.clhVerb.Width = 150
        '
        'clhText
        '
        Me.clhText.Text = "显示文字"
        Me.clhText.Width = 180
        '
        'clhCommand
        '
        Me.clhCommand.Text = "命令行"
        Me.clhCommand.Width = 400
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.livContextMenu)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "右键菜单管理"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btiAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btiOpenWithList As System.Windows.Forms.ToolStripButton
    Friend WithEvents btiRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents livContextMenu As System.Windows.Forms.ListView
    Friend WithEvents clhVerb As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhText As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhCommand As System.Windows.Forms.ColumnHeader
End Class
End Namespace
