' Windows Forms dialog that edits the SMTP settings kept in SMTP.config beside the executable and
' sends a test message with them. Loading the form fills the fields from that file, showing a
' fixed dash placeholder instead of any saved password. Saving rebuilds the file from the fields
' and keeps the stored protected password when the placeholder is left in place. The test button
' pings the host, then sendMail checks the port and credential fields, configures an SmtpClient
' and sends a message built by CreateMessageWithAttachment. Load, save and send all treat the
' placeholder as the sign that the real password exists only in the file.
Imports System
Imports System.Diagnostics.Process
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports System.Net
Imports DataProtection

Namespace AutomateScheduler
Public Class SMTP
    ''' <summary>
    ''' Reads and writes the keys SMTPhost, SMTPssl, SMTPport, SMTPun and SMTPpw, always passing the
    ''' config file path explicitly.
    ''' </summary>
    Dim Config As ConfigReader = New ConfigReader
    Dim cEmail As EmailClient = New EmailClient
    Dim fileList As ArrayList = New ArrayList

    Private Sub BtnSaveSMTPConfig_Click(sender As Object, e As EventArgs) Handles BtnSaveSMTPConfig.Click
        ' An empty host stops the save. The next two checks require the username and password to
        ' be given together or both left empty.
        If txtHost.Text = "" Then
            MsgBox("Enter a SMTP server host name or IP", vbInformation)
            Exit Sub
        End If

        If txtpw.Text <> "" And txtusername.TextLength = 0 Then
            MsgBox("Provide a username for the given password")
            Exit Sub
        End If

        If txtusername.Text <> "" And txtpw.TextLength = 0 Then
            MsgBox("Provide a password for the given username")
            Exit Sub
        End If

        'check if the SMTP server host can be pinged before saving the configuration.
        'This helps avoid mistakes that can be made due to human error.
        If Me.pingHost(txtHost.Text) = False Then
            ' A failed ping only warns, so a host that blocks ICMP can still be saved if the user
            ' answers Yes.
            Dim dg As DialogResult = MessageBox.Show(txtHost.Text & " did not respond on the network, continue anyway?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If dg = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Try
            Dim strConfigFileLoc As String = Application.StartupPath & "\" & "SMTP.config"
            Me.EditConfigFile(strConfigFileLoc)
            MsgBox("SMTP settings saved", vbInformation)
            ' Marks SMTP as configured on the main scheduler form before this dialog closes.
            My.Forms.AutoScheduler.lblSMTPconfigured.Text = "Yes"
            Me.Close()
        Catch ex As Exception
            ' Matches the exact text thrown by EditConfigFile when the user declines to overwrite,
            ' so that choice shows as information rather than as an error.
            If ex.Message = "Settings not saved." Then
                MsgBox("Settings not saved.", vbInformation)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows a wait cursor during the ping and restores the arrow on every path, including the
    ''' exception path.
    ''' </summary>
    Private Function pingHost(ByVal hostName As String) As Boolean
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Any exception from Ping, for example for a name that cannot be resolved, lands in
            ' the Catch and counts as no response.
            If My.Computer.Network.Ping(hostName) = True Then
                Me.Cursor = Cursors.Arrow
                Return True
            Else
                Me.Cursor = Cursors.Arrow
                Return False
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Recreates the file as an empty appSettings skeleton, then adds one key per field. Keys whose
    ''' fields are empty are therefore absent afterwards rather than left with old values.
    ''' </summary>
    Private Sub EditConfigFile(ByVal loc As String)
        Dim storedPassword = ""
        If File.Exists(loc) = False Then
            Dim objWriter As New System.IO.StreamWriter(File.Open(loc, FileMode.Create))
            objWriter.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
            objWriter.WriteLine("<configuration>")
            objWriter.WriteLine("  <appSettings>")
            objWriter.WriteLine("  </appSettings>")
            objWriter.WriteLine("</configuration>")
            objWriter.Close()
        Else
            ' Declining throws the "Settings not saved." exception that the save button's handler
            ' checks for.
            Dim dg As DialogResult = MessageBox.Show("Overwrite current SMTP settings?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If dg = Windows.Forms.DialogResult.Yes Then

                ' The stored protected password must be read before FileMode.Create truncates the
                ' file below; otherwise the placeholder would have nothing to restore.
                If txtpw.Text = "-------------------------------------------" Then
                    storedPassword = Config.GetSetting("SMTPpw", loc)
                End If

                Dim objWriter As New System.IO.StreamWriter(File.Open(loc, FileMode.Create))
                objWriter.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
                objWriter.WriteLine("<configuration>")
                objWriter.WriteLine("  <appSettings>")
                objWriter.WriteLine("  </appSettings>")
                objWriter.WriteLine("</configuration>")
                objWriter.Close()
            Else
                Throw New ApplicationException("Settings not saved.")
            End If
        End If
        Try
            Config.SaveSetting(loc, "SMTPhost", txtHost.Text)
            ' Boolean.ToString writes "True" or "False", which SMTP_Load turns back into a Boolean
            ' with CBool.
            Config.SaveSetting(loc, "SMTPssl", ChkSSL.Checked.ToString)
            Config.SaveSetting(loc, "SMTPport", txtport.Text)
            ' An empty username writes no SMTPun key, so the next load leaves the username box
            ' empty.
            If txtusername.Text <> "" Then
                Config.SaveSetting(loc, "SMTPun", txtusername.Text)
            End If
            ' A newly typed password is stored only in the form returned by
            ' ProtectionHelper.ProtectText.
            If txtpw.Text.Length > 0 And txtpw.Text <> "-------------------------------------------" Then
                Config.SaveSetting(loc, "SMTPpw", ProtectionHelper.ProtectText(txtpw.Text))
            End If
            ' The placeholder writes back the protected value read earlier, so the password
            ' survives a save without being retyped.
            If txtpw.Text = "-------------------------------------------" Then
                Config.SaveSetting(loc, "SMTPpw", storedPassword)
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnTestEmail_Click(sender As Object, e As EventArgs) Handles btnTestEmail.Click
        If Me.pingHost(txtHost.Text) = False Then
            MessageBox.Show(txtHost.Text & " did not respond on the network, verify that the host name or IP is correct.", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            Exit Sub
        Else
            Me.sendMail()
        End If
    End Sub

    ''' <summary>
    ''' The port text is checked twice. For example, "25" becomes 25 and passes, "abc" fails in
    ''' CInt, "0" is rejected explicitly, and an empty box leaves port at 0.
    ''' </summary>
    Public Sub sendMail()
        Dim port As Integer
        Try
            Dim portText As String = txtport.Text
            If portText.Length > 0 Then
                ' Non-numeric text makes CInt throw, which is reported before any client is built.
                ' An empty port leaves port at 0.
                port = CInt(portText)
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Try

            If txtport.Text = "0" Then
                MsgBox("port cannot be zero")
                Exit Sub
            End If
            ' The pattern accepts digits and spaces only. Empty text fails the pattern but is let
            ' through by the inner check.
            If Not Regex.IsMatch(txtport.Text, "^[0-9 ]+$") Then
                If txtport.Text <> "" Then
                    MsgBox("Cannot determine the port as a number", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
            Exit Sub
        End Try

        'Create a new SMTP client object and configure it.
        Dim smtpClient As SmtpClient = New SmtpClient(txtHost.Text, port)
        smtpClient.EnableSsl = ChkSSL.Checked
        ' With a username given, the client stops using the Windows account. The branches below
        ' then supply either the stored password or the typed one.
        If txtusername.Text <> "" Then
            smtpClient.UseDefaultCredentials = False
        End If
        If txtpw.Text <> "" And txtusername.TextLength = 0 Then
            MsgBox("Provide a username for the given password")
            Exit Sub
        End If
        If txtusername.Text <> "" And txtpw.TextLength = 0 Then
            MsgBox("Provide a password for the given username")
            Exit Sub
        End If
        'read decrypted password from local config file
        If txtpw.Text = "-------------------------------------------" Then
            Try
                Dim path = Application.StartupPath
                Dim uri As New Uri(path)
                Dim configFileLoc1 As String = uri.LocalPath & "\" & "SMTP.config"
                If File.Exists(configFileLoc1) = True Then
                    If Config.GetSetting("SMTPpw", configFileLoc1) IsNot Nothing Then
                        Dim spw = Config.GetSetting("SMTPpw", configFileLoc1)
                        Dim cr As NetworkCredential = New NetworkCredential(txtusername.Text, ProtectionHelper.UnprotectText(spw))
                        smtpClient.Credentials = cr
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
        ElseIf txtpw.Text <> "" Then
            'Supply a password ,either workstation and domain account or just a workstation account
            Dim Credentials As NetworkCredential = New NetworkCredential(txtusername.Text, txtpw.Text)
            smtpClient.Credentials = Credentials
        Else
            ' With no password at all, the client authenticates as the current Windows user.
            smtpClient.UseDefaultCredentials = True
        End If

        Dim message As MailMessage = New MailMessage
        Dim includeAttach As Boolean = False
        If ChkAttach.Checked = True Then
            includeAttach = True
        End If

        ' Sends to the To and From fields with subject "SMTP test", body "/Test" and no CC.
        Dim result As MailMessage = CreateMessageWithAttachment("SMTP test", txtto.Text, "", "/Test", includeAttach, txtfrom.Text)
        If result Is Nothing Then
            Exit Sub
        Else
            Try
                'Test an email
                smtpClient.Send(result)
                ' Disposing the message also releases the attachment it holds on the temp file.
                result.Dispose()
                If ChkAttach.Checked = True Then
                    MsgBox("Test message sent successfully. Check if the message inculding a test.txt attachment was received.", MsgBoxStyle.Information, Nothing)
                Else
                    MsgBox("Test message sent successfully. Check if the message was received.", MsgBoxStyle.Information, Nothing)
                End If
            Catch ex As SmtpException
                Dim innerText As String = ""
                If ex.InnerException IsNot Nothing Then
                    innerText = ex.InnerException.Message
                End If
                MsgBox(ex.Message & vbNewLine & vbNewLine & innerText, MsgBoxStyle.Exclamation)
                result.Dispose()
            Finally
                ' The client is disposed whether the send succeeded or failed.
                smtpClient.Dispose()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing after showing the error whenever an address is malformed or the attachment
    ''' cannot be prepared. Callers must check for Nothing.
    ''' </summary>
    Private Function CreateMessageWithAttachment(ByVal subject As String, ByVal toAdd As String, ByVal ccAdd As String, ByVal body As String, ByVal includeAttachment As Boolean, ByVal fromAdd As String) As MailMessage
        Dim message As MailMessage = New MailMessage
        Dim cc() As String
        Try
            With message
                .Subject = subject
                .To.Add(toAdd)
                If ccAdd <> "" Then
                    If ccAdd.Contains(",") Then
                        cc = ccAdd.Split(","c)
                        For Each ccNameSingle In cc
                            .CC.Add(ccNameSingle)
                        Next
                    Else
                        .CC.Add(ccAdd)
                    End If
                End If
                .From = New MailAddress(fromAdd)
                If body <> "" Then
                    .Body = body
                Else
                    .Body = ""
                End If

                If includeAttachment = True Then
                    ' GetTempPath ends with a separator, so appending the file name directly gives
                    ' a valid path.
                    Dim sTempFileName As String = System.IO.Path.GetTempPath()
                    Dim sTempFileName2 As String = sTempFileName & "testattach.txt"

                    ' The file is created only once with the text "test", then reused on later
                    ' runs.
                    If Not File.Exists(sTempFileName2) Then
                        Dim ObjWriter As New System.IO.StreamWriter(File.Open(sTempFileName2, FileMode.Create))
                        ObjWriter.WriteLine("test")
                        ObjWriter.Close()
                    End If

                    .Attachments.Add(New Attachment(sTempFileName2))
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
        Return message
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Paths are built from Uri.LocalPath of the startup folder, as sendMail does, and nothing is
    ''' filled unless SMTPhost is present.
    ''' </summary>
    Private Sub SMTP_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim path = Application.StartupPath
            Dim uri As New Uri(path)
            Dim configFileLoc1 As String = uri.LocalPath & "\" & "SMTP.config"
            If File.Exists(configFileLoc1) = True Then
                Try
                    If Config.GetSetting("SMTPhost", configFileLoc1) IsNot Nothing Then
                        txtHost.Text = Config.GetSetting("SMTPhost", configFileLoc1)
                        ChkSSL.Checked = CBool(Config.GetSetting("SMTPssl", configFileLoc1))
                        txtport.Text = Config.GetSetting("SMTPport", configFileLoc1)
                        If Config.GetSetting("SMTPun", configFileLoc1) IsNot Nothing Then
                            txtusername.Text = Config.GetSetting("SMTPun", configFileLoc1)
                        End If
                        ' Only the placeholder is shown, never the stored value. Save and send
                        ' recognise it and fall back to the protected password in the file.
                        If Config.GetSetting("SMTPpw", configFileLoc1) IsNot Nothing Then
                            txtpw.Text = "-------------------------------------------"
                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
End Namespace
