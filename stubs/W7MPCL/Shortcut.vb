' Stands in for W7MPCL.Shortcut, the shortcut writer of W7MPCL, the maker's shared class library,
' which uses the Windows shell's link object. This one writes the .lnk file itself in the
' Shell Link binary format ([MS-SHLLINK]).
Namespace W7MPCL
    Public Class Shortcut

        Public Shared Function CreateShortcut(ByVal shortcutFile As String, ByVal target As String, ByVal arguments As String, ByVal workingDirectory As String, ByVal iconIndex As Integer, ByVal iconFile As String, ByVal description As String, ByVal hotkey As Keys, ByVal windowStyle As ProcessWindowStyle, ByVal runAsAdministrator As Boolean) As Boolean
            ' LinkFlags: HasName 0x4, HasRelativePath 0x8, HasWorkingDir 0x10, HasArguments 0x20,
            ' HasIconLocation 0x40, IsUnicode 0x80, RunAsUser 0x2000.
            Dim flags As Integer = &H80
            If description <> "" Then flags = flags Or &H4
            If target <> "" Then flags = flags Or &H8
            If workingDirectory <> "" Then flags = flags Or &H10
            If arguments <> "" Then flags = flags Or &H20
            If iconFile <> "" Then flags = flags Or &H40
            If runAsAdministrator Then flags = flags Or &H2000

            ' Attributes, times and size of the target, or zeros when it does not exist.
            Dim attributes As Integer = 0
            Dim created, accessed, written As Long
            Dim size As UInteger = 0
            If File.Exists(target) OrElse Directory.Exists(target) Then
                attributes = File.GetAttributes(target)
                created = File.GetCreationTimeUtc(target).ToFileTimeUtc()
                accessed = File.GetLastAccessTimeUtc(target).ToFileTimeUtc()
                written = File.GetLastWriteTimeUtc(target).ToFileTimeUtc()
                If File.Exists(target) Then size = CUInt(New FileInfo(target).Length And &HFFFFFFFFL)
            End If

            ' ShowCommand: SW_SHOWNORMAL 1, SW_SHOWMAXIMIZED 3, SW_SHOWMINNOACTIVE 7.
            Dim showCommand As Integer = 1
            If windowStyle = ProcessWindowStyle.Maximized Then showCommand = 3
            If windowStyle = ProcessWindowStyle.Minimized Then showCommand = 7

            ' HotKey: low byte the virtual key code, high byte Shift 0x1, Control 0x2, Alt 0x4.
            Dim modifiers As Integer = 0
            If (hotkey And Keys.Shift) = Keys.Shift Then modifiers = modifiers Or 1
            If (hotkey And Keys.Control) = Keys.Control Then modifiers = modifiers Or 2
            If (hotkey And Keys.Alt) = Keys.Alt Then modifiers = modifiers Or 4
            Dim hotkeyValue As Short = ((hotkey And Keys.KeyCode) And &HFF) Or (modifiers << 8)

            Using writer As New BinaryWriter(File.Create(shortcutFile))
                ' ShellLinkHeader, 76 bytes.
                writer.Write(&H4C)
                writer.Write(New Guid("00021401-0000-0000-C000-000000000046").ToByteArray())
                writer.Write(flags)
                writer.Write(attributes)
                writer.Write(created)
                writer.Write(accessed)
                writer.Write(written)
                writer.Write(size)
                writer.Write(iconIndex)
                writer.Write(showCommand)
                writer.Write(hotkeyValue)
                writer.Write(CShort(0))
                writer.Write(0)
                writer.Write(0)

                ' StringData, in the spec's order.
                WriteString(writer, description)
                WriteString(writer, target)
                WriteString(writer, workingDirectory)
                WriteString(writer, arguments)
                WriteString(writer, iconFile)

                ' TerminalBlock.
                writer.Write(0)
            End Using
            Return True
        End Function

        ' A character count then the UTF-16 characters; nothing for an empty string.
        Private Shared Sub WriteString(ByVal writer As BinaryWriter, ByVal text As String)
            If text = "" Then Return
            writer.Write(CShort(text.Length))
            writer.Write(Encoding.Unicode.GetBytes(text))
        End Sub

    End Class
End Namespace
