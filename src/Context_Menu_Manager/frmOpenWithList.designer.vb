Namespace Context_Menu_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpenWithList
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpenWithList))
        Me.livOpenWithList = New System.Windows.Forms.ListView()
        Me.CHName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CHCaption = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CHAction = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CHImageCommandLine = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CHStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ILOpenWithList = New System.Windows.Forms.ImageList(Me.components)
        Me.chkNoFileAssociate = New System.Windows.Forms.CheckBox()
        Me.btnXDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btnXCancel = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'livOpenWithList
        '
        Me.livOpenWithList.CheckBoxes = True
        Me.livOpenWithList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHName, Me.CHCaption, Me.CHAction, Me.CHImageCommandLine, Me.CHStatus})
        Me.livOpenWithList.Dock = System.Windows.Forms.DockStyle.Top
        Me.livOpenWithList.FullRowSelect = True
        Me.livOpenWithList.Location = New System.Drawing.Point(0, 0)
        Me.livOpenWithList.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.livOpenWithList.MultiSelect = False
        Me.livOpenWithList.Name = "livOpenWithList"
        Me.livOpenWithList.Size = New System.Drawing.Size(659, 424)
        Me.livOpenWithList.SmallImageList = Me.ILOpenWithList
        Me.livOpenWithList.TabIndex = 0
        Me.livOpenWithList.UseCompatibleStateImageBehavior = False
        Me.livOpenWithList.View = System.Windows.Forms.View.Details
        '
        'CHName
        '
        Me.CHName.Tag = "Name"
        Me.CHName.Text = "名称"
        Me.CHName.Width = 120
        '
        'CHCaption
        '
        Me.CHCaption.Tag = "Caption"
        Me.CHCaption.Text = "描述"
        Me.CHCaption.Width = 115
        '
        'CHAction
        '
        Me.CHAction.Tag = "Action"
        Me.CHAction.Text = "操作方式"
        '
        'CHImageCommandLine
        '
        Me.CHImageCommandLine.Tag = "ImageCommandLine"
        Me.CHImageCommandLine.Text = "程序路径和命令行"
        Me.CHImageCommandLine.Width = 270
        '
        'CHStatus
        '
        Me.CHStatus.Tag = "状态"
        Me.CHStatus.Text = "状态"
        '
        'ILOpenWithList
        '
        Me.ILOpenWithList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILOpenWithList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILOpenWithList.TransparentColor = System.Drawing.Color.Transparent
        '
        'chkNoFileAssociate
        '
        Me.chkNoFileAssociate.AutoSize = True
        Me.chkNoFileAssociate.Location = New System.Drawing.Point(9, 434)
        Me.chkNoFileAssociate.Name = "chkNoFileAssociate"
        Me.chkNoFileAssociate.Size = New System.Drawing.Size(255, 21)
        Me.chkNoFileAssociate.TabIndex = 4
        Me.chkNoFileAssociate.Text = "不允许通过文件关联运行程序"
        Me.chkNoFileAssociate.UseVisualStyleBackColor = True
        '
        'btnXDelete
        '
        Me.btnXDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXDelete.Enabled = False
        Me.btnXDelete.Location = New System.Drawing.Point(473, 430)
        Me.btnXDelete.Name = "btnXDelete"
        Me.btnXDelete.Size = New System.Drawing.Size(86, 29)
        Me.btnXDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXDelete.TabIndex = 8
        Me.btnXDelete.Text = "删除"
        '
        'btnXCancel
        '
        Me.btnXCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnXCancel.Location = New System.Drawing.Point(565, 430)
        Me.btnXCancel.Name = "btnXCancel"
        Me.btnXCancel.Size = New System.Drawing.Size(86, 29)
        Me.btnXCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXCancel.TabIndex = 7
        Me.btnXCancel.Text = "关闭"
        '
        'frmOpenWithList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(659, 464)
        Me.Controls.Add(Me.btnXDelete)
        Me.Controls.Add(Me.btnXCancel)
        Me.Controls.Add(Me.chkNoFileAssociate)
        Me.Controls.Add(Me.livOpenWithList)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpenWithList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "使用默认程序打开的方式列表"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents livOpenWithList As System.Windows.Forms.ListView
    Friend WithEvents CHName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHCaption As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHAction As System.Windows.Forms.ColumnHeader
    Friend WithEvents ILOpenWithList As System.Windows.Forms.ImageList
    Friend WithEvents CHImageCommandLine As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkNoFileAssociate As System.Windows.Forms.CheckBox
    Friend WithEvents btnXDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXCancel As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
