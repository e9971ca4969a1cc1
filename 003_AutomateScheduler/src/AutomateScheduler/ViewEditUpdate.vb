' Defines ViewEditUpdate, which attaches a handler to Button3's Click event through a Handles
' clause.
Namespace AutomateScheduler
Public Class ViewEditUpdate

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

    End Sub
End Class
End Namespace
