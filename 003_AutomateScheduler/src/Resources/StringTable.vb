' Stand-in for the scheduler's hidden string table, whose data is not here: a text reads as a
' placeholder that only names its entry. No text is decoded or guessed.
Public Class StringTable

    Public Shared Function LangProperty(ByVal id As Integer) As String
        Return "[" & id & "]"
    End Function

End Class
