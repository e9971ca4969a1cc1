Imports System.Reflection

''' <summary>
''' Answers the modal boxes a form shows while a test drives it: records each box's message and
''' presses the button named by Answer (or OK); a form of another kind is handed to OnForm.
''' </summary>
Public Class DialogAnswerer
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public Answer As String = "Yes"
    Public OnForm As Action(Of Form)
    Private ReadOnly _timer As New Timer With {.Interval = 50}

    Public Sub New()
        AddHandler _timer.Tick, AddressOf Tick
        _timer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(form) form.Modal AndAlso form.Visible).ToList()
            Dim textField As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If textField Is Nothing Then
                If OnForm IsNot Nothing Then OnForm(box) Else box.Close()
                Continue For
            End If
            Messages.Add(CStr(textField.GetValue(box)))
            Dim buttons = box.Controls.OfType(Of Button)().ToList()
            Dim chosen As Button = If(buttons.FirstOrDefault(Function(button) button.Text.Replace("&", "") = Answer), buttons.First())
            chosen.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class
