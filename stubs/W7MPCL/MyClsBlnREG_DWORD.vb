' Stands in for W7MPCL.MyClsBlnREG_DWORD, the on/off registry DWORD helper of W7MPCL, the maker's shared class library.
Namespace W7MPCL
    Public Class MyClsBlnREG_DWORD

        ' True where the DWORD value is not 0; a missing key or value gives False.
        Public Shared Function RegIsSeted(ByVal root As RegistryKey, ByVal keyPath As String, ByVal valueName As String) As Boolean
            Using key As RegistryKey = root.OpenSubKey(keyPath)
                If key Is Nothing Then Return False
                Dim value As Object = key.GetValue(valueName)
                Return TypeOf value Is Integer AndAlso CInt(value) <> 0
            End Using
        End Function

        ' Creates the key and writes the value as DWORD 1 or 0.
        Public Shared Sub SetRegValue(ByVal root As RegistryKey, ByVal keyPath As String, ByVal valueName As String, ByVal value As Boolean)
            Using key As RegistryKey = root.CreateSubKey(keyPath)
                key.SetValue(valueName, If(value, 1, 0), RegistryValueKind.DWord)
            End Using
        End Sub

    End Class
End Namespace
