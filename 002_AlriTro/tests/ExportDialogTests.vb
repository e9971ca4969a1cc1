Imports System.Reflection
Imports AlriTro
Imports ExportScreen

Public Class ExportDialogTests

    Private ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "dialog-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar

    Public Sub New()
        Directory.CreateDirectory(Work)
        Dim table As New DataTable("People")
        table.Columns.Add("cn", GetType(String))
        table.Columns.Add("logonCount", GetType(Integer))
        table.Rows.Add("Ada Lovelace", 3)
        table.Rows.Add("Alan Turing", 0)
        table.Rows.Add("Grace Hopper", 12)
        ExploreAndGetData.Readtable = table
    End Sub

    Private Shared Function S(ByVal id As Integer) As String
        Return "[" & id & "]"
    End Function

    <Fact>
    Public Sub DialogTakesTheResultTableAndStopsWhereItsTextsAreHidden()
        ExportWriter.UseFilteredView = True
        ExploreAndGetData.Readtable.DefaultView.RowFilter = "logonCount > 0"
        Using answerer As New DialogAnswerer With {.Answer = "No"}, dialog As New ExportDialog()
            dialog.Show()
            Dim exportTable = GetType(ExportDialog).GetField("exportTable", BindingFlags.NonPublic Or BindingFlags.Instance)
            Assert.Equal(2, CType(exportTable.GetValue(dialog), DataTable).Rows.Count)
            ExploreAndGetData.Readtable.DefaultView.RowFilter = ""
            dialog.RefreshData()
            Assert.Equal(3, CType(exportTable.GetValue(dialog), DataTable).Rows.Count)
            Assert.Equal(5, dialog.Panel1.Controls.Count)
            dialog.Button1.PerformClick()
            Assert.Equal({S(2856)}, answerer.Messages)
            ' The save dialogs' filters are hidden texts, which a file dialog refuses.
            dialog.RadioButton1.Checked = True
            Assert.Throws(Of ArgumentException)(Sub() dialog.Button1.PerformClick())
            dialog.OpenExportedFile(New SaveFileDialog With {.FileName = Work & "t.csv"})
            Assert.Equal(S(2884), answerer.Messages.Last)
        End Using
        ExportWriter.UseFilteredView = False
    End Sub

    <Fact>
    Public Sub CsvHasAHeaderOfTheTableAndARowPerResult()
        Using dialog As New ExportDialog()
            Assert.True(dialog.WriteCsvFile(Work & "t.csv", ExploreAndGetData.Readtable))
            Dim lines As String() = File.ReadAllLines(Work & "t.csv")
            Assert.Equal(4, lines.Length)
            Assert.Equal(S(2328) & "cn" & S(2328) & S(2892) & "logonCount" & S(2328), lines(0))
            Assert.Equal(S(2328) & "Grace Hopper" & S(2892) & "12" & S(2328), lines(3))
            ' A filtered copy of three columns: its own rows, each column separated.
            Dim filtered As DataTable = ExploreAndGetData.Readtable.Copy()
            filtered.Columns.Add("mail")
            filtered.Rows.RemoveAt(0)
            filtered.Rows(1)("mail") = "hopper@example.org"
            Assert.True(dialog.WriteCsvFile(Work & "f.csv", filtered))
            Assert.Equal(S(2328) & "Grace Hopper" & S(2892) & "12" & S(2892) & "hopper@example.org" & S(2328), File.ReadAllLines(Work & "f.csv").Last)
            Assert.Equal(3, File.ReadAllLines(Work & "f.csv").Length)
            Using answerer As New DialogAnswerer
                Assert.False(dialog.WriteCsvFile(Work & "missing/t.csv", ExploreAndGetData.Readtable))
                Assert.Contains("missing", answerer.Messages.Single())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub FormatWritersWriteHtmlXmlAndText()
        ExportWriter.WriteHtmlFile(ExploreAndGetData.Readtable, Work & "a.html")
        Assert.Contains("<Cell><Data ss:Type=""String"">Alan Turing</Data></Cell>", File.ReadAllLines(Work & "a.html"))
        ExportWriter.WriteXmlFile(ExploreAndGetData.Readtable, Work & "b.xml")
        Dim back As New DataSet()
        back.ReadXml(Work & "b.xml")
        Assert.Equal(12, back.Tables(0).Rows(2)("logonCount"))
        ExportWriter.WriteTextFile(ExploreAndGetData.Readtable, Work & "c.txt")
        Assert.Contains("Ada Lovelace" & Environment.NewLine & "Alan Turing", File.ReadAllText(Work & "c.txt"))
    End Sub

End Class
