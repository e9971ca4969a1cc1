' Stand-in for the engine's hidden string table, whose data is not here: a text reads as a
' placeholder that only names its entry. No text is decoded or guessed.
Namespace ResourceHost
Public Class ColumnNameTable

    Public Shared Function GetString(ByVal id As Integer) As String
        Return "[" & id & "]"
    End Function

End Class
End Namespace
