Namespace AppSettings
Module ShellSetup
    ''' <summary>
    ''' The command group of the 添加自定义组 tab: built-in commands registered in Explorer's
    ''' CommandStore, and one verb that lists the checked ones as its SubCommands.
    ''' </summary>
    Public Class ShellRegistration
        ''' <summary>
        ''' File and Folder have the values 0 and 1, which are the indexes of their places in
        ''' GroupPlaces; RegisterCommandGroup compares a target with a place index directly, so
        ''' these two members must keep that order.
        ''' </summary>
        Public Enum ShellTarget
            File
            Folder
            Both
        End Enum

        ''' <summary>
        ''' The path ends with a backslash so a command's key name can be appended directly. The
        ''' path is opened under HKEY_LOCAL_MACHINE, while the group verbs go under
        ''' HKEY_CLASSES_ROOT.
        ''' </summary>
        Private Const CommandStoreKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\CommandStore\shell\"
        ''' <summary>
        ''' The group's verb key; File writes it under the first place, Folder under the second.
        ''' </summary>
        Private Const GroupVerbName As String = "CommandGroup"
        ''' <summary>
        ''' Index 0 holds the file place and index 1 the folder place, matching the ShellTarget
        ''' values; each entry ends with a backslash so GroupVerbName can be appended.
        ''' </summary>
        Private ReadOnly GroupPlaces As String() = {"*\shell\", "Directory\shell\"}

        ''' <summary>
        ''' One row per command: list group, title, command line, icon file, icon index, key name.
        ''' </summary>
        Private ReadOnly Commands As String()() = {
            New String() {"lvgProgram", "记事本", "notepad.exe", "%SystemRoot%\System32\notepad.exe", "0", "CommandGroup.Notepad"},
            New String() {"lvgProgram", "画图", "mspaint.exe", "%SystemRoot%\System32\mspaint.exe", "0", "CommandGroup.Paint"},
            New String() {"lvgProgram", "计算器", "calc.exe", "%SystemRoot%\System32\calc.exe", "0", "CommandGroup.Calculator"},
            New String() {"lvgProgram", "命令提示符", "cmd.exe", "%SystemRoot%\System32\cmd.exe", "0", "CommandGroup.CommandPrompt"},
            New String() {"lvgLink", "百度", "iexplore.exe https://www.baidu.com", "%ProgramFiles%\Internet Explorer\iexplore.exe", "0", "CommandGroup.Baidu"},
            New String() {"lvgLink", "必应", "iexplore.exe http://www.bing.com", "%ProgramFiles%\Internet Explorer\iexplore.exe", "0", "CommandGroup.Bing"},
            New String() {"lvgLink", "GitHub", "iexplore.exe https://github.com", "%ProgramFiles%\Internet Explorer\iexplore.exe", "0", "CommandGroup.GitHub"},
            New String() {"lvgLink", "雅虎", "iexplore.exe http://www.yahoo.com", "%ProgramFiles%\Internet Explorer\iexplore.exe", "0", "CommandGroup.Yahoo"},
            New String() {"lvgNormalStart", "控制面板", "control.exe", "%SystemRoot%\System32\control.exe", "0", "CommandGroup.ControlPanel"},
            New String() {"lvgNormalStart", "设备管理器", "mmc.exe devmgmt.msc", "%SystemRoot%\System32\devmgr.dll", "0", "CommandGroup.DeviceManager"},
            New String() {"lvgNormalStart", "服务", "mmc.exe services.msc", "%SystemRoot%\System32\filemgmt.dll", "0", "CommandGroup.Services"},
            New String() {"lvgNormalStart", "任务管理器", "taskmgr.exe", "%SystemRoot%\System32\taskmgr.exe", "0", "CommandGroup.TaskManager"},
            New String() {"lvgAdvanceStart", "关机", "shutdown.exe -s -t 0", "%SystemRoot%\System32\shell32.dll", "27", "CommandGroup.Shutdown"},
            New String() {"lvgAdvanceStart", "重新启动", "shutdown.exe -r -t 0", "%SystemRoot%\System32\shell32.dll", "238", "CommandGroup.Restart"},
            New String() {"lvgAdvanceStart", "注销", "shutdown.exe -l", "%SystemRoot%\System32\shell32.dll", "44", "CommandGroup.LogOff"},
            New String() {"lvgAdvanceStart", "锁定", "rundll32.exe user32.dll,LockWorkStation", "%SystemRoot%\System32\shell32.dll", "47", "CommandGroup.Lock"}
        }

        ''' <summary>
        ''' Fills the list with the commands, checking those in the saved group's SubCommands, and
        ''' the caption box with the saved group's caption.
        ''' </summary>
        Public Sub LoadCommandGroup(ByVal listView As ListView, ByVal imageList As ImageList, ByVal captionBox As TextBox)
            ' The array starts empty, so when no saved group exists, no row is checked.
            Dim savedKeys As String() = {}
            ' The file place is tried first and the loop stops at the first group found. A group
            ' saved for both places is read from the file place, and a Folder-only group is read
            ' from the second place.
            For Each place As String In GroupPlaces
                Dim rkGroup As RegistryKey = Registry.ClassesRoot.OpenSubKey(place & GroupVerbName)
                If rkGroup IsNot Nothing Then
                    captionBox.Text = rkGroup.GetValue("MUIVerb", "")
                    ' An empty SubCommands value splits into a single empty string, which matches
                    ' no key, so nothing is checked.
                    savedKeys = CStr(rkGroup.GetValue("SubCommands", "")).Split(";"c)
                    Exit For
                End If
            Next
            For Each command As String() In Commands
                ' The list row holds the title as its text, followed by the command line, icon
                ' file, icon index and key. The key ends up in SubItems(4), which the save code
                ' reads back.
                Dim item As New ListViewItem(New String() {command(1), command(2), command(3), command(4), command(5)}, listView.Groups(command(0)))
                Try
                    ' A missing icon file throws, and the row is listed without an icon.
                    imageList.Images.Add(W7MPCL.MyClsIcon.ExtractIconsByDPI(Environment.ExpandEnvironmentVariables(command(3)), command(4)))
                    ' Images are appended, so the image just added is the last one in the list.
                    item.ImageIndex = imageList.Images.Count - 1
                Catch ex As Exception
                End Try
                ' A row is checked when its key appears among the saved keys. For example,
                ' "CommandGroup.Notepad;CommandGroup.Lock" checks the Notepad and Lock rows.
                item.Checked = Array.IndexOf(savedKeys, command(5)) >= 0
                listView.Items.Add(item)
            Next
        End Sub

        Public Sub RegisterCommand(ByVal key As String, ByVal title As String, ByVal commandLine As String, ByVal iconLocation As String, ByVal hasShield As Boolean)
            ' CreateSubKey opens an existing key, so registering the same key again overwrites its
            ' title, icon and command line.
            Dim rkCommand As RegistryKey = Registry.LocalMachine.CreateSubKey(CommandStoreKey & key)
            rkCommand.SetValue("", title)
            rkCommand.SetValue("Icon", iconLocation)
            ' Passing False lets the delete succeed quietly when no shield value exists.
            If hasShield Then rkCommand.SetValue("HasLUAShield", "") Else rkCommand.DeleteValue("HasLUAShield", False)
            rkCommand.CreateSubKey("command").SetValue("", commandLine)
        End Sub

        ''' <summary>
        ''' Passing False means a key that was never registered is skipped without an error.
        ''' </summary>
        Public Sub UnregisterCommand(ByVal key As String)
            Registry.LocalMachine.DeleteSubKeyTree(CommandStoreKey & key, False)
        End Sub

        ''' <summary>
        ''' Writes the group verb where location (a ShellTarget name) asks, with the checked rows'
        ''' keys in the list's order, and removes it from the other place.
        ''' </summary>
        Public Sub RegisterCommandGroup(ByVal listView As ListView, ByVal caption As String, ByVal location As String)
            ' Enum.Parse accepts only a ShellTarget name, such as "Both", and throws on any other
            ' text.
            Dim target As ShellTarget = [Enum].Parse(GetType(ShellTarget), location)
            Dim keys As New List(Of String)
            For Each item As ListViewItem In listView.Items
                If item.Checked Then keys.Add(item.SubItems(4).Text)
            Next
            ' When the target is Folder, i = 0 fails the test, so the file place is deleted, and i
            ' = 1 writes the folder place. When the target is Both, both places are written.
            For i As Integer = 0 To GroupPlaces.Length - 1
                If target = ShellTarget.Both OrElse target = i Then
                    Dim rkGroup As RegistryKey = Registry.ClassesRoot.CreateSubKey(GroupPlaces(i) & GroupVerbName)
                    rkGroup.SetValue("MUIVerb", caption)
                    ' Keys are joined with semicolons in list order, which is the order Explorer
                    ' shows them. With no rows checked, the value is empty.
                    rkGroup.SetValue("SubCommands", String.Join(";", keys))
                Else
                    ' Deleting the untargeted place means that switching from Both to File removes
                    ' the folder verb.
                    Registry.ClassesRoot.DeleteSubKeyTree(GroupPlaces(i) & GroupVerbName, False)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Removes the group verb from both places; a place that has none is skipped.
        ''' </summary>
        Public Sub UnregisterCommandGroup()
            For Each place As String In GroupPlaces
                Registry.ClassesRoot.DeleteSubKeyTree(place & GroupVerbName, False)
            Next
        End Sub
    End Class
End Module
End Namespace
