' Stands in for W7MPCL.MyClsIcon, the icon helpers of W7MPCL, the maker's shared class library.
Namespace W7MPCL
    Public Class MyClsIcon

        ' "path,index" gives {path, index}; a text without a comma gives index "0".
        ' Quotes are removed and environment variables expanded.
        Public Shared Function SplitPathIndex(ByVal text As String) As String()
            text = Environment.ExpandEnvironmentVariables(text).Replace("""", "").Trim()
            Dim comma As Integer = text.LastIndexOf(","c)
            If comma < 0 Then Return New String() {text, "0"}
            Return New String() {text.Substring(0, comma).Trim(), text.Substring(comma + 1).Trim()}
        End Function

        ' The icon of an .ico file, or the associated icon of any other file, at 16 pixels
        ' times the DPI scale. The index is not used: this stand-in reads one icon per file.
        ' A missing file throws FileNotFoundException.
        Public Shared Function ExtractIconsByDPI(ByVal path As String, ByVal index As Integer) As Icon
            If Not File.Exists(path) Then Throw New FileNotFoundException("File not found.", path)
            Dim size As Integer = 16 * DPI.GetDPIScale()
            Dim source As Icon
            If System.IO.Path.GetExtension(path).ToLower() = ".ico" Then
                source = New Icon(path, size, size)
            Else
                source = Icon.ExtractAssociatedIcon(path)
            End If
            ' The nearest image the file holds is drawn at the wanted size.
            Using source
                Using picture As New Bitmap(size, size)
                    Using g As Graphics = Graphics.FromImage(picture)
                        g.DrawIcon(source, New Rectangle(0, 0, size, size))
                    End Using
                    Return Icon.FromHandle(picture.GetHicon())
                End Using
            End Using
        End Function

        ' The file's associated icon. The text is not used by this stand-in.
        Public Shared Function GetDefaultIconByDPI(ByVal path As String, ByVal text As String) As Icon
            Return Icon.ExtractAssociatedIcon(path)
        End Function

        ' Stands in for Windows' icon picker with an open-file dialog for icon files.
        ' OK writes the chosen file into path, sets index to 0 and returns 1; Cancel returns 0.
        Public Shared Function PickIconDlg(ByVal ownerHandle As IntPtr, ByVal path As StringBuilder, ByVal capacity As Integer, ByRef index As Integer) As Integer
            Using dialog As New OpenFileDialog()
                dialog.Filter = "Icon files (*.ico;*.exe;*.dll)|*.ico;*.exe;*.dll"
                Dim current As String = path.ToString()
                If current <> "" Then
                    dialog.InitialDirectory = System.IO.Path.GetDirectoryName(current)
                    dialog.FileName = System.IO.Path.GetFileName(current)
                End If
                If dialog.ShowDialog(Control.FromHandle(ownerHandle)) <> DialogResult.OK Then Return 0
                path.Length = 0
                path.Append(dialog.FileName)
                index = 0
                Return 1
            End Using
        End Function

    End Class
End Namespace
