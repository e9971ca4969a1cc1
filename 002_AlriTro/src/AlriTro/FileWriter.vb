Imports System.IO

Namespace AlriTro
''' <summary>
''' The engine's XML and text files; the table formats are the report builder's own.
''' </summary>
Public Class FileWriter

    Public Shared Sub WriteXMLFile(ByVal table As DataTable, ByVal path As String)
        DataExport.TableExporter.SaveTableAsXml(table, path)
    End Sub

    Public Shared Sub WriteTextFile(ByVal table As DataTable, ByVal path As String)
        DataExport.TableExporter.SaveTableAsTextReport(table, path)
    End Sub

    Public Shared Sub WriteTextFile(ByVal path As String, ByVal text As String)
        File.WriteAllText(path, text)
    End Sub

    ''' <summary>
    ''' The body text first, then the table's rows as XML.
    ''' </summary>
    Public Shared Sub WriteXMLbodyFile(ByVal table As DataTable, ByVal path As String, ByVal body As String)
        Using writer As New StreamWriter(path)
            writer.WriteLine(body)
            table.WriteXml(writer, XmlWriteMode.IgnoreSchema)
        End Using
    End Sub

End Class

Public Class ExportToFormat

    Public Sub ExportTableToCSV(ByVal path As String, ByVal table As DataTable)
        DataExport.TableExporter.SaveTableAsCsv(table, path)
    End Sub

End Class
End Namespace
