' Lists the applications registered under HKEY_CLASSES_ROOT\Applications in a list view and lets
' the user hide or show each one in the Open With list, delete its key, or set the per-user
' NoFileAssociate policy. The Load handler builds one row per application from its shell command,
' the executable's version info and its icon, with the flag fill still false. Once fill is true,
' each checkbox change writes the NoOpenWith value through SetOpenWith. The fields rkRoot and item
' are shared between loading and the event handlers.
Imports Microsoft.Win32
Namespace Context_Menu_Manager
Public Class frmOpenWithList
    Dim rkRoot, rkShell As RegistryKey
    Dim reglist(4) As String
    Dim item As ListViewItem
    Dim fill As Boolean

    Private Sub frmOpenWithList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden while the list is filled and is shown again at the end of Load.
        Me.Visible = False
        SetDisplayDPI()
        W7MPCL.DPI.SetListViewColumnWidth(livOpenWithList)

        Try
            rkRoot = Registry.ClassesRoot.OpenSubKey("Applications")
            For Each appName As String In rkRoot.GetSubKeyNames()
                Try
                    ' Only application keys that have at least one subkey or value are listed.
                    If rkRoot.OpenSubKey(appName).SubKeyCount > 0 OrElse rkRoot.OpenSubKey(appName).GetValueNames.Length > 0 Then
                        reglist(0) = appName 'rkRoot的子项的值
                        Dim dispname As String
                        Try
                            ' The first of the verbs open, edit and play that has a key gives the
                            ' row's verb column and the key whose command is read.
                            rkShell = rkRoot.OpenSubKey(appName & "\shell\open") 'open项
                        Catch ex As Exception

                        End Try
                        If Not rkShell Is Nothing Then
                            reglist(2) = "open"
                        Else
                            Try
                                rkShell = rkRoot.OpenSubKey(appName & "\shell\edit")  'edit项
                            Catch ex As Exception

                            End Try
                            If Not rkShell Is Nothing Then
                                reglist(2) = "edit"
                            Else
                                Try
                                    rkShell = rkRoot.OpenSubKey(appName & "\shell\play")  'play项
                                Catch ex As Exception

                                End Try
                                If Not rkShell Is Nothing Then reglist(2) = "play"
                            End If
                        End If '读取rkRoot的子项的command子项
                        ' A missing default command value reads as an empty string, which is then
                        ' passed on to get the executable path.
                        reglist(3) = W7MPCL.ParseFilePath.GetFileImagePathFromCommandLine(rkShell.OpenSubKey("command").GetValue("", "")) '读取ImageFilePath
                        ' If the executable has no FileDescription, the full file name is shown
                        ' instead. A file that cannot be read throws, and the per-application
                        ' Catch skips only that application.
                        dispname = FileVersionInfo.GetVersionInfo(reglist(3)).FileDescription '得到文件详细描述或说明
                        If dispname = "" Then dispname = FileVersionInfo.GetVersionInfo(reglist(3)).FileName
                        reglist(1) = dispname '描述或说明
                        ' NoOpenWith hides the application from Open With, so its presence with
                        ' any data marks it as hidden.
                        If rkRoot.OpenSubKey(appName).GetValue("NoOpenWith") Is Nothing Then
                            reglist(4) = Language.String(3) '显示状态
                        Else
                            reglist(4) = Language.String(4) '显示状态
                        End If
                        If reglist(3) <> "" Then
                            Dim iconPath As String = ""
                            Try
                                iconPath = rkRoot.OpenSubKey(appName & "\DefaultIcon").GetValue("", "")
                            Catch ex As Exception
                            End Try
                            Dim icon As Drawing.Icon = Nothing
                            Try
                                If iconPath <> "" Then
                                    ' With a DefaultIcon value, the first two elements from
                                    ' SplitPathIndex go to ExtractIconsByDPI. Without one, the
                                    ' icon comes from the executable itself. A row is added only
                                    ' when an icon was obtained.
                                    icon = W7MPCL.MyClsIcon.ExtractIconsByDPI(W7MPCL.MyClsIcon.SplitPathIndex(iconPath)(0), W7MPCL.MyClsIcon.SplitPathIndex(iconPath)(1))
                                Else : icon = W7MPCL.MyClsIcon.GetDefaultIconByDPI(reglist(3), "")
                                End If

                            Catch ex As Exception
                            End Try
                            If Not icon Is Nothing Then
                                item = New ListViewItem(reglist)
                                ' Hidden applications are shown checked and greyed, so a checked
                                ' box means NoOpenWith is set.
                                If reglist(4) = Language.String(4) Then
                                    item.Checked = True
                                    item.ForeColor = SystemColors.ControlDarkDark
                                End If
                                ILOpenWithList.Images.Add(icon)
                                ' Icons are appended one per row, so the last image index belongs
                                ' to this row. For example, after 3 icons the new one gets index
                                ' 3.
                                item.ImageIndex = ILOpenWithList.Images.Count - 1
                                livOpenWithList.Items.Add(item)
                            End If
                        End If
                    End If

                Catch ex As Exception

                End Try

            Next

            ' fill turns true only after the whole list is built. If the Applications key cannot
            ' be read, it stays false and checkbox changes are not written.
            fill = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' Setting the box to the value just read does not change the registry.
        chkNoFileAssociate.Checked = NoFileAssociate
        Me.Visible = True

    End Sub

    Private Sub SetDisplayDPI()
        Dim dpi As Single = W7MPCL.DPI.GetDPIScale()
        W7MPCL.DPI.SetListViewColumnWidth(livOpenWithList)
        ' Icon size is scaled by the DPI factor before any icon is added. For example, 16x16 at a
        ' scale of 1.5 becomes 24x24.
        ILOpenWithList.ImageSize = New Drawing.Size(ILOpenWithList.ImageSize.Width * dpi, ILOpenWithList.ImageSize.Height * dpi)
    End Sub

    Private Sub livOpenWithList_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles livOpenWithList.ItemCheck
        If fill Then
            ' ItemCheck fires before the change, so item.Checked still holds the old state.
            ' Unchecking shows the application, and checking hides it.
            item = livOpenWithList.Items(e.Index)
            If item.Checked Then
                If SetOpenWith(item.Text, False) Then
                    item.SubItems(4).Text = Language.String(3)
                    item.ForeColor = SystemColors.WindowText
                Else
                    ' If the registry write fails, setting NewValue back to CurrentValue cancels
                    ' the check change.
                    e.NewValue = e.CurrentValue
                End If
            Else
                If SetOpenWith(item.Text, True) Then
                    item.SubItems(4).Text = Language.String(4)
                    item.ForeColor = SystemColors.ControlDarkDark
                Else
                    e.NewValue = e.CurrentValue
                End If
            End If
        End If

    End Sub

    Private Sub livOpenWithList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles livOpenWithList.SelectedIndexChanged
        If livOpenWithList.SelectedItems.Count > 0 Then
            btnXDelete.Enabled = True
        Else
            btnXDelete.Enabled = False
        End If
    End Sub

    Private Function SetOpenWith(ByVal id As String, ByVal hidden As Boolean) As Boolean
        Try
            ' Needs write access. On any failure this returns False and the row's box and status
            ' text are left as they were.
            rkRoot = Registry.ClassesRoot.OpenSubKey("Applications\" & id, True)
            ' DeleteValue with throwOnMissingValue False does not throw when NoOpenWith is already
            ' absent.
            If hidden Then rkRoot.SetValue("NoOpenWith", "") Else rkRoot.DeleteValue("NoOpenWith", False)
            rkRoot.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Sub btnXDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXDelete.Click
        If MessageBox.Show(Language.String(5), My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            ' Only the first selected row is deleted. The list changes only when the registry
            ' delete succeeds.
            If DeleteOpenWithSet(livOpenWithList.SelectedItems(0).Text) Then W7MPCL.ListViewMoveToNext.DeleteMoveToNext(livOpenWithList)
        End If
    End Sub

    Private Sub btnXCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXCancel.Click
        Me.Close()
    End Sub

    Private Function DeleteOpenWithSet(ByVal id As String) As Boolean
        Try
            ' Removes the application's key together with all of its subkeys. Any failure returns
            ' False and leaves the row in place.
            Registry.ClassesRoot.DeleteSubKeyTree("Applications\" & id)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    '是否关联文件
    Private Sub chkNoFileAssociate_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoFileAssociate.CheckedChanged
        NoFileAssociate = chkNoFileAssociate.Checked
    End Sub

    ''' <summary>
    ''' 不允许设置文件关联
    ''' </summary>
    Private Property NoFileAssociate As Boolean
        Get
            ' Reads the NoFileAssociate DWORD under the current user's Explorer policies key.
            Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoFileAssociate")
        End Get
        Set(ByVal value As Boolean)
            W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoFileAssociate", value)
        End Set
    End Property


End Class
End Namespace
