Namespace Context_Menu_Manager
''' <summary>
''' Shows, per HKEY_CLASSES_ROOT place, the shell verbs found there, and opens the Add and Open With
''' dialogs.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' The HKEY_CLASSES_ROOT keys that the Add dialog writes verbs under, one list group each.
    ''' </summary>
    Private ReadOnly Places As String() = {"*", "Folder", "Directory", "Directory\Background", "Drive", "AllFilesystemObjects", "CompressedFolder", "LibraryFolder\Background", "DesktopBackground", "CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "dllfile", "ocxfile", "txtfile"}

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The load handler reuses the refresh handler, which ignores its arguments, so the list is
        ' filled before the form first shows.
        btiRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btiAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btiAdd.Click
        ' This is set before the dialog is created and shown, so the value is already in place
        ' while the dialog runs.
        frmAddContextMenu.ObjfrmMain = Me
        Dim frm As New frmAddContextMenu
        ' ShowDialog is modal: this handler does not return until the dialog closes.
        frm.ShowDialog(Me)
    End Sub

    Private Sub btiOpenWithList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btiOpenWithList.Click
        Dim frm As New frmOpenWithList
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Lists each verb under HKEY_CLASSES_ROOT\place\shell: its key name, its text (MUIVerb, else
    ''' the default value) and the default value of its command subkey.
    ''' </summary>
    Public Sub btiRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btiRefresh.Click
        ' BeginUpdate and EndUpdate hold back repainting while the whole list is rebuilt.
        livContextMenu.BeginUpdate()
        livContextMenu.Items.Clear()
        ' Groups are cleared along with the items; otherwise each refresh would add a second group
        ' for every place.
        livContextMenu.Groups.Clear()
        For Each place As String In Places
            ' The group is added before the shell key is checked, so it exists even for a place
            ' that has no verbs.
            Dim group As ListViewGroup = livContextMenu.Groups.Add(place, place)
            Dim rkShell As RegistryKey = Registry.ClassesRoot.OpenSubKey(place & "\shell")
            ' OpenSubKey returns Nothing when the key is missing, so places without a shell key
            ' are skipped.
            If rkShell Is Nothing Then Continue For
            For Each verb As String In rkShell.GetSubKeyNames()
                Dim rkVerb As RegistryKey = rkShell.OpenSubKey(verb)
                ' A verb with no command subkey keeps an empty command column.
                Dim rkCommand As RegistryKey = rkVerb.OpenSubKey("command")
                Dim command As String = ""
                If rkCommand IsNot Nothing Then command = rkCommand.GetValue("", "")
                ' The text column falls back from MUIVerb to the default value to an empty string;
                ' for example, a verb with no MUIVerb and the default value "&Open" shows "&Open".
                livContextMenu.Items.Add(New ListViewItem(New String() {verb, rkVerb.GetValue("MUIVerb", rkVerb.GetValue("", "")), command}, group))
            Next
        Next
        livContextMenu.EndUpdate()
    End Sub
End Class
End Namespace
