''' <summary>
''' Checks that the main window's list follows the registry: a refresh lists the verbs present at
''' that moment, and closing the Add dialog refreshes the list.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Sub RefreshListsTheVerbsRegisteredNow()
        ClearRegistry()
        Using main As New frmMain
            main.Show()
            Registry.ClassesRoot.CreateSubKey("*\shell\testverb\command").SetValue("", "notepad.exe %1")
            main.btiRefresh_Click(Nothing, Nothing)
            Dim row As ListViewItem = main.livContextMenu.Items.Cast(Of ListViewItem).Single()
            ' Columns are the verb key name, empty because no MUIVerb is set, and the command; the
            ' row's group is named after its class key "*".
            Assert.Equal({"testverb", "", "notepad.exe %1"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
            Assert.Equal("*", row.Group.Name)

            Registry.ClassesRoot.DeleteSubKeyTree("*\shell\testverb")
            main.btiRefresh_Click(Nothing, Nothing)
            Assert.Empty(main.livContextMenu.Items)
        End Using
    End Sub

    <Fact>
    Sub ClosingTheAddDialogRefreshesTheMainWindow()
        ClearRegistry()
        Using main As New frmMain
            main.Show()
            frmAddContextMenu.ObjfrmMain = main
            Dim dialog As New frmAddContextMenu
            dialog.Show()
            Registry.ClassesRoot.CreateSubKey("Directory\shell\Written").SetValue("MUIVerb", "写入的")
            dialog.btnXCancel.PerformClick()
            Assert.True(dialog.IsDisposed)
            ' Cancel closes and disposes the dialog and refreshes the main window, which shows the
            ' MUIVerb in column 1.
            Assert.Equal("写入的", main.livContextMenu.Items.Cast(Of ListViewItem).Single().SubItems(1).Text)
        End Using
    End Sub
End Class
