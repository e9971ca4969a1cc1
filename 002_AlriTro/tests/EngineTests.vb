Imports System.Diagnostics
Imports System.Reflection
Imports AlriTro
Imports DocumentFormat.OpenXml.Packaging

Public Class EngineTests

    ''' <summary>
    ''' Each test instance writes under its own temp folder named by a fresh GUID.
    ''' </summary>
    Private ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "alritro-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar

    Public Sub New()
        Directory.CreateDirectory(Work)
        ' Addlinks is shared by all engines, so it is emptied before each test to keep the link
        ' counts and indexes below exact.
        ScheduleAutomation.Addlinks.Clear()
    End Sub

    ''' <summary>
    ''' Writes a settings file of the engine's layout and makes it the run's file.
    ''' </summary>
    Private Function UseSettings(ParamArray pairs As String()) As String
        Dim settings As New XElement("Settings")
        ' Pairs alternate name and value: each pair becomes a <name Value="value"/> child of
        ' <Settings>, the layout AutoEngine.GetSetting looks up.
        For index As Integer = 0 To pairs.Length - 1 Step 2
            settings.Add(New XElement(pairs(index), New XAttribute("Value", pairs(index + 1))))
        Next
        ' newfile is Shared, so every later GetSetting call, from any engine, loads the file
        ' written here.
        AutoEngine.newfile = Work & "settings.xml"
        settings.Save(AutoEngine.newfile)
        Return AutoEngine.newfile
    End Function

    Private Shared Function People() As DataTable
        Dim table As New DataTable("People")
        table.Columns.Add("cn", GetType(String))
        table.Columns.Add("logonCount", GetType(Integer))
        table.Columns.Add("whenCreated", GetType(Date))
        table.Rows.Add("Ada Lovelace", 3, New Date(2026, 1, 2))
        table.Rows.Add("Alan Turing", 0, New Date(2025, 7, 8))
        table.Rows.Add("Grace Hopper", 12, New Date(2024, 3, 4))
        Return table
    End Function

    Private Shared Function Invoke(ByVal engine As ScheduleAutomation, ByVal name As String, ParamArray arguments As Object()) As Object
        ' SaveFileTo and SendEmail are not public, so they are found by name among the non-public
        ' instance methods and invoked through reflection.
        Return GetType(ScheduleAutomation).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(engine, arguments)
    End Function

    Private Shared Function RunExe(ByVal arguments As String) As String
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AlriTro.exe")
        ' The exe runs under mono as its own process; standard output is read to the end before
        ' WaitForExit, so a full pipe cannot block the child.
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using started As Process = Process.Start(info)
            Dim output As String = started.StandardOutput.ReadToEnd()
            started.WaitForExit()
            Return output
        End Using
    End Function

    <Fact>
    Public Sub StartStopsAtTheFirstMissingPiece()
        Dim config As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config")
        ' NoDelivery.xml holds only Self_Allow_Email set to false, so that run must stop before
        ' any domain connection is tried.
        File.WriteAllText(Path.Combine(config, "NoDelivery.xml"), "<Settings><Self_Allow_Email Value=""false""/></Settings>")
        ' No argument, then a name with no file under Config: each run ends at its own message.
        Assert.Contains("Can not Find Setting File", RunExe(""))
        Assert.Contains("There is No File With This Path", RunExe("Missing"))
        Dim noDelivery As String = RunExe("NoDelivery.xml")
        Assert.Contains("We Do not Need To Send Email Or Saving File In Local Drive", noDelivery)
        Assert.DoesNotContain("Cant not Connect", noDelivery)
        Dim weekly As String = RunExe("Weekly")
        ' The Weekly settings get an export type assigned and their attributes cn, sn and mail
        ' read before the domain step.
        Assert.Contains("We Are Assinging Type Of Export File :Table_", weekly)
        Assert.Contains("Attributes To Read : cn,sn,mail", weekly)
        ' Mono's DirectoryContext constructor is not implemented, so the run ends at the domain.
        Assert.Contains("Cant not Connect To Domain", weekly)
        ' The same message reaches the day's run log; RunLogPath uses backslashes, swapped for '/'
        ' to find the files here, and Max takes the latest RunLog_yyyy-MM-dd name, since such
        ' names sort by date.
        Assert.Contains("Cant not Connect To Domain", File.ReadAllText(Directory.GetFiles(ScheduleAutomation.RunLogPath.Replace("\", "/"), "RunLog_*").Max))
    End Sub

    <Fact>
    Public Sub ShowincosoleFillsReadtableFromTheDirectory()
        ' Attributes are comma separated with spaces, which GetMyAttributesConfig trims; the
        ' filter keeps persons whose sn contains r.
        UseSettings("Attributes", "cn, mail", "LdapFilter", "(&(objectClass=person)(sn=*r*))")
        AutoEngine.GetMyAttributesConfig()
        AutoEngine.GetAllValuesFromConfig()
        ' The search root is the local test LDAP server, given as address:port plus its base path.
        DomainState.DomainRootElement = DomainState.GetDomainRootEntry("127.0.0.1:" & LocalServers.LdapPort(), LocalServers.LdapBase)
        ExploreAndGetData.Showincosole()
        Dim table As DataTable = ExploreAndGetData.Readtable
        Assert.Equal({"cn", "mail"}, table.Columns.Cast(Of DataColumn).Select(Function(column) column.ColumnName))
        ' Only Grace Hopper and Alan Turing match sn=*r* in the test directory; both lists are
        ' sorted because the search returns entries in no fixed order.
        Assert.Equal({"Grace Hopper", "Alan Turing"}.OrderBy(Function(name) name), table.Rows.Cast(Of DataRow).Select(Function(row) CStr(row("cn"))).OrderBy(Function(name) name))
        Assert.Contains(table.Rows.Cast(Of DataRow), Function(row) CStr(row("mail")) = "hopper@example.org")
    End Sub

    <Fact>
    Public Sub ExportFileWritesEachFormat()
        ExploreAndGetData.Readtable = People()
        Dim engine As New ScheduleAutomation()
        ' ExportFile picks a writer by extension and exports ExploreAndGetData.Readtable, which is
        ' why the table is set first.
        engine.ExportFile(".xlsx", Work & "t.xlsx")
        Using workbook As SpreadsheetDocument = SpreadsheetDocument.Open(Work & "t.xlsx", False)
            Dim texts = workbook.WorkbookPart.WorksheetParts.First.Worksheet.Descendants(Of DocumentFormat.OpenXml.Spreadsheet.Text).Select(Function(text) text.Text).ToList()
            ' 12 texts: 3 header names plus 3 rows of 3 values, in row order, every value as text.
            Assert.Equal(12, texts.Count)
            Assert.Equal({"cn", "logonCount", "whenCreated", "Ada Lovelace", "3"}, texts.Take(5))
        End Using
        engine.ExportFile(".csv", Work & "t.csv")
        ' Index 1 holds the second record, since the CSV export writes no header row.
        Assert.Equal("Alan Turing;0;2025-07-08T00:00:00", File.ReadAllLines(Work & "t.csv")(1))
        engine.ExportFile(".xml", Work & "t.xml")
        Dim back As New DataTable()
        back.ReadXml(Work & "t.xml")
        ' The XML keeps column types, so the third row's logonCount reads back as the Integer 12.
        Assert.Equal(12, back.Rows(2)("logonCount"))
        engine.ExportFile(".txt", Work & "t.txt")
        Assert.Contains("Grace Hopper", File.ReadAllText(Work & "t.txt"))
        ' An extension with no writer writes no file and raises no error.
        engine.ExportFile(".pdf", Work & "t.pdf")
        Assert.False(File.Exists(Work & "t.pdf"))
    End Sub

    <Fact>
    Public Sub AssignTableNameDropsPlaceholdersAndSeparators()
        Dim engine As New ScheduleAutomation()
        AutoEngine.BuiltIn_SetCategory = ""
        ' An empty category gives the default name AutoScheduler.
        Assert.Equal("AutoScheduler", engine.AssignTableName())
        AutoEngine.BuiltIn_SetCategory = "Report<environment>.v1/<DD-MM-YYYY>?\<HH-MM-SS>"
        ' <environment> becomes the machine name, while the date and time placeholders and the
        ' characters . / ? \ are dropped, leaving Report, the machine name and v1.
        Assert.Equal("Report" & Environment.MachineName & "v1", engine.AssignTableName())
    End Sub

    <Fact>
    Public Sub EmbeddedFilesHoldTheBodyAndTheTable()
        ExploreAndGetData.Readtable = People()
        UseSettings("Self_Allow_Email_Body", "Hello team")
        Dim engine As New ScheduleAutomation()
        ' With the body flag set, a new Body_ file in the folder holds the Self_Allow_Email_Body
        ' text followed by the table as XML.
        Dim withBody As String = engine.EmbeddedFilePath(".csv", Work & "t.csv", Work, True)
        Assert.StartsWith(Work & "Body_", withBody)
        Dim bodyText As String = File.ReadAllText(withBody)
        Assert.StartsWith("Hello team", bodyText)
        Assert.Contains("<cn>Alan Turing</cn>", bodyText)
        File.WriteAllText(Work & "export.xml", "<data/>")
        ' An .xml export that exists is embedded as it is, and the extension match ignores case.
        Assert.Equal(Work & "export.xml", engine.EmbeddedFilePath(".XML", Work & "export.xml", Work, False))
        ' An .xml export that no step has written is not embedded; a Table_ copy is.
        Assert.StartsWith(Work & "Table_", engine.EmbeddedFilePath(".xml", Work & "unwritten.xml", Work, False))
        ' Without the body flag a non-XML export gets a Table_ copy holding only the table.
        Dim tableOnly As String = engine.EmbeddedFilePath(".csv", Work & "t.csv", Work, False)
        Assert.StartsWith(Work & "Table_", tableOnly)
        Assert.Contains("Grace Hopper", File.ReadAllText(tableOnly))
        ' EmbeddedFilePathBody writes the body text alone to a file and returns its path.
        Assert.Equal("Hello team", File.ReadAllText(engine.EmbeddedFilePathBody(Work)))
    End Sub

    <Fact>
    Public Sub SaveFileToCopiesToBothPathsAndUploadsToSharePoint()
        ' Three targets: two network folders and a folder reached through a file: URI as the
        ' SharePoint site, with /Docs/ as the target.
        For Each folder As String In {"net1", "net2", "site/Docs"}
            Directory.CreateDirectory(Work & folder)
        Next
        ' The allow flags are read without regard to case: "true" and "TRUE" both enable a target.
        UseSettings("Allow_LocalNetwork", "true", "LocalNetworkPath1", Work & "net1", "Allow_NetworkPath2", "TRUE", "LocalNetworkPath2", Work & "net2",
                    "Allow_SharePoint0", "true", "SharePointurl", New Uri(Work & "site").AbsoluteUri, "SharePoint0Target", "/Docs/")
        File.WriteAllText(Work & "report.csv", "a;b")
        Dim engine As New ScheduleAutomation()
        ScheduleAutomation.WeNotifyLink = True
        ' With WeNotifyLink set, the call copies to both folders and uploads, adding a link per
        ' target with the SharePoint upload last.
        Invoke(engine, "SaveFileTo", Work & "report.csv")
        For Each folder As String In {"net1", "net2", "site/Docs"}
            Assert.Equal("a;b", File.ReadAllText(Work & folder & "/report.csv"))
        Next
        Assert.Equal(3, ScheduleAutomation.Addlinks.Count)
        Assert.EndsWith("site/Docs/report.csv", ScheduleAutomation.Addlinks(2))
        ' The same file again, open in another program: the copies fail and say so in the links;
        ' the upload only reads it, and overwrites.
        File.WriteAllText(Work & "report.csv", "c;d")
        Using reader As New FileStream(Work & "report.csv", FileMode.Open, FileAccess.Read, FileShare.Read)
            Invoke(engine, "SaveFileTo", Work & "report.csv")
        End Using
        ' The second call adds links 3 to 5: two failed copies, then the upload's location.
        Assert.StartsWith("File Was Not Saved :", ScheduleAutomation.Addlinks(3))
        Assert.StartsWith("File Was Not Saved :", ScheduleAutomation.Addlinks(4))
        Assert.StartsWith("File Location :", ScheduleAutomation.Addlinks(5))
        Assert.Equal("c;d", File.ReadAllText(Work & "site/Docs/report.csv"))
        ' A site that cannot be reached: the link says the upload failed.
        Directory.Delete(Work & "site", True)
        ' With the site folder gone, the third call again adds three links: two for the copies at
        ' 6 and 7, then the upload's failure at 8.
        Invoke(engine, "SaveFileTo", Work & "report.csv")
        Assert.StartsWith("Can not Upload File To SharePoint :", ScheduleAutomation.Addlinks(8))
    End Sub

    <Fact>
    Public Sub SendEmailMailsTheReportAsTheFlagsSay()
        Dim port As Integer = LocalServers.SmtpPort()
        ' EmailSetting.xml uses the same Key Value layout for the SMTP host, port and SSL flag;
        ' the port is the local test SMTP server's.
        Dim emailSettings As New XElement("Settings", New XElement("IP", New XAttribute("Value", "127.0.0.1")), New XElement("Port", New XAttribute("Value", port)),
                     New XElement("ssl", New XAttribute("Value", "false")))
        ' The engine joins the base folder and the name without a separator, as the runner's base
        ' folder has none.
        emailSettings.Save(AppDomain.CurrentDomain.BaseDirectory & "EmailSetting.xml")
        ' The message is addressed to the external sender address, as the To: check below shows.
        UseSettings("internalSenderEmailAddress", "reports@example.org", "externalSenderEmailAddress", "admins@example.org",
                    "Self_Allow_Email_Subject", "Weekly report", "Self_Allow_Email_Body", "Weekly users", "Self_Allow_Email_IsHtmlBody", "false")
        File.WriteAllText(Work & "Table_report.csv", "Ada;Lovelace")
        File.WriteAllText(Work & "body.xml", "Body from the file")
        ' A link added beforehand must appear in the body, since WeNotifyLink appends each link in
        ' Addlinks.
        ScheduleAutomation.Addlinks.Add("File Location :/srv/reports/Table_report.csv")
        ScheduleAutomation.WeAttach = True
        ScheduleAutomation.WeNotifyLink = True
        ' The three flags are all True in this call and all False in the next; this mail must
        ' carry the attachment, body.xml's text and the link.
        Invoke(New ScheduleAutomation(), "SendEmail", Work & "Table_report.csv", Work & "body.xml", True, True, True)
        ' The shared flags are reset before the second send, so its body gets no links and no
        ' attachment.
        ScheduleAutomation.WeAttach = False
        ScheduleAutomation.WeNotifyLink = False
        ' No HTML flag in the settings counts as a plain body.
        UseSettings("internalSenderEmailAddress", "reports@example.org", "externalSenderEmailAddress", "admins@example.org", "Self_Allow_Email_Body", "Weekly users")
        Invoke(New ScheduleAutomation(), "SendEmail", Work & "Table_report.csv", "", False, False, False)
        Dim received As List(Of String) = Nothing
        ' The test polls the server up to 50 times, 100 ms apart, about 5 seconds in all, until
        ' both messages have arrived.
        For attempt As Integer = 1 To 50
            received = LocalServers.ReceivedMail()
            If received.Count = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The two mails are told apart by the attachment's filename header, whatever order they
        ' arrived in.
        Dim full As String = received.Single(Function(message) message.Contains("filename=Table_report.csv"))
        Assert.Contains("To: admins@example.org", full)
        Assert.Contains("Subject: Weekly report", full)
        Assert.Contains("Body from the file", full)
        Assert.Contains("File Location :/srv/reports/Table_report.csv", full)
        Dim plain As String = received.Single(Function(message) Not message.Contains("filename=Table_report.csv"))
        Assert.Contains("Weekly users", plain)
        ' The second mail carries no link, as WeNotifyLink was off when it was sent.
        Assert.DoesNotContain("File Location", plain)
    End Sub

End Class
