Namespace Context_Menu_Manager
''' <summary>
''' The program's messages by number, kept in My Project\Resources.resx as String3, String102 and
''' so on.
''' </summary>
Module Language
    Public Function [String](ByVal id As Integer) As String
        Return My.Resources.ResourceManager.GetString("String" & id, My.Resources.Culture)
    End Function
End Module
End Namespace
