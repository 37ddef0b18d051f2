' Stand-in for the program's pool of hidden strings (the ids agree across files). Its strings are
' hidden and stay hidden: it decodes nothing, holds no text, and gives the id itself back as text.
Namespace Global.A
Public NotInheritable Class StringPool
    Public Shared Function GetString(ByVal id As Integer) As String
        Return id.ToString
    End Function
End Class
End Namespace
