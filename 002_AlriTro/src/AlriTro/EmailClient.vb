Imports System.IO
Imports System.Net
Imports System.Net.Mail

Namespace AlriTro
''' <summary>
''' The report's mail: the SMTP client of EmailSetting.xml and the message the run's flags call for.
''' </summary>
Public Class EmailClient

    ''' <summary>
    ''' insertCredential sends as the account the process runs under; otherwise user and pass log on.
    ''' A port of 0 is the standard SMTP port, 25.
    ''' </summary>
    Public Function createSMTP(ByVal host As String, ByVal port As Integer, ByVal ssl As Boolean, ByVal insertCredential As Boolean, ByVal user As String, ByVal pass As String) As SmtpClient
        If port = 0 Then port = 25
        Dim client As New SmtpClient(host, port)
        client.EnableSsl = ssl
        If insertCredential Then
            client.Credentials = CredentialCache.DefaultNetworkCredentials
        Else
            client.Credentials = New NetworkCredential(user, pass)
        End If
        Return client
    End Function

    ''' <summary>
    ''' With embedded, the body file is the message's body; the export is attached when the run
    ''' attaches it, and the saved locations follow the body when the run notifies links.
    ''' </summary>
    Public Function generateMailMessage(ByVal from As String, ByVal recipients As String, ByVal subject As String, ByVal body As String, ByVal attachment As String, ByVal embedded As Boolean, ByVal bodyFile As String, ByVal isHtml As Boolean) As MailMessage
        Dim message As New MailMessage(from, recipients)
        message.Subject = subject
        message.IsBodyHtml = isHtml
        If embedded AndAlso bodyFile <> "" Then
            message.Body = File.ReadAllText(bodyFile)
        Else
            message.Body = body
        End If
        If ScheduleAutomation.WeNotifyLink Then
            Dim lineBreak As String = If(isHtml, "<br/>", Environment.NewLine)
            For Each link As String In ScheduleAutomation.Addlinks
                message.Body &= lineBreak & link
            Next
        End If
        If ScheduleAutomation.WeAttach AndAlso File.Exists(attachment) Then
            message.Attachments.Add(New Attachment(attachment))
        End If
        Return message
    End Function

End Class
End Namespace
