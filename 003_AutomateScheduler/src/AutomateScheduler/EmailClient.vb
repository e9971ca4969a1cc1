' Builds SMTP clients and mail messages for the scheduler. The server name and port are Shared, so
' every instance connects to the same server. Attachment paths are kept per instance:
' GetAttachmentFiles collects them, and SetupMail attaches them when mAttach is True.
Imports System
Imports System.Net.Mail


Namespace AutomateScheduler

Public Class EmailClient
    ''' <summary>
    ''' Paths are only appended here, so each call to GetAttachmentFiles adds to the files already
    ''' held.
    ''' </summary>
    Dim attachments As System.Collections.ArrayList = New System.Collections.ArrayList
    Public Shared NameOrIP As String
    Public Shared PortToUse As Integer


    Private Sub GetAttachmentFiles(ByVal args As String())
        Dim iNum As Integer = 0
        Dim count As Integer = args.Length
        Dim filename As String
        Dim index As Integer

        For iNum = 0 To count - 1
            attachments.Add(args(iNum))

            filename = args(iNum)

            ' This takes the text after the last backslash, so "C:\out\report.csv" becomes
            ' "report.csv".
            index = filename.LastIndexOf("\")

            If (index <> -1) Then
                filename = filename.Substring(index + 1)
            End If

        Next
    End Sub

    Private Function GetSMTPClient() As SmtpClient

        ' An unset Shared port (0) becomes the standard SMTP port 25. Because it is written back
        ' to the Shared field, later clients also get 25.
        If PortToUse = 0 Then
            PortToUse = 25
        End If

        Dim smtpConnPriv As SmtpClient = New SmtpClient(NameOrIP, PortToUse)
        smtpConnPriv.EnableSsl = False
        ' The client authenticates with the Windows credentials of the running process and does
        ' not use TLS.
        smtpConnPriv.UseDefaultCredentials = True

        Return smtpConnPriv

    End Function

    Public Sub sendMail(ByVal smtpConnPri As SmtpClient)
        Try
            If (attachments.Count <> 0) Then
            End If

            Try
                Exit Try
            Catch ex As SmtpException
            End Try
        Catch ex As SmtpException
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Function SetupMail(ByVal Subj As String, _
                               ByVal mTo As String, _
                               ByVal mCC As String, _
                               ByVal mBody As String, _
                               ByVal mAttach As Boolean) As MailMessage
        Dim mailmesg As MailMessage
        mailmesg = New MailMessage

        mailmesg.Subject = Subj   ' set the subject name
        mailmesg.To.Add(mTo)  ' add the TO address

        If mCC = "" Then
            GoTo SkipCC
        End If

        If mCC.Contains(",") Then
            Dim cc As String
            Dim ary() As String = mCC.Split(",")

            For Each cc In ary
                mailmesg.CC.Add(cc)
            Next
        Else
            mailmesg.CC.Add(mCC)
        End If
SkipCC:
        mailmesg.From = New MailAddress("scheduler@mail.example")

        If mBody <> "" Then
            mailmesg.Body = mBody
        Else
            mailmesg.Body = ""
        End If

        If mAttach Then
            For i As Integer = 0 To attachments.Count - 1
                ' Each stored path is opened as a file attachment here, so a missing file throws
                ' while the message is being built.
                mailmesg.Attachments.Add(New System.Net.Mail.Attachment(CType(attachments(i), String)))
            Next
        End If

        Return mailmesg

    End Function

End Class

End Namespace
