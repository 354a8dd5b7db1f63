' Stand-in for the program's hidden string table: it gives each id back as an opaque token.
Namespace StringTable
    Public Class StringLookup
        Public Shared Function GetString(ByVal id As Integer) As String
            Return "#" & id
        End Function
    End Class
End Namespace
