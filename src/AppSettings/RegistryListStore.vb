' Stores a string list as one multi-string value in a current-user registry key whose path is
' built once from table strings, the company name and the title; both accessors swallow every
' error.
Imports Microsoft.Win32
Namespace AppSettings
Module RegistryListStore
    ''' <summary>
    ''' The title needs a hyphen, since its first two hyphen-separated parts are both used.
    ''' </summary>
    Dim savedKeyPath As String = EmbeddedStringTable.ReadString(5551) & Trim(My.Application.Info.CompanyName) & EmbeddedStringTable.ReadString(5570) & Trim(My.Application.Info.Title.Split("-"c)(0)) & EmbeddedStringTable.ReadString(5570) & Trim(My.Application.Info.Title.Split("-"c)(1))
    Public Property SavedItems() As ArrayList
        Get
            Try
                Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(savedKeyPath)
                    ' A missing key leaves key as Nothing, so the exception is caught and Nothing
                    ' is returned.
                    Return ArrayList.Adapter(CType(key.GetValue(EmbeddedStringTable.ReadString(5524)), String()))
                End Using
            Catch ex As Exception
            End Try
            Return Nothing
        End Get

        Set(value As ArrayList)
            Try
                ' Every element must be a String, otherwise ToArray throws and nothing is written.
                Dim items As String() = CType(value.ToArray(GetType(String)), String())
                Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(savedKeyPath)
                    key.SetValue(EmbeddedStringTable.ReadString(5524), items, RegistryValueKind.MultiString)
                End Using
            Catch ex As Exception
            End Try
        End Set
    End Property
End Module
End Namespace
