' Keeps the list of added file types as a multi-string value under the current user's config
' registry key, reading and writing the registry on every property access.
Namespace Context_Menu_Manager
Module Module_FileTypeConfig
    Private configKeyName As String = W10MPCL.SoftwareInfo.SubProgramRegistryConfigKey
    Public Property RegAddedFileTypes As List(Of String)
        Get
            Return W10MPCL.OperateRegistry.REG_Multi_SZ_GetValue(Microsoft.Win32.Registry.CurrentUser, configKeyName, NameOf(RegAddedFileTypes), Nothing)
        End Get
        Set(value As List(Of String))
            ' Changing the returned list in place saves nothing; the whole list must be assigned
            ' back to persist it.
            W10MPCL.OperateRegistry.REG_Multi_SZ_SetValue(Microsoft.Win32.Registry.CurrentUser, configKeyName, NameOf(RegAddedFileTypes), value)
        End Set
    End Property
End Module
End Namespace
