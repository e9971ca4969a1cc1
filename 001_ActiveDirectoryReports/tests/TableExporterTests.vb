Imports DataExport

Public Class TableExporterTests

    ''' <summary>
    ''' Each test instance gets its own folder under temp, named by a fresh GUID, so files from
    ''' other tests or earlier runs do not collide.
    ''' </summary>
    Private ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar

    Private Shared Function Accounts() As DataTable
        Dim table As New DataTable("Accounts")
        table.Columns.Add("name", GetType(String))
        table.Columns.Add("logons", GetType(Integer))
        table.Columns.Add("enabled", GetType(Boolean))
        table.Columns.Add("created", GetType(Date))
        ' The rows cover a full timestamp, a name holding the CSV separator ';', and a row of
        ' DBNull values.
        table.Rows.Add("ada", 3, True, New Date(2026, 1, 2, 3, 4, 5))
        table.Rows.Add("semi;colon", 0, False, New Date(2025, 7, 8))
        table.Rows.Add("grace", DBNull.Value, True, DBNull.Value)
        Return table
    End Function

    Public Sub New()
        Directory.CreateDirectory(Work)
    End Sub

    <Fact>
    Public Sub XmlKeepsTypesAndCsvQuotesOnlyTheSeparator()
        TableExporter.SaveTableAsXml(Accounts(), Work & "a.xml")
        Dim back As New DataSet()
        back.ReadXml(Work & "a.xml")
        ' The XML export names its table "data" whatever the source is called, and logons reads
        ' back as Integer, not text, so the column types travel with the file.
        Assert.Equal("data", back.Tables(0).TableName)
        Assert.Equal(GetType(Integer), back.Tables(0).Columns("logons").DataType)
        Assert.Equal(3, back.Tables(0).Rows(0)("logons"))
        TableExporter.SaveTableAsCsv(Accounts(), Work & "a.csv")
        ' CSV uses ';' with no header row, writes dates as ISO 8601 with seconds, quotes the field
        ' holding the separator but no other, and leaves DBNull as an empty field.
        Assert.Equal({"ada;3;True;2026-01-02T03:04:05", """semi;colon"";0;False;2025-07-08T00:00:00", "grace;;True;"}, File.ReadAllLines(Work & "a.csv"))
    End Sub

    <Fact>
    Public Sub HtmlAndStyledHtmlWriteARowPerRecord()
        TableExporter.SaveTableAsHtml(Accounts(), Work & "a.html")
        Dim html As String() = File.ReadAllLines(Work & "a.html")
        ' Four <Row> lines: one header row plus the three records.
        Assert.Equal(4, html.Count(Function(line) line = "<Row>"))
        Assert.Contains("<Cell><Data ss:Type=""String"">semi;colon</Data></Cell>", html)
        ' The file ends with the closing boundary on its second-to-last line.
        Assert.Equal("--boundary--", html(html.Length - 2))
        Dim markup As DataTable = Accounts()
        markup.Rows(0)("name") = "R&D <lab>"
        TableExporter.SaveTableAsHtml(markup, Work & "m.html")
        ' Cell text is escaped: & becomes &amp; and the angle brackets &lt; and &gt;.
        Assert.Contains("<Cell><Data ss:Type=""String"">R&amp;D &lt;lab&gt;</Data></Cell>", File.ReadAllLines(Work & "m.html"))
        TableExporter.SaveTableAsStyledHtml(Accounts(), Work & "s.html")
        Dim styled As String() = File.ReadAllLines(Work & "s.html")
        ' The styled export's Separator=; lines are expected in this order: [Header_Numbers],
        ' [Data], [Header_Numbers].
        Assert.Equal({"Separator=;[Header_Numbers]", "Separator=;[Data]", "Separator=;[Header_Numbers]"}, styled.Where(Function(line) line.StartsWith("Separator=")))
        Assert.Contains("Col[Header]=created</Data></Cell>", styled)
    End Sub

    <Fact>
    Public Sub TextReportListsEachColumnWithItsValues()
        TableExporter.SaveTableAsTextReport(Accounts(), Work & "a.txt")
        Dim text As String = File.ReadAllText(Work & "a.txt")
        Dim lines As String() = text.Split({Environment.NewLine}, StringSplitOptions.None)
        Assert.StartsWith("AD-Metadata ", lines(0))
        Assert.Equal(New String("-"c, 100), lines(1))
        Dim logons As Integer = Array.IndexOf(lines, "logons")
        ' Each column name stands on its own line, then a 100-character = rule and one line per
        ' value; grace's DBNull logons prints as an empty line.
        Assert.Equal({New String("="c, 100), "3", "0", ""}, lines.Skip(logons + 1).Take(4))
        ' The report closes with a 100-dash rule after a line break.
        Assert.EndsWith(Environment.NewLine & New String("-"c, 100), text)
    End Sub

End Class
