' Turns the combo box choice into an LDAP filter, stores it under the "ldap_filter" key of the
' shared attribute manager's parameters, then closes the form.
Namespace ItemPicker
Public Class ItemPickerForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With nothing selected this yields an empty string rather than throwing, so neither
        ' branch matches and no filter is added.
        Dim chosenResult As String = If(ComboBox1.SelectedItem, String.Empty).ToString().Trim()

        If chosenResult = My.Resources.Strings.Failure Then
            ' The two filters differ only in the bad_attempts test: nonzero for failures, zero for
            ' successes.
            MyServices.MyServicesHost.Forms.AttributeManager.Parameters.Add("ldap_filter", "(&(action<>0)(type<>1)(type<>2)(bad_attempts<>0))")
        ElseIf chosenResult = My.Resources.Strings.Successful Then
            MyServices.MyServicesHost.Forms.AttributeManager.Parameters.Add("ldap_filter", "(&(action<>0)(type<>1)(type<>2)(bad_attempts=0))")
        End If

        Me.Close()
    End Sub
End Class
End Namespace
