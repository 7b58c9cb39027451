Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: an empty scratch registry for each test, and message boxes answered
''' while a step runs, so that no test waits on one.
''' </summary>
Module TestHelpers
    ''' <summary>
    ''' Empties the three roots the program uses. Mono keeps them under HOME and
    ''' MONO_REGISTRY_PATH, which tests/run.sh points at one scratch folder.
    ''' </summary>
    Sub ClearRegistry()
        Dim scratch As String = Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")
        If scratch = "" OrElse Not Environment.GetEnvironmentVariable("HOME").StartsWith(Path.GetDirectoryName(scratch)) Then
            Throw New InvalidOperationException("Run the tests through tests/run.sh: the registry must be a scratch folder.")
        End If
        For Each root As RegistryKey In {Registry.ClassesRoot, Registry.LocalMachine, Registry.CurrentUser}
            For Each name As String In root.GetSubKeyNames()
                root.DeleteSubKeyTree(name)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Runs a step; each message box it shows is answered with answer. Returns their texts.
    ''' </summary>
    Function Answering(ByVal answer As DialogResult, ByVal stepToRun As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim boxType As Type = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
        Dim textField As FieldInfo = boxType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType() Is boxType AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None).ToList()
                        texts.Add(textField.GetValue(box))
                        box.DialogResult = answer
                    Next
                End Sub
            timer.Start()
            stepToRun()
        End Using
        Return texts
    End Function

    ''' <summary>
    ''' Opens the Add dialog as the main window does, with a main window for it to refresh.
    ''' </summary>
    Function OpenAddDialog() As frmAddContextMenu
        frmAddContextMenu.ObjfrmMain = New frmMain
        Dim dialog As New frmAddContextMenu
        dialog.Show()
        Return dialog
    End Function
End Module
