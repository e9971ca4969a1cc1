Imports AutomateScheduler
Imports SmtpConfig

Public Class SmtpTests
    Inherits SchedulerFormTest

    ''' <summary>
    ''' The text the SMTP window puts in its password box in place of a password it has stored.
    ''' </summary>
    Private Const Dashes As String = "-------------------------------------------"

    ''' <summary>
    ''' The received messages with that subject, once there are count of them or five seconds have passed.
    ''' </summary>
    Private Shared Function WaitForMail(ByVal subject As String, ByVal count As Integer) As List(Of String)
        Dim found As New List(Of String)
        ' Fifty tries are made 100 ms apart, because the mail can reach the local server after the
        ' send returns.
        For attempt As Integer = 1 To 50
            found = LocalServers.ReceivedMail().Where(Function(message) message.Contains("Subject: " & subject)).ToList()
            ' The loop stops as soon as enough messages are found; otherwise the last list is
            ' returned, which may be shorter.
            If found.Count >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return found
    End Function

    <Fact>
    Public Sub SmtpSettingsAreCheckedSavedProtectedAndLoaded()
        Dim configFile As String = AppFolder & "SMTP.config"
        ' Any stored settings are removed so that the checks start from none.
        File.Delete(configFile)
        Using window As New SMTP()
            window.Show()
            Click(window.BtnSaveSMTPConfig)
            window.txtHost.Text = "nohost.invalid"
            window.txtpw.Text = "s3cret"
            Click(window.BtnSaveSMTPConfig)
            window.txtpw.Text = ""
            window.txtusername.Text = "mailer"
            Click(window.BtnSaveSMTPConfig)
            ' The checks run in this order: a host first, then a username to go with the password,
            ' then a password to go with the username.
            Assert.Equal({"Enter a SMTP server host name or IP", "Provide a username for the given password", "Provide a password for the given username"}, Answerer.Messages)
            window.txtpw.Text = "s3cret"
            window.txtport.Text = "2525"
            ' Answerer.Answer is the reply to the next question; No to the unreachable-host
            ' question cancels the save, so no file is written.
            Answerer.Answer = "No"
            Click(window.BtnSaveSMTPConfig)
            Assert.Equal("nohost.invalid did not respond on the network, continue anyway?", Answerer.Messages.Last)
            Assert.False(File.Exists(configFile))
            ' Yes saves even though the host is unreachable.
            Answerer.Answer = "Yes"
            Click(window.BtnSaveSMTPConfig)
            Assert.Equal("SMTP settings saved", Answerer.Messages.Last)
        End Using
        Dim reader As New ConfigReader()
        Dim storedPassword As String = reader.GetSetting("SMTPpw", configFile)
        Assert.Equal({"nohost.invalid", "2525", "mailer"}, {"SMTPhost", "SMTPport", "SMTPun"}.Select(Function(key) reader.GetSetting(key, configFile)))
        ' The password is stored protected, not as typed, and UnprotectText gives the typed text
        ' back.
        Assert.NotEqual("s3cret", storedPassword)
        Assert.Equal("s3cret", DataProtection.ProtectionHelper.UnprotectText(storedPassword))
        ' Opened again, the settings are loaded; the dashes keep the stored password on a new save.
        Using window As New SMTP()
            window.Show()
            Assert.Equal({"nohost.invalid", "2525", "mailer", Dashes}, {window.txtHost.Text, window.txtport.Text, window.txtusername.Text, window.txtpw.Text})
            window.txtport.Text = "2526"
            Click(window.BtnSaveSMTPConfig)
        End Using
        ' The overwrite question comes just before the saved message, second to last.
        Assert.Equal("Overwrite current SMTP settings?", Answerer.Messages(Answerer.Messages.Count - 2))
        Assert.Equal("2526", reader.GetSetting("SMTPport", configFile))
        Assert.Equal(storedPassword, reader.GetSetting("SMTPpw", configFile))
        Open("")
        ' The main form sees the settings file and reports SMTP as configured.
        Assert.Equal("Yes", Form.lblSMTPconfigured.Text)
    End Sub

    <Fact>
    Public Sub SmtpTestMailReachesTheServerOrShowsWhy()
        Using window As New SMTP()
            window.Show()
            ' The window is pointed at the local test SMTP server.
            window.txtHost.Text = "127.0.0.1"
            window.txtport.Text = LocalServers.SmtpPort().ToString()
            window.txtusername.Text = "mailer"
            window.txtpw.Text = "s3cret"
            window.txtfrom.Text = "scheduler@example.org"
            window.txtto.Text = "admins@example.org"
            window.ChkAttach.Checked = True
            Click(window.btnTestEmail)
            Assert.Equal("Test message sent successfully. Check if the message inculding a test.txt attachment was received.", Answerer.Messages.Last)
            window.ChkAttach.Checked = False
            Click(window.btnTestEmail)
            Assert.Equal("Test message sent successfully. Check if the message was received.", Answerer.Messages.Last)
            ' Both test mails arrive, and only the one sent with ChkAttach carries testattach.txt.
            Dim mail As List(Of String) = WaitForMail("SMTP test", 2)
            Assert.Equal(2, mail.Count)
            Assert.Single(mail, Function(message) message.Contains("testattach.txt"))
            ' A zero port is refused with its own message.
            window.txtport.Text = "0"
            Click(window.btnTestEmail)
            Assert.Equal("port cannot be zero", Answerer.Messages.Last)
            ' A free port has no listener, so the send fails and the socket error is shown.
            window.txtport.Text = LocalServers.FreePort().ToString()
            Click(window.btnTestEmail)
            Assert.Contains("Connection refused", Answerer.Messages.Last)
        End Using
    End Sub

    <Fact>
    Public Sub IniSettingsWindowSavesLoadsAndSendsItsTestMessage()
        Dim iniFile As String = AppFolder & "AutomateScheduler.ini"
        File.Delete(iniFile)
        Using window As New SmtpConfigForm()
            window.Show()
            ' An empty host is reported first; a password without a username is reported next,
            ' with the message text as the form has it.
            Click(window.BtnSaveSMTPConfig)
            window.txtHost.Text = "127.0.0.1"
            window.PasswordTextBox.Text = "s3cret"
            Click(window.BtnSaveSMTPConfig)
            Assert.Equal({"Enter Server", "Enter Email usernam"}, Answerer.Messages)
            window.txtusername.Text = "mailer"
            window.txtport.Text = LocalServers.SmtpPort().ToString()
            Click(window.BtnSaveSMTPConfig)
            Assert.Equal("Email Setting saved successfully.", Answerer.Messages.Last)
        End Using
        Dim ini As New IniFile()
        ' The values are saved under an [Email] section at the top of the file.
        Assert.Equal("[Email]", File.ReadAllLines(iniFile)(0))
        ' SSLEnable is saved as False when it is left unticked.
        Assert.Equal({"127.0.0.1", "False", LocalServers.SmtpPort().ToString(), "mailer"}, {"Host", "SSLEnable", "Port", "UserName"}.Select(Function(key) ini.ReadValue(key, iniFile)))
        Assert.Equal("s3cret", DataProtection.ProtectionHelper.UnprotectText(ini.ReadValue("Password", iniFile)))
        Using window As New SmtpConfigForm()
            window.Show()
            ' When the window is opened again, the password box shows asterisks instead of the
            ' stored password.
            Assert.Equal({"127.0.0.1", "mailer", "************************"}, {window.txtHost.Text, window.txtusername.Text, window.PasswordTextBox.Text})
            window.txtfrom.Text = "scheduler@example.org"
            window.txtto.Text = "admins@example.org"
            window.ChkAttach.Checked = True
            Click(window.btnTestEmail)
            Assert.Equal("Sent Email Test Message successfully with attachment.", Answerer.Messages.Last)
        End Using
        ' The received test mail carries sample.txt, and Single also requires that exactly one
        ' such mail was found.
        Assert.Contains("sample.txt", WaitForMail("AutomateScheduler EMail Test Message.", 1).Single())
    End Sub

End Class
