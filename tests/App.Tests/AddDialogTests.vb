''' <summary>
''' Drives the Add dialog through its tabs as a user would, then checks the registry keys a save
''' writes and what a freshly opened dialog reads back. Each test starts from ClearRegistry, opens
''' the dialog with OpenAddDialog, picks a tab and sets controls, then saves through Save. Save
''' clicks the save button inside Answering, which answers every message box with OK and returns the
''' box texts. Several tests save a second time with the choices undone and check that the earlier
''' keys are gone, so one save both adds and removes. Refusals are checked by the exact list of
''' message texts and by a registry left empty.
''' </summary>
Public Class AddDialogTests
    ''' <summary>
    ''' Key under HKLM where the command-group tab writes one subkey per checked command.
    ''' </summary>
    Private Const CommandStore As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\CommandStore\shell"

    ''' <summary>
    ''' A result equal to {AddSuccessfully} means the click raised exactly one box, with no warning
    ''' before it.
    ''' </summary>
    Private Function Save(ByVal dialog As frmAddContextMenu) As List(Of String)
        Return Answering(DialogResult.OK, Sub() dialog.btnXSave.PerformClick())
    End Function

    <Fact>
    Sub NormalTabSavesTheCheckedNodesAndRemovesTheUnchecked()
        ' Empty roots let Single() and Empty below see only what this test's saves wrote.
        ClearRegistry()
        Dim dialog As frmAddContextMenu = OpenAddDialog()
        dialog.NodeFileNotepad.Checked = True
        dialog.NodeDotreg.Checked = True
        Assert.Equal({My.Resources.AddSuccessfully}, Save(dialog))
        ' Only the count of verbs under *\shell is fixed, not the verb's key name; Single throws
        ' if the save wrote none or more than one.
        Dim verb As RegistryKey = Registry.ClassesRoot.OpenSubKey("*\shell").OpenSubKey(Registry.ClassesRoot.OpenSubKey("*\shell").GetSubKeyNames().Single())
        Assert.Equal(dialog.NodeFileNotepad.Text, verb.GetValue(""))
        Assert.Contains("notepad", verb.OpenSubKey("command").GetValue("").ToString())
        Assert.Equal("", Registry.ClassesRoot.OpenSubKey(".reg\ShellNew").GetValue("NullFile"))
        dialog.Close()

        ' A new dialog must tick its nodes from the registry. Nodes are gathered root by root, so
        ' the expected order follows the order of the roots.
        dialog = OpenAddDialog()
        Dim checkedNodes As New List(Of String)
        For Each root As DevComponents.AdvTree.Node In dialog.AdvTree1.Nodes
            checkedNodes.AddRange(root.Nodes.Cast(Of DevComponents.AdvTree.Node).Where(Function(n) n.Checked).Select(Function(n) n.Name))
        Next
        Assert.Equal({"NodeFileNotepad", "NodeDotreg"}, checkedNodes)
        ' Ticking chkExpandAll expands the roots and unticking collapses them; one root is checked
        ' for each direction.
        dialog.chkExpandAll.Checked = True
        Assert.True(dialog.NodeRootFolder.Expanded)
        dialog.chkExpandAll.Checked = False
        Assert.False(dialog.NodeRootFile.Expanded)

        ' Unticking and saving must delete the earlier keys: *\shell is left with no verbs and
        ' .reg\ShellNew is removed, not left empty.
        dialog.NodeFileNotepad.Checked = False
        dialog.NodeDotreg.Checked = False
        Save(dialog)
        Assert.Empty(Registry.ClassesRoot.OpenSubKey("*\shell").GetSubKeyNames())
        Assert.Null(Registry.ClassesRoot.OpenSubKey(".reg\ShellNew"))
        dialog.Close()
    End Sub

    <Fact>
    Sub AdminTabWritesTakeOwnershipAndDefaultRemovesIt()
        ClearRegistry()
        Dim dialog As frmAddContextMenu = OpenAddDialog()
        dialog.TabControl1.SelectedTab = dialog.taiAddAdmin
        dialog.rabDirectoryTakeOwner.Checked = True
        ' The command is checked only for containing takeown and icacls; the Drive assertion shows
        ' that the directory choice writes nothing for drives.
        Assert.Equal({My.Resources.AddSuccessfully}, Save(dialog))
        Dim command As String = Registry.ClassesRoot.OpenSubKey("Directory\shell\runas\command").GetValue("")
        Assert.Contains("takeown", command)
        Assert.Contains("icacls", command)
        Assert.Null(Registry.ClassesRoot.OpenSubKey("Drive\shell\runas"))
        dialog.Close()

        dialog = OpenAddDialog()
        ' Reopening restores the radio choice from the registry, and Default then removes the
        ' whole runas key.
        Assert.True(dialog.rabDirectoryTakeOwner.Checked)
        dialog.TabControl1.SelectedTab = dialog.taiAddAdmin
        dialog.rabDirectoryDefault.Checked = True
        Save(dialog)
        Assert.Null(Registry.ClassesRoot.OpenSubKey("Directory\shell\runas"))
        dialog.Close()
    End Sub

    <Fact>
    Sub CommandGroupSaveRegistersTheCheckedCommandsAndTheGroup()
        ClearRegistry()
        Dim dialog As frmAddContextMenu = OpenAddDialog()
        dialog.TabControl1.SelectedTab = dialog.taiCommandGroup
        ' SubItems(4) of a row is its key name in the store, and SubItems(1) is the command saved
        ' under that key.
        Dim first As ListViewItem = dialog.livCommandGroup.Items(0), sixth As ListViewItem = dialog.livCommandGroup.Items(5)
        first.Checked = True
        sixth.Checked = True
        dialog.txbCaption.Text = "常用命令"
        dialog.cmbLocation.Text = "File"
        Assert.Equal({My.Resources.AddSuccessfully}, Save(dialog))
        Dim store As RegistryKey = Registry.LocalMachine.OpenSubKey(CommandStore)
        ' Only the expected names are lower-cased, so the store must hold them in lower case;
        ' sorting both sides lets them come in any order.
        Assert.Equal({first.SubItems(4).Text, sixth.SubItems(4).Text}.Select(Function(k) k.ToLower()).OrderBy(Function(k) k), store.GetSubKeyNames().OrderBy(Function(k) k))
        Assert.Equal(first.SubItems(1).Text, store.OpenSubKey(first.SubItems(4).Text & "\command").GetValue(""))
        Dim group As RegistryKey = Registry.ClassesRoot.OpenSubKey("*\shell").OpenSubKey(Registry.ClassesRoot.OpenSubKey("*\shell").GetSubKeyNames().Single())
        Assert.Equal("常用命令", group.GetValue("MUIVerb"))
        ' SubCommands keeps the rows' key names as shown, joined with ";" in row order.
        Assert.Equal(first.SubItems(4).Text & ";" & sixth.SubItems(4).Text, group.GetValue("SubCommands"))
        ' With location "File" the group goes only under *\shell.
        Assert.Null(Registry.ClassesRoot.OpenSubKey("Directory\shell"))
        dialog.Close()

        dialog = OpenAddDialog()
        Assert.Equal("常用命令", dialog.txbCaption.Text)
        ' The reopened dialog restores the caption and re-ticks rows 0 and 5.
        Assert.Equal({0, 5}, dialog.livCommandGroup.CheckedIndices.Cast(Of Integer))
        dialog.TabControl1.SelectedTab = dialog.taiCommandGroup
        dialog.livCommandGroup.Items(0).Checked = False
        dialog.livCommandGroup.Items(5).Checked = False
        Save(dialog)
        Assert.Empty(Registry.ClassesRoot.OpenSubKey("*\shell").GetSubKeyNames())
        Assert.Empty(Registry.LocalMachine.OpenSubKey(CommandStore).GetSubKeyNames())
        dialog.Close()
    End Sub

    <Fact>
    Sub CommandGroupRefusesAnEmptyCaptionAndChecksPastTheLimitAndMovesBetweenPlaces()
        ClearRegistry()
        Dim dialog As frmAddContextMenu = OpenAddDialog()
        dialog.TabControl1.SelectedTab = dialog.taiCommandGroup
        Dim rows As ListViewItem() = dialog.livCommandGroup.Items.Cast(Of ListViewItem).ToArray()
        rows(0).Checked = True
        ' With a row ticked and no caption, the save shows only Language.String(102) and does not
        ' even create the store key.
        Assert.Equal({Language.String(102)}, Save(dialog))
        Assert.Null(Registry.LocalMachine.OpenSubKey(CommandStore))

        ' Entering the list turns the limit on: 14 rows in four groups count 17, a 15th is too many.
        dialog.livCommandGroup.Focus()
        ' Ticking 15 rows in turn raises one box, at the 15th. The count 17 is set between two
        ' language strings, and the 15th row is unticked again, leaving 14.
        Dim texts As List(Of String) = Answering(DialogResult.OK, Sub() Array.ForEach(rows.Take(15).ToArray(), Sub(r) r.Checked = True))
        Assert.Equal({Language.String(104) & "17" & Language.String(105)}, texts)
        Assert.Equal(14, dialog.livCommandGroup.CheckedItems.Count)
        Assert.False(rows(14).Checked)

        dialog.txbCaption.Text = "组"
        Save(dialog)
        ' With a caption and the location left as it opened, the save writes one group verb under
        ' *\shell and one under Directory\shell.
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey("*\shell").GetSubKeyNames().Single())
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey("Directory\shell").GetSubKeyNames().Single())
        dialog.cmbLocation.Text = "Folder"
        ' Changing the location to "Folder" and saving removes the *\shell verb and keeps the
        ' Directory one, so a save moves the group between places.
        Save(dialog)
        Assert.Empty(Registry.ClassesRoot.OpenSubKey("*\shell").GetSubKeyNames())
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey("Directory\shell").GetSubKeyNames().Single())
        dialog.Close()
    End Sub

    <Fact>
    Sub CustomEntryWritesTheVerbForEachChosenPlace()
        ClearRegistry()
        Dim dialog As frmAddContextMenu = OpenAddDialog()
        dialog.TabControl1.SelectedTab = dialog.taiAddCustom
        dialog.txtItemName.Text = "用记事本打开"
        dialog.txtFileName.Text = "notepad.exe"
        dialog.chkShiftNeeded.Checked = True
        Assert.Equal({My.Resources.AddSuccessfully}, Save(dialog))
        ' With the place boxes as the dialog opened, one save writes the same verb, named by
        ' txtItemName, under all three places.
        For Each place As String In {"*", "Folder", "Directory\Background"}
            Dim verb As RegistryKey = Registry.ClassesRoot.OpenSubKey(place & "\shell\用记事本打开")
            ' The program is written quoted with no arguments; Extended is an empty string because
            ' Shift was ticked; Icon is the program as typed.
            Assert.Equal("""notepad.exe""", verb.OpenSubKey("command").GetValue(""))
            Assert.Equal("", verb.GetValue("Extended"))
            Assert.Equal("notepad.exe", verb.GetValue("Icon"))
        Next

        ClearRegistry()
        dialog.rbOpenURL.Checked = True
        dialog.cboURL.Text = "https://github.com"
        dialog.chkFolder.Checked = False
        dialog.chkDirectoryBackground.Checked = False
        dialog.chkShiftNeeded.Checked = False
        Save(dialog)
        ' The URL option writes "iexplore.exe " followed by the URL. Without Shift no Extended
        ' value is written, and with Folder unticked no Folder key is created at all.
        Dim urlVerb As RegistryKey = Registry.ClassesRoot.OpenSubKey("*\shell\用记事本打开")
        Assert.Equal("iexplore.exe https://github.com", urlVerb.OpenSubKey("command").GetValue(""))
        Assert.Null(urlVerb.GetValue("Extended"))
        Assert.Null(Registry.ClassesRoot.OpenSubKey("Folder"))
        dialog.Close()
    End Sub

    <Fact>
    Sub CustomEntryChecksRefuseWithTheirMessages()
        ClearRegistry()
        Dim dialog As frmAddContextMenu = OpenAddDialog()
        dialog.TabControl1.SelectedTab = dialog.taiAddCustom
        dialog.chkFile.Checked = False
        dialog.chkFolder.Checked = False
        ' Each step fills in one more field, so each save is refused by the next check in turn:
        ' 106 comes with no place ticked, then 107, 108 and 109.
        Assert.Equal({Language.String(106)}, Save(dialog))
        dialog.chkFolder.Checked = True
        Assert.Equal({Language.String(107)}, Save(dialog))
        dialog.txtItemName.Text = "名称"
        Assert.Equal({Language.String(108)}, Save(dialog))
        dialog.rbOpenURL.Checked = True
        dialog.cboURL.Text = ""
        Assert.Equal({Language.String(109)}, Save(dialog))
        ' None of the four refused saves wrote anything under ClassesRoot.
        Assert.Empty(Registry.ClassesRoot.GetSubKeyNames())
        dialog.Close()
    End Sub

    <Fact>
    Sub MoreDownloadsLinkStartsW7U()
        Dim dialog As frmAddContextMenu = OpenAddDialog()
        ' The link is clicked by invoking LinkLabel's non-public OnLinkClicked with its first
        ' link; the empty result shows that no message box appeared.
        Dim onLinkClicked As Reflection.MethodInfo = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.Empty(Answering(DialogResult.OK, Sub() onLinkClicked.Invoke(dialog.llWinUtilities, {New LinkLabelLinkClickedEventArgs(dialog.llWinUtilities.Links(0))})))
        dialog.Close()
        ' Mono runs the stand-in as "mono <startup path>\External_Modules\...\W7U.exe".
        Dim started As Process = Nothing
        ' The program starts asynchronously, so this polls up to 50 times at 100 ms, about 5
        ' seconds. It matches by /proc/<id>/cmdline, which holds each process's full command line.
        For attempt As Integer = 1 To 50
            started = Process.GetProcesses().FirstOrDefault(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("W7U.exe"))
            If started IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotNull(started)
        started.Kill()
    End Sub

    <Fact>
    Sub SendToPanelWritesAShortcutToTheChosenFolder()
        ClearRegistry()
        Dim dialog As frmAddContextMenu = OpenAddDialog()
        dialog.TabControl1.SelectedTab = dialog.taiAddCustom
        dialog.ExpandablePanel1.Expanded = True
        Dim folder As String = Path.Combine(Path.GetTempPath(), "发送到测试")
        dialog.txbAddSendToFolder.Text = folder
        ' Entering the folder fills the caption with the folder's last path part and enables the
        ' apply button.
        Assert.Equal("发送到测试", dialog.txbAddSendToCaption.Text)
        Assert.True(dialog.btnApplyAddSendTo.Enabled)
        Assert.Equal({Language.String(110)}, Answering(DialogResult.OK, Sub() dialog.btnApplyAddSendTo.PerformClick()))
        ' The path the dialog builds; Mono gives "" for the Send To folder.
        Dim link As String = Environment.GetFolderPath(Environment.SpecialFolder.SendTo) & "\发送到测试.lnk"
        ' The shortcut is read and deleted before the assertions, so a failing assertion leaves no
        ' file behind.
        Dim bytes As Byte() = File.ReadAllBytes(link)
        File.Delete(link)
        ' A .lnk file begins with its header size, 0x4C; the folder must appear as UTF-16 text in
        ' the file's strings.
        Assert.Equal(&H4C, BitConverter.ToInt32(bytes, 0))
        Assert.Contains(folder, System.Text.Encoding.Unicode.GetString(bytes))
        dialog.Close()
    End Sub
End Class
