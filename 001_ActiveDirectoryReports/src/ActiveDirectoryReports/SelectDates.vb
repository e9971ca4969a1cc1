Namespace ActiveDirectoryReports
''' <summary>
''' The dates a user picks for a picked-date comparison.
''' </summary>
Public Class SelectDates
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker1 As New System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As New System.Windows.Forms.DateTimePicker

    Public Sub New()
        DateTimePicker2.Top = DateTimePicker1.Bottom + 8
        Controls.Add(DateTimePicker1)
        Controls.Add(DateTimePicker2)
    End Sub

End Class
End Namespace
