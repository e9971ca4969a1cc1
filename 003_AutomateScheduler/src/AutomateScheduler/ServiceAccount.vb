Imports Microsoft.Win32.TaskScheduler

Namespace AutomateScheduler
''' <summary>
''' The run-as dialog: on OK the task TaskName is registered again under the account given, with its
''' password.
''' </summary>
Public Class ServiceAccount

    Public TaskName As String
    Public ProposeUsingThisAccount As String
    ''' <summary>
    ''' Set when the task runs as an account whose password has to be given again.
    ''' </summary>
    Public AccountPwUpdate As Boolean

    Private Sub ServiceAccountLoad(sender As Object, e As EventArgs) Handles Me.Load
        lblTaskName.Text = TaskName
        TxbAccount.Text = If(ProposeUsingThisAccount, Environment.UserDomainName & "\" & Environment.UserName)
        TxbPassword.Text = ""
    End Sub

    Private Sub BtnOKClick(sender As Object, e As EventArgs) Handles BtnOK.Click
        Try
            Using service As New TaskService()
                Dim folder As TaskFolder = service.GetFolder("Elneren")
                folder.RegisterTaskDefinition(TaskName, folder.Tasks(TaskName).Definition, TaskCreation.CreateOrUpdate, TxbAccount.Text, TxbPassword.Text, TaskLogonType.Password)
            End Using
            AccountPwUpdate = False
            DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            FlowLogger.FlowThis("Run as account: " & ex.Message)
        End Try
    End Sub

End Class
End Namespace
