' Stands in for W7MPCL.ParseFilePath, the command-line parser of W7MPCL, the maker's shared class library.
Namespace W7MPCL
    Public Class ParseFilePath

        ' The program file of a command line such as  "C:\App\app.exe" "%1"  or  notepad.exe %1.
        Public Shared Function GetFileImagePathFromCommandLine(ByVal commandLine As String) As String
            If commandLine = "" Then Return ""
            Dim line As String = Environment.ExpandEnvironmentVariables(commandLine).Trim()
            Dim program As String = Nothing

            If line.StartsWith("""") Then
                ' A quoted first part is taken inside its quotes.
                Dim closing As Integer = line.IndexOf(""""c, 1)
                If closing < 0 Then closing = line.Length
                program = line.Substring(1, closing - 1)
            Else
                ' The shortest part up to a space that names an existing file, else the first word.
                For i As Integer = 1 To line.Length
                    If i = line.Length OrElse line(i) = " "c Then
                        If File.Exists(line.Substring(0, i)) Then
                            program = line.Substring(0, i)
                            Exit For
                        End If
                    End If
                Next
                If program Is Nothing Then
                    Dim space As Integer = line.IndexOf(" "c)
                    If space < 0 Then program = line Else program = line.Substring(0, space)
                End If
            End If

            ' A bare file name is looked up in the PATH folders.
            If program <> "" AndAlso Path.GetFileName(program) = program Then
                For Each folder As String In Environment.GetEnvironmentVariable("PATH").Split(Path.PathSeparator)
                    If folder <> "" AndAlso File.Exists(Path.Combine(folder, program)) Then
                        Return Path.Combine(folder, program)
                    End If
                Next
            End If
            Return program
        End Function

    End Class
End Namespace
