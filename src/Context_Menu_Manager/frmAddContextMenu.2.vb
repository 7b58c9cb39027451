Imports W7MPCL

Namespace Context_Menu_Manager
Partial Public Class frmAddContextMenu
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDpiIcons()
        SetImageSize()
        AdvTree1.CollapseAll()
        IniRightContextMenu()
        InitializeCommandView()
    End Sub

    Private Sub HandleFormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' ObjfrmMain must be set before this form closes, or this call fails. Every close,
        ' including Cancel, refreshes the main window.
        ObjfrmMain.btiRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub LoadDpiIcons()
        Dim rate As Single = DPI.GetDPIScale
        ' Only an exact scale of 1 uses the 15-pixel check boxes. Any other scale, including one
        ' below 1, uses the 21-pixel images.
        If rate = 1 Then
            AdvTree1.CheckBoxImageChecked = My.Resources.CheckBoxChecked15
            AdvTree1.CheckBoxImageUnChecked = My.Resources.CheckBox15
        Else
            AdvTree1.CheckBoxImageChecked = My.Resources.CheckBoxChecked21
            AdvTree1.CheckBoxImageUnChecked = My.Resources.CheckBox21
        End If

        Dim ImageSize As Size

        ' The ImageList size is changed before any image is added, because setting ImageSize
        ' clears the images already in the list.
        ImageSize = ilCommandGroup.ImageSize
        ' Width is an Integer, so the Single product is rounded back to a whole pixel. For
        ' example, 16 at a scale of 1.25 gives 20.
        ImageSize.Width *= rate
        ImageSize.Height *= rate
        ilCommandGroup.ImageSize = ImageSize

        ImageSize = ilAddNormal.ImageSize
        ImageSize.Width *= rate
        ImageSize.Height *= rate
        ilAddNormal.ImageSize = ImageSize

        ' Images are indexed in the order they are added, so reordering these lines changes which
        ' image each index shows.
        ilAddNormal.Images.Add(My.Resources.File24)
        ilAddNormal.Images.Add(My.Resources.Folder24)
        ilAddNormal.Images.Add(My.Resources.Directory24)
        ilAddNormal.Images.Add(My.Resources.DirectoryBackground24)
        ilAddNormal.Images.Add(My.Resources.CompressedFolder24)
        ilAddNormal.Images.Add(My.Resources.Library24)
        ilAddNormal.Images.Add(My.Resources.AllFileSystemObject24)
        ilAddNormal.Images.Add(My.Resources.Drive24)
        ilAddNormal.Images.Add(My.Resources.Desktop24)
        ilAddNormal.Images.Add(My.Resources.Computer24)
        ilAddNormal.Images.Add(My.Resources.SpecifiedFileType24)
        ilAddNormal.Images.Add(My.Resources.New24)
    End Sub

    Private Sub HandleSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXSave.Click
        Dim boolAlreadyExists As Boolean = False
        If TabControl1.SelectedTab Is taiAddNormal Then
            boolAlreadyExists = Save1TabPage()
        ElseIf TabControl1.SelectedTab Is taiAddAdmin Then
            boolAlreadyExists = Save2TabPage()
        ElseIf TabControl1.SelectedTab Is taiCommandGroup Then
            boolAlreadyExists = SaveCommandGroup()
        ElseIf TabControl1.SelectedTab Is taiAddCustom Then
            boolAlreadyExists = SaveContextMenuEntries()
        End If
        ' A True result from the save routine shows the success message. If it returns False, or
        ' no listed tab is selected, nothing is shown here.
        If boolAlreadyExists Then
            MessageBox.Show(My.Resources.AddSuccessfully, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub HandleCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXCancel.Click
        ' Closing raises FormClosed, which refreshes the main window.
        Close()
    End Sub
End Class
End Namespace
