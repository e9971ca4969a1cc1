' Stand-in for the report builder's hidden string table, whose data is not here: a text reads as a
' placeholder that only names its entry, and a switch reads as off. No text is decoded or guessed.
Namespace Resources2
Public Class StringTable

    Public Shared Function GetString(ByVal id As Integer) As String
        Return "[" & id & "]"
    End Function

    Public Shared Function GetFlag(ByVal id As Integer) As Boolean
        Return False
    End Function

End Class
End Namespace
