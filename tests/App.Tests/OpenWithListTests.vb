''' <summary>
''' Checks the Open With list window against HKCR\Applications: which applications it lists, how
''' ticking a row writes or removes NoOpenWith, how delete asks first and selects the next row, and
''' how the NoFileAssociate policy box saves to HKCU and is read back.
''' </summary>
Public Class OpenWithListTests
    Private Const Policies As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"

    ''' <summary>
    ''' Registers an application whose open verb runs the program's own file, which exists here.
    ''' </summary>
    Private Shared Function RegisterApplication(ByVal name As String) As String
        ' The test assembly's own path is a file that exists, so the registered application counts
        ' as present.
        Dim program As String = GetType(frmMain).Assembly.Location
        Registry.ClassesRoot.CreateSubKey("Applications\" & name & "\shell\open\command").SetValue("", """" & program & """ ""%1""")
        Return program
    End Function

    <Fact>
    Sub ListsApplicationsAndTickingHidesThemFromOpenWith()
        ClearRegistry()
        Dim program As String = RegisterApplication("present.exe")
        ' The program of this application does not exist, so the Single below shows it is left out
        ' of the list.
        Registry.ClassesRoot.CreateSubKey("Applications\missing.exe\shell\open\command").SetValue("", "/no/such/program.exe")
        Using list As New frmOpenWithList
            list.Show()
            Dim row As ListViewItem = list.livOpenWithList.Items.Cast(Of ListViewItem).Single()
            Assert.Equal({"present.exe", "右键菜单管理", "open", program, Language.String(3)}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))

            ' Ticking writes NoOpenWith as an empty string and changes the status column to
            ' Language.String(4); unticking deletes the value and restores Language.String(3).
            row.Checked = True
            Assert.Equal("", Registry.ClassesRoot.OpenSubKey("Applications\present.exe").GetValue("NoOpenWith"))
            Assert.Equal(Language.String(4), row.SubItems(4).Text)
            row.Checked = False
            Assert.Null(Registry.ClassesRoot.OpenSubKey("Applications\present.exe").GetValue("NoOpenWith"))
            Assert.Equal(Language.String(3), row.SubItems(4).Text)
        End Using
    End Sub

    <Fact>
    Sub DeleteAsksFirstAndTheFileAssociationPolicyIsKept()
        ClearRegistry()
        RegisterApplication("a.exe")
        RegisterApplication("b.exe")
        ' A preset NoOpenWith makes b.exe open already ticked.
        Registry.ClassesRoot.OpenSubKey("Applications\b.exe", True).SetValue("NoOpenWith", "")
        Using list As New frmOpenWithList
            list.Show()
            Dim rows As ListViewItem() = list.livOpenWithList.Items.Cast(Of ListViewItem).OrderBy(Function(r) r.Text).ToArray()
            Assert.Equal({False, True}, rows.Select(Function(r) r.Checked))
            rows(0).Selected = True
            ' Answering No keeps the key; Yes deletes the key and the row, and the row that takes
            ' its place is selected.
            Assert.Equal({Language.String(5)}, Answering(DialogResult.No, Sub() list.btnXDelete.PerformClick()))
            Assert.NotNull(Registry.ClassesRoot.OpenSubKey("Applications\a.exe"))
            Answering(DialogResult.Yes, Sub() list.btnXDelete.PerformClick())
            Assert.Null(Registry.ClassesRoot.OpenSubKey("Applications\a.exe"))
            Assert.Equal("b.exe", list.livOpenWithList.Items.Cast(Of ListViewItem).Single().Text)
            Assert.True(rows(1).Selected)

            list.chkNoFileAssociate.Checked = True
            ' The box writes the policy as 1. A new window reads it back as ticked, and unticking
            ' writes 0 rather than deleting the value.
            Assert.Equal(1, Registry.CurrentUser.OpenSubKey(Policies).GetValue("NoFileAssociate"))
        End Using
        Using list As New frmOpenWithList
            list.Show()
            Assert.True(list.chkNoFileAssociate.Checked)
            list.chkNoFileAssociate.Checked = False
            Assert.Equal(0, Registry.CurrentUser.OpenSubKey(Policies).GetValue("NoFileAssociate"))
        End Using
    End Sub
End Class
