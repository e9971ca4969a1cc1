' Stand-in for the scheduler's hidden switches, whose data is not here: every gate reads as open.
Namespace FeatureFlags
Public Class FeatureGate

    Public Shared Function IsEnabled(ByVal id As Integer) As Boolean
        Return True
    End Function

End Class
End Namespace
