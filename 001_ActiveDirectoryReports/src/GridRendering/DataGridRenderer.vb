Namespace GridRendering
''' <summary>
''' Paints a control's background in a grid's colour, with hint lines centred on it.
''' </summary>
Public Class DataGridRenderer

    Public Enum PaintMode
        Text
    End Enum

    ''' <summary>
    ''' With fill True the client area is painted in backColor first and the lines are drawn over
    ''' it; any mode but Text stops after the fill.
    ''' </summary>
    Public Shared Sub PaintBackground(ByVal lines As String(), ByVal backColor As Color, ByVal mode As PaintMode, ByVal fill As Boolean, ByVal target As Control, ByVal e As PaintEventArgs)
        If fill Then
            Using brush As New SolidBrush(backColor)
                e.Graphics.FillRectangle(brush, target.ClientRectangle)
            End Using
        End If
        If mode <> PaintMode.Text Then Return
        Dim lineHeight As Single = target.Font.GetHeight(e.Graphics)
        Dim top As Single = (target.ClientSize.Height - lineHeight * lines.Length) / 2
        Using format As New StringFormat With {.Alignment = StringAlignment.Center}
            For index As Integer = 0 To lines.Length - 1
                Dim area As New RectangleF(0, top + index * lineHeight, target.ClientSize.Width, lineHeight)
                e.Graphics.DrawString(lines(index), target.Font, SystemBrushes.GrayText, area, format)
            Next
        End Using
    End Sub

End Class
End Namespace
