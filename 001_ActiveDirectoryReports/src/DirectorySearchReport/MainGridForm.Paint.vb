' Paints the form's background on each Paint event, handing a shared renderer two resource-table
' strings and the main grid's background color, drawn in text mode.
Namespace DirectorySearchReport
Partial Public Class MainGridForm
    Inherits Form

    Delegate Sub TextCallback(text As String)

    Private Sub PaintGridBackground(sender As Object, e As PaintEventArgs) Handles Me.Paint

        ' Me and e are passed so the renderer draws with this form's paint arguments.
        GridRendering.DataGridRenderer.PaintBackground({Resources2.StringTable.GetString(16296), Resources2.StringTable.GetString(828)},
                      MyServices.MyServicesHost.Forms.MainUI.DataGridView1.BackgroundColor,
                      GridRendering.DataGridRenderer.PaintMode.Text, True, Me, e)

    End Sub

    Private Shared Function ReturnText(text As String) As String
        Return text
    End Function

    Public Delegate Sub TextHandler(text As String)

End Class

End Namespace
