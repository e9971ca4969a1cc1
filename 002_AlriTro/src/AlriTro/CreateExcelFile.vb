Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet

Namespace AlriTro
''' <summary>
''' Writes a table as an .xlsx workbook of one sheet: a header row of column names, then a row per
''' table row, every value as text.
''' </summary>
Public Class CreateExcelFile

    ''' <summary>
    ''' Disposing the package at the end of the Using block writes it to path; between, the
    ''' workbook, one worksheet part and the sheet entry pointing to it are built.
    ''' </summary>
    Public Shared Sub CreateExcelDocument(ByVal table As System.Data.DataTable, ByVal path As String)
        Using document As SpreadsheetDocument = SpreadsheetDocument.Create(path, SpreadsheetDocumentType.Workbook)
            Dim workbookPart As WorkbookPart = document.AddWorkbookPart()
            workbookPart.Workbook = New Workbook()
            Dim sheetPart As WorksheetPart = workbookPart.AddNewPart(Of WorksheetPart)()
            Dim data As New SheetData()
            Dim header As New Row()
            For Each column As System.Data.DataColumn In table.Columns
                header.Append(TextCell(column.ColumnName))
            Next
            data.Append(header)
            For Each tableRow As System.Data.DataRow In table.Rows
                Dim sheetRow As New Row()
                For Each value As Object In tableRow.ItemArray
                    ' DBNull.ToString gives an empty string, so a missing value becomes an empty
                    ' text cell.
                    sheetRow.Append(TextCell(value.ToString))
                Next
                data.Append(sheetRow)
            Next
            sheetPart.Worksheet = New Worksheet(data)
            ' An empty TableName falls back to Sheet1, since every sheet needs a name.
            Dim sheetName As String = If(table.TableName = "", "Sheet1", table.TableName)
            ' The sheet entry ties the workbook to the worksheet part through the relationship id
            ' from GetIdOfPart; SheetId 1 marks the only sheet.
            workbookPart.Workbook.AppendChild(New Sheets(New Sheet() With {.Id = workbookPart.GetIdOfPart(sheetPart), .SheetId = 1UI, .Name = sheetName}))
            workbookPart.Workbook.Save()
        End Using
    End Sub

    ''' <summary>
    ''' Inline strings keep each text inside its cell, so no shared string table part is written.
    ''' </summary>
    Private Shared Function TextCell(ByVal text As String) As Cell
        Return New Cell(New InlineString(New Text(text))) With {.DataType = CellValues.InlineString}
    End Function

End Class
End Namespace
