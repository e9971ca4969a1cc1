' Edits and tests the SMTP settings kept in the [Email] section of AutomateScheduler.ini in the
' program's folder. On load, saved values fill the fields, and a stored password shows only as a
' fixed mask string. Saving validates the fields, pings the host, rewrites the file from a
' template, then writes each field through the shared IniFile. Sending a test email builds an
' SmtpClient from the current fields. The mask string is the link between these paths: wherever it
' appears, the already-stored Password value is used instead of typed text.
Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports System.Security.Permissions
Imports System.IO
Imports System.Management
Imports System.Web

Namespace SmtpConfig
Public Class SmtpConfigForm

    ''' <summary>
    ''' Shared by load, save and test; every call passes the ini path explicitly, reading with (key,
    ''' file) and writing with (file, key, value).
    ''' </summary>
    Dim objini As IniFile = New IniFile()
    Dim objMailOptions As New MailOptions()
    Dim arrList As New ArrayList()

    ''' <summary>
    ''' Enforces a host and a username/password pair where either both or neither are given. An
    ''' unreachable host only warns, and the user may still save. Success marks the main form's SMTP
    ''' label "true" and closes this form.
    ''' </summary>
    Private Sub BtnSaveSMTPConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveSMTPConfig.Click

        Dim strfilename As String

        If txtHost.Text = "" Then
            MsgBox("Enter Server", MsgBoxStyle.Information)
            Exit Sub
        ElseIf PasswordTextBox.Text <> "" And txtusername.TextLength = 0 Then
            MsgBox("Enter Email usernam", MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf txtusername.Text <> "" And PasswordTextBox.TextLength = 0 Then
            MsgBox("Enter Email password.", MsgBoxStyle.OkOnly)
            Exit Sub

        End If

        If Pingable(txtHost.Text) = False Then
            Dim result As DialogResult = MessageBox.Show(txtHost.Text + "NOT Reachable", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            If result = DialogResult.No Then
                Exit Sub
            End If
        End If

        Try
            strfilename = Application.StartupPath + "\AutomateScheduler.ini"

            'call write function
            writeINIcontent(strfilename)

            MsgBox("Email Setting saved successfully.", MsgBoxStyle.Information)

            My.Forms.AutoScheduler.lblSMTPconfigured.Text = "true"
            Me.Close()
        Catch ex As Exception
            ' writeINIcontent signals a declined overwrite by throwing an exception whose message
            ' is exactly "Cancel", which is reported here as a cancellation, not an error.
            If ex.Message = "Cancel" Then
                MsgBox("Cancel", MsgBoxStyle.Information)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Any exception from the ping, such as an unresolvable name, counts as unreachable. The cursor
    ''' is reset on failure because callers may have set a wait cursor.
    ''' </summary>
    Private Function Pingable(ByVal IP As String) As Boolean
        Try
            If My.Computer.Network.Ping(IP) = True Then
                Pingable = True
            Else
                Cursor = Cursors.Arrow
                Pingable = False
            End If
        Catch ex As Exception
            Cursor = Cursors.Arrow
            Pingable = False
        End Try
    End Function

    ''' <summary>
    ''' Recreates the file from fixed defaults, then overwrites each key with the form's values. The
    ''' template never includes Password, so a password survives only if it is written again below.
    ''' </summary>
    Private Sub writeINIcontent(ByVal strfilename As String)

        Dim storedPassword As String = ""

        ' A first save writes the template without asking. Only an existing file triggers the
        ' overwrite prompt.
        If System.IO.File.Exists(strfilename) = False Then

            Dim wr As New StreamWriter(File.Open(strfilename, FileMode.Create))
            wr.WriteLine("[Email]")
            wr.WriteLine("Host=smtp.gmail.com")
            wr.WriteLine("SSLEnable=false")
            wr.WriteLine("Port=25")
            wr.WriteLine("UserName=")
            wr.Close()
        Else
            Dim MyQuestion As DialogResult = MessageBox.Show("Do you want to override email settings?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If MyQuestion = DialogResult.Yes Then
                ' The stored password must be read before FileMode.Create truncates the file, or
                ' it would be lost when the mask is left unchanged.
                If PasswordTextBox.Text = "************************" Then
                    storedPassword = objini.ReadValue("Password", strfilename)
                End If
                'if yes then create file
                Dim wr As New StreamWriter(File.Open(strfilename, FileMode.Create))
                wr.WriteLine("[Email]")
                wr.WriteLine("Host=smtp.gmail.com")
                wr.WriteLine("SSLEnable=false")
                wr.WriteLine("Port=25")
                wr.WriteLine("UserName=")
                wr.Close()

            Else
                ' Nothing is written on "No", and the caller turns this message into a cancel
                ' notice.
                Throw New ApplicationException("Cancel")
            End If
        End If

        Try
            'write file  mail sever related information.
            objini.WriteValue(strfilename, "Host", txtHost.Text)
            objini.WriteValue(strfilename, "SSLEnable", ChkSSL.Checked.ToString)
            objini.WriteValue(strfilename, "Port", txtport.Text)
            ' An empty username leaves the template's blank UserName line in place.
            If txtusername.Text <> "" Then
                objini.WriteValue(strfilename, "UserName", txtusername.Text)
            End If
            ' Newly typed text is stored only in its ProtectText form. The mask itself is never
            ' written.
            If PasswordTextBox.Text.Length > 0 And PasswordTextBox.Text <> "************************" Then
                objini.WriteValue(strfilename, "Password", DataProtection.ProtectionHelper.ProtectText(PasswordTextBox.Text))
            End If
            ' With the mask, the value read earlier goes back unchanged. It is already in
            ' protected form, so it is not protected again.
            If PasswordTextBox.Text = "************************" Then
                objini.WriteValue(strfilename, "Password", storedPassword)
            End If

        Catch ex As Exception
            ' Rethrown, so the caller shows the error and does not report success.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' The reachability message is informational only; SendTestEmail runs whether or not the ping
    ''' succeeds.
    ''' </summary>
    Private Sub btnTestEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestEmail.Click

        Me.Cursor = Cursors.WaitCursor

        If Pingable(txtHost.Text) = False Then
            MessageBox.Show(txtHost.Text + " Server not Reachable", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Arrow
        End If

        SendTestEmail()

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Every failure path resets the cursor and shows a message box rather than throwing, so the
    ''' click handler needs no error handling.
    ''' </summary>
    Public Sub SendTestEmail()

        Dim portnumber As Integer = 25
        Try
            ' An empty port keeps 25. "587" gives 587. Non-numeric text makes CInt throw, which is
            ' reported here.
            If txtport.TextLength > 0 Then
                Dim strPort As String = txtport.Text
                If strPort.Length > 0 Then
                    portnumber = CInt(strPort)
                End If
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        Try
            If txtport.Text = "Port" Then
                MsgBox("'Port' is not a valid port number", MsgBoxStyle.OkOnly)
                Exit Sub
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(txtport.Text, "[^0-9]") = True AndAlso txtport.Text <> "" Then
                MsgBox("Invalid PortNumber", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        Dim SMTP As New SmtpClient(txtHost.Text, portnumber)
        SMTP.EnableSsl = ChkSSL.Checked

        ' Credentials are attached below. The same both-or-neither check as on save runs here,
        ' because a test may happen without saving.
        If txtusername.Text <> "" Then
            SMTP.UseDefaultCredentials = False
        End If

        If PasswordTextBox.Text <> "" And txtusername.TextLength = 0 Then

            Me.Cursor = Cursors.Arrow
            MsgBox("Enter Email usernam", MsgBoxStyle.OkOnly)
            Exit Sub

        ElseIf txtusername.Text <> "" And PasswordTextBox.TextLength = 0 Then

            Me.Cursor = Cursors.Arrow
            MsgBox("Enter Email password.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The mask means the real password is not in the textbox. It is read from the ini and
        ' passed through UnprotectText before use.
        If PasswordTextBox.Text = "************************" Then

            Try

                ' The program's folder, as a URI and back, so Uri.LocalPath gives a file-system path.
                Dim strpath As String = Application.StartupPath
                Dim uri As New Uri(strpath)
                Dim Fpath As String = uri.LocalPath
                Dim strfilename As String
                strfilename = Fpath + "\AutomateScheduler.ini"
                'Check whether file exist
                If System.IO.File.Exists(strfilename) Then

                    ' If the file or the Password key is missing, no credentials are set, and the
                    ' client keeps UseDefaultCredentials False from above.
                    If objini.ReadValue("Password", strfilename) IsNot Nothing Then
                        Dim strpass As String = objini.ReadValue("Password", strfilename)
                        SMTP.Credentials = New System.Net.NetworkCredential(txtusername.Text, DataProtection.ProtectionHelper.UnprotectText(strpass))
                    End If

                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try

        ElseIf PasswordTextBox.Text <> "" Then
            SMTP.Credentials = New System.Net.NetworkCredential(txtusername.Text, PasswordTextBox.Text)
        Else
            ' With no password at all, the client authenticates as the current Windows account.
            SMTP.UseDefaultCredentials = True

        End If

        Dim emailMsg As New System.Net.Mail.MailMessage
        Dim isAttach As Boolean = False
        If ChkAttach.Checked = True Then
            isAttach = True
        End If

        Try
            emailMsg = CreateemailTest("AutomateScheduler EMail Test Message.", txtto.Text, "", "Yes thank you, everthing looks fine." + vbCrLf + vbCrLf + "AutomateScheduler Team", isAttach, txtfrom.Text)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        ' CreateemailTest reports its own errors and returns Nothing, so there is nothing left to
        ' send.
        If emailMsg Is Nothing Then
            Exit Sub
        End If

        Try
            SMTP.Send(emailMsg)
            emailMsg.Dispose()

            If ChkAttach.Checked = True Then
                MsgBox("Sent Email Test Message successfully with attachment.", MsgBoxStyle.Information)
            Else
                MsgBox("Sent Email Test Message successfully.", MsgBoxStyle.Information)
            End If

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            ' The message is disposed on both paths so an attachment's file handle is released,
            ' and the failure is also written to the flow log.
            emailMsg.Dispose()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            AutomateScheduler.FlowLogger.FlowThis(ex.Message)
        Finally
            SMTP.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the test message, turning any address or file error into a message box and a Nothing
    ''' result instead of an exception.
    ''' </summary>
    Private Function CreateemailTest(ByVal strSubject As String, ByVal strTo As String, ByVal strCC As String, ByVal strMsgBody As String, ByVal isAttach As Boolean, ByVal strfrom As String) As System.Net.Mail.MailMessage

        Dim str As String
        Dim aryMails As String()

        Dim myMail As New System.Net.Mail.MailMessage
        Try

            With myMail

                .Subject = strSubject

                ' MailAddressCollection.Add accepts a comma-separated list, so strTo may hold
                ' several recipients. An invalid address throws into the catch below.
                .To.Add(strTo)

                If strCC <> "" Then

                    If strCC.Contains(";") Then
                        aryMails = strCC.Split(","c)
                        For Each str In aryMails
                            .CC.Add(str)
                        Next
                    Else
                        .CC.Add(strCC)
                    End If
                End If

                ' From must parse as a valid address. An empty or malformed sender ends here with
                ' Nothing.
                .From = New MailAddress(strfrom)
                If strMsgBody <> "" Then
                    .Body = strMsgBody
                Else
                    .Body = ""
                End If

                ' The attachment is a fixed sample.txt in the user's temp folder. It is created
                ' only when absent, so an existing file is attached as it is.
                If isAttach = True Then

                    Dim sTempFolderPath As String = Path.GetTempPath()
                    Dim sTempFileOutputStream As String = sTempFolderPath & "sample.txt"
                    If System.IO.File.Exists(sTempFileOutputStream) = False Then

                        Dim wr As New StreamWriter(File.Open(sTempFileOutputStream, FileMode.Create))
                        wr.WriteLine("Sample text file")
                        wr.Close()

                    End If

                    .Attachments.Add(New Attachment(sTempFileOutputStream))

                End If
            End With

            Return myMail

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The ini path goes through a Uri and LocalPath, as in SendTestEmail, so both build the same
    ''' path.
    ''' </summary>
    Private Sub SmtpConfigForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Dim strpath As String = Application.StartupPath
            Dim uri As New Uri(strpath)
            Dim Fpath As String = uri.LocalPath
            Dim strfilename As String

            strfilename = Fpath + "\AutomateScheduler.ini"
            'Check whether file exist
            If System.IO.File.Exists(strfilename) Then

                Try
                    ' Other keys are read only when Host exists. A file without Host leaves the
                    ' designer defaults in every field.
                    If objini.ReadValue("Host", strfilename) IsNot Nothing Then
                        txtHost.Text = objini.ReadValue("Host", strfilename)
                        ' CBool accepts the "True"/"False" text that the save writes from
                        ' Checked.ToString. Any other value throws and is shown by the inner
                        ' catch.
                        ChkSSL.Checked = CBool(objini.ReadValue("SSLEnable", strfilename))
                        txtport.Text = objini.ReadValue("Port", strfilename)
                        If objini.ReadValue("UserName", strfilename) IsNot Nothing Then
                            txtusername.Text = objini.ReadValue("UserName", strfilename)
                        End If
                        ' The real password is never shown. The mask both hides it and tells save
                        ' and test to reuse the stored value.
                        If objini.ReadValue("Password", strfilename) IsNot Nothing Then
                            PasswordTextBox.Text = "************************"
                        End If

                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)

                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub
End Class
End Namespace
