' Lets the user add or remove Explorer context-menu entries by writing keys under
' HKEY_CLASSES_ROOT, and shows on opening which of them already exist. Two row tables, one for the
' tree's check boxes and one for the admin tab's radio buttons, drive both directions:
' IniRightContextMenu reads each row's key into its control, and the two save functions write or
' delete the same keys from the control's state. On load the form first scales its check-box
' pictures, image lists and picture boxes to the DPI scale, then reads the registry. Save acts
' only on the selected tab, and closing the form always runs the main form's refresh handler.
Imports W7MPCL

Namespace Context_Menu_Manager
Partial Public Class frmAddContextMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per opening, so the controls show the registry as it is now; reopening after a
    ''' save shows what was saved.
    ''' </summary>
    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDpiIcons()
        SetImageSize()
        ' The tree starts collapsed whatever chkExpandAll shows, because the check box acts only
        ' when its state changes.
        AdvTree1.CollapseAll()
        IniRightContextMenu()
        InitializeCommandView()
    End Sub

    Private Sub HandleFormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The handler is called directly with no sender or event arguments, whether anything was
        ' saved or not.
        ObjfrmMain.btiRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' A scale of exactly 1 picks the 15-pixel check-box pictures; any other scale, such as 1.25,
    ''' picks the 21-pixel ones.
    ''' </summary>
    Private Sub LoadDpiIcons()
        Dim rate As Single = DPI.GetDPIScale
        If rate = 1 Then
            AdvTree1.CheckBoxImageChecked = My.Resources.CheckBoxChecked15
            AdvTree1.CheckBoxImageUnChecked = My.Resources.CheckBox15
        Else
            AdvTree1.CheckBoxImageChecked = My.Resources.CheckBoxChecked21
            AdvTree1.CheckBoxImageUnChecked = My.Resources.CheckBox21
        End If

        Dim ImageSize As Size

        ' Width and height are multiplied by the scale, so a 16 by 16 list at a scale of 1.5
        ' becomes 24 by 24.
        ImageSize = ilCommandGroup.ImageSize
        ImageSize.Width *= rate
        ImageSize.Height *= rate
        ilCommandGroup.ImageSize = ImageSize

        ImageSize = ilAddNormal.ImageSize
        ImageSize.Width *= rate
        ImageSize.Height *= rate
        ilAddNormal.ImageSize = ImageSize

        ' The size is set before these Add calls so the pictures are resized to it, and each
        ' picture's index in ilAddNormal follows this order, from 0 for File24 to 11 for New24, so
        ' any use of an index depends on it.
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
        Dim saved As Boolean = False
        ' Only the selected tab is written; changes made on another tab are not saved unless Save
        ' is pressed while that tab is shown.
        If TabControl1.SelectedTab Is taiAddNormal Then
            saved = SaveNormalMenuEntries()
        ElseIf TabControl1.SelectedTab Is taiAddAdmin Then
            saved = SaveAdminMenuEntries()
        ElseIf TabControl1.SelectedTab Is taiCommandGroup Then
            saved = SaveCommandGroup()
        ElseIf TabControl1.SelectedTab Is taiAddCustom Then
            saved = SaveContextMenuEntries()
        End If
        ' A failed save shows no success box; SaveNormalMenuEntries and SaveAdminMenuEntries show
        ' their own error message instead, and if no tab matches, nothing is shown.
        If saved Then
            MessageBox.Show(My.Resources.AddSuccessfully, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub HandleCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' One row per check-box node of AdvTree1: the node, its entry key under HKEY_CLASSES_ROOT and
    ''' the value the entry gets. A key under shellex takes the row's CLSID as its default value, a
    ''' ShellNew key an empty NullFile value, and any other key is a verb whose command subkey holds
    ''' the row's command line. Built on each call because the nodes exist only after
    ''' InitializeComponent.
    ''' </summary>
    Private Function GetNormalMenuEntries() As Object()()
        ' Each key path appears in one row only, and it must stay that way: a later unchecked row
        ' with the same path would delete what an earlier checked row wrote. For example, a
        ' checked NodeFileNotepad gives *\shell\NotepadEdit the node's text and
        ' *\shell\NotepadEdit\command the line notepad.exe "%1". The third element of a ShellNew
        ' row is never read.
        Return New Object()() {
            New Object() {NodeFileNotepad, "*\shell\NotepadEdit", "notepad.exe ""%1"""},
            New Object() {NodeFileCopyToClipboard, "*\shell\CopyPath", "cmd.exe /c echo|set /p=""%1""|clip"},
            New Object() {NodeFileAdvancedSecurity, "*\shell\AdvancedSecurity", "cmd.exe /k icacls ""%1"""},
            New Object() {NodeFolderOpenCMDHere, "Folder\shell\OpenCmdHere", "cmd.exe /s /k pushd ""%V"""},
            New Object() {NodeFolderCopyListToClipboard, "Folder\shell\CopyFileList", "cmd.exe /c dir ""%1"" /b /a-d | clip"},
            New Object() {NodeFolderAddFind, "Folder\shell\Search", "explorer.exe ""search-ms:crumb=location:%1"""},
            New Object() {NodeFolderStartMenuPin, "Folder\shellex\ContextMenuHandlers\PinToStartMenu", "{a2a9545d-a0c2-42b4-9708-a0b2badd77c8}"},
            New Object() {NodeFolderScanWithWindowsDefender, "Folder\shell\DefenderScan", """%ProgramFiles%\Windows Defender\MpCmdRun.exe"" -Scan -ScanType 3 -File ""%1"""},
            New Object() {NodeDirectoryFolderOptions, "Directory\shell\FolderOptions", "rundll32.exe shell32.dll,Options_RunDLL 0"},
            New Object() {NodeDirectoryEmptyFolderAndSubfolders, "Directory\shell\EmptyFolder", "cmd.exe /c cd /d ""%1"" && rd /s /q ""%1"""},
            New Object() {NodeDirectoryEmptyFolderAndSubfoldersPrompt, "Directory\shell\EmptyFolderPrompt", "cmd.exe /c cd /d ""%1"" && rd /s ""%1"""},
            New Object() {NodeDirectoryHideFileFolder, "Directory\shell\HideShowFiles", "powershell.exe -c ""Get-ChildItem -LiteralPath '%1' -Force | ForEach-Object { $_.Attributes = $_.Attributes -bxor 2 }"""},
            New Object() {NodeDirectoryAdvancedSecurity, "Directory\shell\AdvancedSecurity", "cmd.exe /k icacls ""%1"""},
            New Object() {NodeDirectoryBGSelectAll, "Directory\Background\shell\SelectAll", "powershell.exe -WindowStyle Hidden -c ""(New-Object -ComObject WScript.Shell).SendKeys('^a')"""},
            New Object() {NodeDirectoryBGShowHideHiddenFile, "Directory\Background\shell\ShowHideHiddenFiles", "powershell.exe -WindowStyle Hidden -c ""$k='HKCU:\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced'; Set-ItemProperty $k Hidden (3-(Get-ItemProperty $k).Hidden); (New-Object -ComObject WScript.Shell).SendKeys('{F5}')"""},
            New Object() {NodeDirectoryBGShowHideKnownFileExtension, "Directory\Background\shell\ShowHideFileExtensions", "powershell.exe -WindowStyle Hidden -c ""$k='HKCU:\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced'; Set-ItemProperty $k HideFileExt (1-(Get-ItemProperty $k).HideFileExt); (New-Object -ComObject WScript.Shell).SendKeys('{F5}')"""},
            New Object() {NodeDirectoryBGEmptyRecycleBin, "Directory\Background\shell\EmptyRecycleBin", "powershell.exe -WindowStyle Hidden -c ""(Add-Type -Name R -MemberDefinition '[DllImport(\""shell32.dll\"")]public static extern int SHEmptyRecycleBin(System.IntPtr h,string p,int f);' -PassThru)::SHEmptyRecycleBin(0,$null,0)"""},
            New Object() {NodeDirectoryBGEmptyClipboard, "Directory\Background\shell\EmptyClipboard", "cmd.exe /c echo off | clip"},
            New Object() {NodeDirectoryBGPlayAll, "Directory\Background\shell\PlayAll", "cmd.exe /c start wmplayer ""%V"""},
            New Object() {NodeDirectoryBGOpenCDDoor, "Directory\Background\shell\OpenCDDoor", "powershell.exe -WindowStyle Hidden -c ""(Add-Type -Name M -MemberDefinition '[DllImport(\""winmm.dll\"")]public static extern int mciSendString(string c,string r,int l,System.IntPtr h);' -PassThru)::mciSendString('set cdaudio door open',$null,0,0)"""},
            New Object() {NodeDirectoryBGCloseCDDoor, "Directory\Background\shell\CloseCDDoor", "powershell.exe -WindowStyle Hidden -c ""(Add-Type -Name M -MemberDefinition '[DllImport(\""winmm.dll\"")]public static extern int mciSendString(string c,string r,int l,System.IntPtr h);' -PassThru)::mciSendString('set cdaudio door closed',$null,0,0)"""},
            New Object() {NodeDirectoryBGStartScreenSaver, "Directory\Background\shell\StartScreenSaver", "powershell.exe -WindowStyle Hidden -c ""& (Get-ItemProperty 'HKCU:\Control Panel\Desktop').'SCRNSAVE.EXE' /s"""},
            New Object() {NodeDirectoryBGLockWorkStation, "Directory\Background\shell\LockWorkStation", "rundll32.exe user32.dll,LockWorkStation"},
            New Object() {NodeDirectoryBGTurnOffMonitor, "Directory\Background\shell\TurnOffMonitor", "powershell.exe -WindowStyle Hidden -c ""(Add-Type -Name U -MemberDefinition '[DllImport(\""user32.dll\"")]public static extern bool PostMessage(int h,int m,int w,int l);' -PassThru)::PostMessage(0xffff,0x112,0xf170,2)"""},
            New Object() {NodeDirectoryBGTurnoffMonitorAndLockComputer, "Directory\Background\shell\TurnOffMonitorAndLock", "powershell.exe -WindowStyle Hidden -c ""rundll32.exe 'user32.dll,LockWorkStation'; (Add-Type -Name U -MemberDefinition '[DllImport(\""user32.dll\"")]public static extern bool PostMessage(int h,int m,int w,int l);' -PassThru)::PostMessage(0xffff,0x112,0xf170,2)"""},
            New Object() {NodeDirectoryBGMuteVolume, "Directory\Background\shell\MuteVolume", "powershell.exe -WindowStyle Hidden -c ""(New-Object -ComObject WScript.Shell).SendKeys([char]173)"""},
            New Object() {NodeDirectoryBGVolume, "Directory\Background\shell\Volume", "sndvol.exe"},
            New Object() {NodeCompressedFolderSearch, "CompressedFolder\shell\Search", "explorer.exe ""search-ms:crumb=location:%1"""},
            New Object() {NodeLibraryFolderBGPlayAll, "LibraryFolder\Background\shell\PlayAll", "cmd.exe /c start wmplayer ""%V"""},
            New Object() {NodeAFSOEncryptionContextMenu, "AllFilesystemObjects\shellex\ContextMenuHandlers\EncryptionMenu", "{A470F8CF-A1E8-4f65-8335-227475AA5C46}"},
            New Object() {NodeAFSOCopyToFolder, "AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To", "{C2FBB630-2971-11D1-A18C-00C04FD75D13}"},
            New Object() {NodeAFSOMoveToFolder, "AllFilesystemObjects\shellex\ContextMenuHandlers\Move To", "{C2FBB631-2971-11D1-A18C-00C04FD75D13}"},
            New Object() {NodeDriveDefrag, "Drive\shell\Defrag", "dfrgui.exe"},
            New Object() {NodeDriveDiskCleanup, "Drive\shell\DiskCleanup", "cleanmgr.exe /d %1"},
            New Object() {NodeDriveAddFind, "Drive\shell\Search", "explorer.exe search-ms:crumb=location:%1"},
            New Object() {NodeLockBitLockerDrive, "Drive\shell\LockBitLocker", "powershell.exe -WindowStyle Hidden -c ""Start-Process manage-bde.exe '-lock %1 -ForceDismount' -Verb RunAs"""},
            New Object() {NodeRelockBitLockerDrive, "Drive\shell\RelockBitLocker", "powershell.exe -WindowStyle Hidden -c ""Start-Process manage-bde.exe '-lock %1' -Verb RunAs"""},
            New Object() {NodeDriveAdvancedSecurity, "Drive\shell\AdvancedSecurity", "cmd.exe /k icacls %1"},
            New Object() {NodeDesktopFind, "DesktopBackground\shell\Search", "explorer.exe search-ms:"},
            New Object() {NodeDesktopFlip3D, "DesktopBackground\shell\Flip3D", "explorer.exe shell:::{3080F90E-D7AD-11D9-BD98-0000947B0257}"},
            New Object() {NodeDesktopDisplayDPI, "DesktopBackground\shell\DisplayDPI", "dpiscaling.exe"},
            New Object() {NodeDesktopUserFolder, "DesktopBackground\shell\ShowHideUserFolder", "powershell.exe -WindowStyle Hidden -c ""$k='HKCU:\Software\Microsoft\Windows\CurrentVersion\Explorer\HideDesktopIcons\NewStartPanel'; $n='{59031a47-3f72-44a7-89c5-5595fe6b30ee}'; Set-ItemProperty $k $n (1-(Get-ItemProperty $k).$n); (New-Object -ComObject WScript.Shell).SendKeys('{F5}')"""},
            New Object() {NodeDesktopRemoveHardware, "DesktopBackground\shell\SafelyRemoveHardware", "rundll32.exe shell32.dll,Control_RunDLL hotplug.dll"},
            New Object() {NodeDesktopCreateSR, "DesktopBackground\shell\CreateRestorePoint", "powershell.exe -WindowStyle Hidden -c ""Start-Process powershell.exe '-c Checkpoint-Computer ContextMenu' -Verb RunAs"""},
            New Object() {NodeDesktopSafeMode, "DesktopBackground\shell\SafeMode", "msconfig.exe"},
            New Object() {NodeDesktopWindowsDefender, "DesktopBackground\shell\DefenderScan", """%ProgramFiles%\Windows Defender\MpCmdRun.exe"" -Scan -ScanType 1"},
            New Object() {NodeDesktopChoosePowerPlan, "DesktopBackground\shell\PowerPlan", "control.exe powercfg.cpl"},
            New Object() {NodeDesktopDisableScreenSaver, "DesktopBackground\shell\DisableScreenSaver", "reg.exe add ""HKCU\Control Panel\Desktop"" /v ScreenSaveActive /t REG_SZ /d 0 /f"},
            New Object() {NodeComputerAdminTools, "CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}\shell\AdminTools", "control.exe admintools"},
            New Object() {NodeComputerDeviceManager, "CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}\shell\DeviceManager", "mmc.exe devmgmt.msc"},
            New Object() {NodeSFTRegDLL, "dllfile\shell\Register", "regsvr32.exe ""%1"""},
            New Object() {NodeSFTRegOCX, "ocxfile\shell\Register", "regsvr32.exe ""%1"""},
            New Object() {NodeSFTCopyTXTToClipboard, "txtfile\shell\CopyContents", "cmd.exe /c clip < ""%1"""},
            New Object() {NodeDotreg, ".reg\ShellNew", ""},
            New Object() {NodeDothtml, ".html\ShellNew", ""},
            New Object() {NodeDotbat, ".bat\ShellNew", ""},
            New Object() {NodeDotcmd, ".cmd\ShellNew", ""},
            New Object() {NodeDotini, ".ini\ShellNew", ""}
        }
    End Function

    ''' <summary>
    ''' One row per radio button of the admin tab: the button, the HKEY_CLASSES_ROOT key of its
    ''' group and the command of the group's runas verb; an empty command means no runas verb.
    ''' </summary>
    Private Function GetAdminMenuEntries() As Object()()
        ' Rows sharing a key form one group; Directory has three. The commands within a group must
        ' differ, since loading checks the button whose command matches exactly, so editing a
        ' command here stops an existing entry from being recognized. For example, with
        ' rabDirectoryAdminCMD checked, saving writes Directory\shell\runas with the button's text
        ' and its command subkey with cmd.exe /s /k pushd "%V".
        Return New Object()() {
            New Object() {rabDriveDefault, "Drive", ""},
            New Object() {rabDriveTakeOwner, "Drive", "cmd.exe /c takeown /f %1 /r /d y && icacls %1 /grant *S-1-5-32-544:F /t /c"},
            New Object() {rabDirectoryDefault, "Directory", ""},
            New Object() {rabDirectoryTakeOwner, "Directory", "cmd.exe /c takeown /f ""%1"" /r /d y && icacls ""%1"" /grant *S-1-5-32-544:F /t /c"},
            New Object() {rabDirectoryAdminCMD, "Directory", "cmd.exe /s /k pushd ""%V"""},
            New Object() {rabFileDefault, "*", ""},
            New Object() {rabFileTakeOwner, "*", "cmd.exe /c takeown /f ""%1"" && icacls ""%1"" /grant *S-1-5-32-544:F"}
        }
    End Function

    ''' <summary>
    ''' Reverses what the two save functions write, reading the same row tables, so the controls
    ''' match what a save would produce.
    ''' </summary>
    Private Sub IniRightContextMenu()
        ' A node is checked exactly when its entry key exists now.
        For Each Entry As Object() In GetNormalMenuEntries()
            ' A shellex or ShellNew key counts as present whatever value it holds, and a verb key
            ' counts even without a command subkey.
            CType(Entry(0), DevComponents.AdvTree.Node).Checked = Registry.ClassesRoot.OpenSubKey(CStr(Entry(1))) IsNot Nothing
        Next
        ' Registry.GetValue gives Nothing for a missing runas command and CStr turns that into "",
        ' so no runas verb selects the default button. A command no row holds leaves the group as it
        ' is.
        For Each Entry As Object() In GetAdminMenuEntries()
            ' For the * row the path read is HKEY_CLASSES_ROOT\*\shell\runas\command, and the
            ' third argument is what GetValue returns when the key exists without a default value.
            ' Setting one button checked clears the others in its container.
            If CStr(Registry.GetValue("HKEY_CLASSES_ROOT\" & CStr(Entry(1)) & "\shell\runas\command", "", "")) = CStr(Entry(2)) Then
                CType(Entry(0), RadioButton).Checked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks every row in table order: an unchecked row deletes its whole key, checked rows create
    ''' or overwrite theirs. Returns True only when every row was handled.
    ''' </summary>
    Private Function SaveNormalMenuEntries() As Boolean
        Try
            For Each Entry As Object() In GetNormalMenuEntries()
                Dim Node As DevComponents.AdvTree.Node = CType(Entry(0), DevComponents.AdvTree.Node)
                Dim StrKey As String = CStr(Entry(1))
                ' DeleteSubKeyTree removes the key with all its subkeys and values, including
                ' anything added there by other programs.
                If Not Node.Checked Then
                    ' An entry that is not there is skipped without an error.
                    Registry.ClassesRoot.DeleteSubKeyTree(StrKey, False)
                ElseIf StrKey.EndsWith("\ShellNew") Then
                    ' NullFile with an empty value tells Explorer's New menu to create an empty
                    ' file of that extension.
                    Registry.ClassesRoot.CreateSubKey(StrKey).SetValue("NullFile", "")
                ElseIf StrKey.Contains("\shellex\") Then
                    ' The default value names the handler's CLSID, for example the row for Copy To
                    ' under AllFilesystemObjects.
                    Registry.ClassesRoot.CreateSubKey(StrKey).SetValue("", CStr(Entry(2)))
                Else
                    ' The verb's default value is the caption Explorer shows, taken from the
                    ' node's current text, so renaming a node changes the caption at the next
                    ' save.
                    Registry.ClassesRoot.CreateSubKey(StrKey).SetValue("", Node.Text)
                    ' Expandable, so Explorer resolves %ProgramFiles% in a command.
                    Registry.ClassesRoot.CreateSubKey(StrKey & "\command").SetValue("", CStr(Entry(2)), RegistryValueKind.ExpandString)
                End If
            Next
            ' Reached only when no registry call threw, for example when the process may write to
            ' HKEY_CLASSES_ROOT.
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Entries handled before the failure stay as written, after the failure's message.
        Return False
    End Function

    ''' <summary>
    ''' Writes at most one runas verb per group key, chosen by the group's checked button; a group
    ''' with no checked button is left untouched. Returns False after showing the error message if
    ''' any registry call throws.
    ''' </summary>
    Private Function SaveAdminMenuEntries() As Boolean
        Try
            For Each Entry As Object() In GetAdminMenuEntries()
                Dim rab As RadioButton = CType(Entry(0), RadioButton)
                ' Only the checked button of each group acts, so each group is written once.
                If Not rab.Checked Then
                    Continue For
                End If
                ' For rabFileTakeOwner this gives *\shell\runas.
                Dim StrKey As String = CStr(Entry(1)) & "\shell\runas"
                ' A default button removes the runas verb, including one that another program
                ' wrote.
                If CStr(Entry(2)) = "" Then
                    Registry.ClassesRoot.DeleteSubKeyTree(StrKey, False)
                Else
                    Registry.ClassesRoot.CreateSubKey(StrKey).SetValue("", rab.Text)
                    ' SetValue with a String stores a plain REG_SZ, unlike the expandable command
                    ' values on the normal tab.
                    Registry.ClassesRoot.CreateSubKey(StrKey & "\command").SetValue("", CStr(Entry(2)))
                End If
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False
    End Function

    Private Sub SetImageSize()
        Dim rate As Single = DPI.GetDPIScale
        ' The picture boxes are 24 pixels square at a scale of 1 and stretch their images. The size
        ' is computed from 24, not from the current size, so a second call does not scale twice.
        For Each pic As PictureBox In New PictureBox() {picOpenFile, picOpenIcon, pibAddSentTo}
            ' CInt rounds, so a scale of 1.25 gives 30 pixels and 1.5 gives 36.
            pic.Size = New Size(CInt(24 * rate), CInt(24 * rate))
        Next
    End Sub

    Private Sub HandleExpandAllCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExpandAll.CheckedChanged
        ' Expands or collapses every node, so nodes the user opened or closed by hand lose that
        ' state.
        If chkExpandAll.Checked Then
            AdvTree1.ExpandAll()
        Else
            AdvTree1.CollapseAll()
        End If
    End Sub
End Class
End Namespace
