' Backs the parts of the context-menu dialog that build a command group, add one custom shell verb
' and add a Send To shortcut. Grouped commands go through _contextMenuModel, which fills
' livCommandGroup at start-up and later registers checked rows and unregisters unchecked ones. A
' custom verb is written straight into HKEY_CLASSES_ROOT from the file, URL, icon and target boxes
' after ValidateInputs passes. TextChanged handlers chain the boxes: a chosen program fills the
' icon path, a chosen folder fills the Send To caption, and that caption decides whether the apply
' button is enabled. _checkEventsEnabled, shared by three handlers, keeps the command limit check
' off until focus enters the list.
Imports AppSettings
Imports Microsoft.Win32
Imports W7MPCL
Imports System.IO
Imports System.Text

Namespace Context_Menu_Manager
Partial Public Class frmAddContextMenu
    Inherits System.Windows.Forms.Form




    Private Sub InitializeCommandView()
        ' The model fills the list, its image list and the caption box; the location combo then
        ' gets the three ShellTarget names and starts at Both.
        _contextMenuModel.LoadCommandGroup(livCommandGroup, ilCommandGroup, txbCaption)
        cmbLocation.Items.Add(ShellSetup.ShellRegistration.ShellTarget.File.ToString)
        cmbLocation.Items.Add(ShellSetup.ShellRegistration.ShellTarget.Folder.ToString)
        cmbLocation.Items.Add(ShellSetup.ShellRegistration.ShellTarget.Both.ToString)
        cmbLocation.Text = ShellSetup.ShellRegistration.ShellTarget.Both.ToString
    End Sub

    ''' <summary>
    ''' Every row is visited, so one save both adds the checked commands and removes the unchecked
    ''' ones. Column 4 is the key used for both calls, and columns 2 and 3 are joined with a comma
    ''' into one argument.
    ''' </summary>
    Private Function SaveCommandGroup() As Boolean
        If Not ValidateCaption() Then
            Return False
        End If
        Try
            With _contextMenuModel
                Dim anyChecked As Boolean = False
                For Each row As ListViewItem In livCommandGroup.Items
                    If row.Checked Then
                        .RegisterCommand(
                        row.SubItems(4).Text,
                        row.Text,
                        row.SubItems(1).Text,
                        row.SubItems(2).Text & "," & row.SubItems(3).Text,
                        False
                        )

                        anyChecked = True
                    Else
                        .UnregisterCommand(row.SubItems(4).Text)
                    End If
                Next
                ' With no row checked the whole group is unregistered, not written with an empty
                ' list.
                If anyChecked Then
                    .RegisterCommandGroup(livCommandGroup, txbCaption.Text, cmbLocation.Text)
                Else
                    .UnregisterCommandGroup()
                End If
            End With
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Any exception from the model ends the save here with False after its message, and rows
        ' handled before the failure stay as written.
        Return False
    End Function

    Private Function ValidateCaption() As Boolean
        If txbCaption.Text = "" Then
            MessageBox.Show(Language.String(102), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Any invalidation of the list turns the limit check off, and only focus entering the list
    ''' turns it back on. Checks made while the list is filled or redrawn therefore pass without the
    ''' limit.
    ''' </summary>
    Private Sub SuspendCheckHandling(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livCommandGroup.Invalidated
        _checkEventsEnabled = False
    End Sub

    Private Sub ResumeCheckHandling(ByVal sender As Object, ByVal e As System.EventArgs) Handles livCommandGroup.Enter
        _checkEventsEnabled = True
    End Sub

    Private Sub OnCommandItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles livCommandGroup.ItemChecked
        If _checkEventsEnabled = False Then
            Exit Sub
        End If
        If e.Item.Checked Then
            ' The total is checked items plus one for each group beyond the first that holds a
            ' checked item. For example, 4 checked items spread over 3 groups count as 4 + 2 = 6.
            ' If that exceeds CommandLimit, the item is unchecked again; that raises this event
            ' with Checked False, so it does not loop.
            If CType(sender, ListView).CheckedItems.Count + CountCheckedItemsInGroups() > CommandLimit Then
                MessageBox.Show(Language.String(104) & CommandLimit.ToString & Language.String(105), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Item.Checked = False
            End If
        End If
    End Sub

    Private Function CountCheckedItemsInGroups() As Integer
        ' The count starts at -1, so the first group with a checked item adds nothing. A list
        ' without groups returns -1, lowering the total by one.
        Dim result As Integer = -1


        For Each group As ListViewGroup In livCommandGroup.Groups

            For Each item As ListViewItem In group.Items
                If item.Checked Then
                    result += 1
                    ' Only the first checked item of a group counts, so a group adds at most one.
                    Exit For
                End If
            Next

        Next

        Return result
    End Function

    ''' <summary>
    ''' The checks run in order, and only the first failure is reported. At least one of chkFile or
    ''' chkFolder must be ticked; chkDirectoryBackground alone does not pass.
    ''' </summary>
    Private Function ValidateInputs() As Boolean
        If chkFile.Checked = False And chkFolder.Checked = False Then
            MessageBox.Show(Language.String(106), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        ElseIf txtItemName.Text = "" Then
            MessageBox.Show(Language.String(107), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        ElseIf rbRunFile.Checked = True And txtFileName.Text = "" Then
            MessageBox.Show(Language.String(108), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        ElseIf rbOpenURL.Checked = True And cboURL.Text = "" Then
            MessageBox.Show(Language.String(109), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            Return True
        End If
    End Function

    Private Function SaveContextMenuEntries() As Boolean
        If ValidateInputs() = False Then
            Return False
        End If
        Try
            ' Any state other than rbRunFile takes the URL branch. Each ticked target ("*" for all
            ' files, Folder, Directory\Background) gets shell\<name>\command, whose default value
            ' is the quoted program path. For example, name Notes and file C:\a.exe give
            ' *\shell\Notes\command = "C:\a.exe" with quotes. CreateSubKey opens an existing key,
            ' so an entry with the same name is overwritten.
            If rbRunFile.Checked Then
                If chkFile.Checked Then
                    Registry.ClassesRoot.CreateSubKey("*\shell\" & txtItemName.Text & "\command").SetValue("", """" & txtFileName.Text & """")
                    If chkShiftNeeded.Checked Then
                        ' An empty Extended value makes the shell show the verb only when Shift is
                        ' held.
                        Registry.ClassesRoot.CreateSubKey("*\shell\" & txtItemName.Text).SetValue("Extended", "")
                    End If
                    If txtIconPath.Text <> "" Then
                        Registry.ClassesRoot.CreateSubKey("*\shell\" & txtItemName.Text).SetValue("Icon", txtIconPath.Text)
                    End If
                End If
                If chkFolder.Checked Then
                    Registry.ClassesRoot.CreateSubKey("Folder\shell\" & txtItemName.Text & "\command").SetValue("", """" & txtFileName.Text & """")
                    If chkShiftNeeded.Checked Then
                        Registry.ClassesRoot.CreateSubKey("Folder\shell\" & txtItemName.Text).SetValue("Extended", "")
                    End If
                    If txtIconPath.Text <> "" Then
                        Registry.ClassesRoot.CreateSubKey("Folder\shell\" & txtItemName.Text).SetValue("Icon", txtIconPath.Text)
                    End If
                End If
                If chkDirectoryBackground.Checked Then
                    Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\" & txtItemName.Text & "\command").SetValue("", """" & txtFileName.Text & """")
                    If chkShiftNeeded.Checked Then
                        Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\" & txtItemName.Text).SetValue("Extended", "")
                    End If
                    If txtIconPath.Text <> "" Then
                        Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\" & txtItemName.Text).SetValue("Icon", txtIconPath.Text)
                    End If
                End If
            Else
                If chkFile.Checked Then
                    ' The URL is appended unquoted after iexplore.exe as the command line.
                    Registry.ClassesRoot.CreateSubKey("*\shell\" & txtItemName.Text & "\command").SetValue("", "iexplore.exe " & cboURL.Text)
                    If chkShiftNeeded.Checked Then
                        Registry.ClassesRoot.CreateSubKey("*\shell\" & txtItemName.Text).SetValue("Extended", "")
                    End If
                    If txtIconPath.Text <> "" Then
                        Registry.ClassesRoot.CreateSubKey("*\shell\" & txtItemName.Text).SetValue("Icon", txtIconPath.Text)
                    End If
                End If
                If chkFolder.Checked Then
                    Registry.ClassesRoot.CreateSubKey("Folder\shell\" & txtItemName.Text & "\command").SetValue("", "iexplore.exe " & cboURL.Text)
                    If chkShiftNeeded.Checked Then
                        Registry.ClassesRoot.CreateSubKey("Folder\shell\" & txtItemName.Text).SetValue("Extended", "")
                    End If
                    If txtIconPath.Text <> "" Then
                        Registry.ClassesRoot.CreateSubKey("Folder\shell\" & txtItemName.Text).SetValue("Icon", txtIconPath.Text)
                    End If
                End If
                If chkDirectoryBackground.Checked Then
                    Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\" & txtItemName.Text & "\command").SetValue("", "iexplore.exe " & cboURL.Text)
                    If chkShiftNeeded.Checked Then
                        Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\" & txtItemName.Text).SetValue("Extended", "")
                    End If
                    If txtIconPath.Text <> "" Then
                        Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\" & txtItemName.Text).SetValue("Icon", txtIconPath.Text)
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' A failure partway shows its message and leaves the keys written before it in place, and
        ' the caller sees False.
        Return False
    End Function

    Private Sub BrowseForFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOpenFile.Click
        Try
            ' The dialog starts in Program Files and lists only .exe files. Clearing FileName
            ' keeps an earlier choice from being offered again. Any error is ignored and the box
            ' keeps its text.
            OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            OpenFileDialog1.Filter = "Execute file (*.exe)|*.exe"
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtFileName.Text = OpenFileDialog1.FileName
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateFileOptionsEnabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOpenURL.CheckedChanged, rbRunFile.CheckedChanged
        txtFileName.Enabled = rbRunFile.Checked
        picOpenFile.Enabled = rbRunFile.Checked
        cboURL.Enabled = rbOpenURL.Checked
    End Sub

    Private Sub CopyFileNameToIconPath(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileName.TextChanged
        ' Every change to the program path replaces any icon picked earlier, so the icon should be
        ' chosen after the program.
        txtIconPath.Text = txtFileName.Text
    End Sub

    Private Sub PickIcon(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOpenIcon.Click
        Dim iconFile As String
        Dim iconIndex As Integer
        Try
            iconFile = ""
            If txtIconPath.Text <> "" Then
                ' The stored text is split into path and index. A part that CInt cannot convert
                ' throws, and the swallowed exception ends the pick with nothing changed.
                Dim pathAndIndex As String() = MyClsIcon.SplitPathIndex(txtIconPath.Text)
                iconFile = pathAndIndex(0)
                iconIndex = CInt(pathAndIndex(1))
            End If

            ' The buffer starts with the current icon file and is limited to 500 characters. The
            ' dialog writes the chosen file back into it.
            Dim pathBuffer As StringBuilder = New StringBuilder(iconFile, 500)

            Dim picked As Integer = W7MPCL.MyClsIcon.PickIconDlg(Me.Handle, pathBuffer, pathBuffer.Capacity, iconIndex)
            iconFile = pathBuffer.ToString
            ' A zero result means the dialog was cancelled, so the text stays as it was.
            If picked <> 0 Then

                ' The icon is extracted before the text is set and then released, so a file that
                ' cannot be read throws here and leaves the old "path,index" text, such as
                ' C:\a.exe,2.
                Dim extracted As System.Drawing.Icon = MyClsIcon.ExtractIconsByDPI(iconFile, iconIndex)
                txtIconPath.Text = iconFile & "," & iconIndex
                extracted.Dispose()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BrowseForFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles pibAddSentTo.Click
        FolderBrowserDialog1.Description = My.Application.Info.Title
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Setting the folder text sets the caption, and that in turn updates the apply button.
            txbAddSendToFolder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub SetCaptionFromFolder(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbAddSendToFolder.TextChanged
        ' The caption is the folder's last path part; for C:\Tools it is Tools. A drive root such
        ' as C:\ gives an empty caption, which keeps the apply button disabled.
        txbAddSendToCaption.Text = Path.GetFileName(txbAddSendToFolder.Text)
    End Sub

    Private Sub UpdateApplyButtonState(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbAddSendToCaption.TextChanged
        If txbAddSendToCaption.Text <> "" AndAlso txbAddSendToFolder.Text <> "" Then
            btnApplyAddSendTo.Enabled = True
        Else
            btnApplyAddSendTo.Enabled = False
        End If
    End Sub

    Private Sub CreateSendToShortcut(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyAddSendTo.Click
        Try
            ' The shortcut is named after the caption and placed in the user's Send To folder,
            ' targeting the chosen folder. The message appears only when CreateShortcut returns
            ' True, and exceptions show their own text.
            If W7MPCL.Shortcut.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.SendTo) & "\" & txbAddSendToCaption.Text & ".lnk", txbAddSendToFolder.Text, "", "", 0, "", "", Keys.None, ProcessWindowStyle.Normal, False) Then
                MessageBox.Show(Language.String(110), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub StartWinUtilities(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llWinUtilities.LinkClicked
        Try
            ' The path is relative to the application's start-up folder, so a missing module
            ' raises an error, and its message is shown.
            Process.Start(Application.StartupPath & "\External_Modules\Win 7 Utilities\W7U.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class


End Namespace
