' Writes the rows of a DataTable to a file in one of several layouts: a new table created and
' filled through an OLE DB connection, XML with an inline schema, a MIME-wrapped worksheet, a
' bracketed options text, a column-by-column text report, or semicolon-separated values. Each Save
' method stands alone: it takes the table and a target path, and opens and disposes its own
' connection or writer. The private helpers are shared. QuoteName and RemoveCarriageReturns shape
' names for the SQL path, and WriteHeader writes the fixed preamble that SaveTableAsHtml builds
' on. The only side effect on the caller's data is that SaveTableAsXml renames the table it is
' given.
Namespace DataExport
Module TableExporter
    Public IsExportEnabled As Boolean

    ''' <summary>
    ''' Strips every carriage return from the text, one at a time, until IndexOf finds none; line
    ''' feeds are kept, so "A" &amp; vbCrLf &amp; "B" becomes "A" &amp; vbLf &amp; "B".
    ''' </summary>
    Private Function RemoveCarriageReturns(ByVal text As String) As String
        Dim position As Integer = text.IndexOf(value:=ControlChars.Cr)
        Do While position > -1
            text = text.Remove(startIndex:=position, count:=1)
            position = text.IndexOf(value:=ControlChars.Cr)
        Loop
        Return text
    End Function

    ''' <summary>
    ''' Wraps a name in square brackets for the SQL text after deleting every "]" so the name cannot
    ''' close the bracket early; for example, "a]b" becomes "[ab]".
    ''' </summary>
    Private Function QuoteName(ByVal name As String) As String
        Return "[" & name.Replace(oldValue:="]", newValue:="") & "]"
    End Function

    ''' <summary>
    ''' Creates a table named after the DataTable in the target file, then inserts every non-deleted
    ''' row through a data adapter. The create statement, the column list, the "?" placeholders and
    ''' the parameters are all built by looping over table.Columns in the same order, and the
    ''' positional "?" markers depend on that order matching.
    ''' </summary>
    Sub SaveTableToAccess(ByVal table As System.Data.DataTable, ByVal filePath As String)
        Dim createSql As String = "", columnList As String = "", valueList As String = "", columnIndex As Integer
        Using connection As New System.Data.OleDb.OleDbConnection(connectionString:="Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filePath & ";Extended Properties=""Excel 12.0 Xml;IMEX=1;""")
            connection.Open()
            ' The three lists are opened here and grow by one entry per column, each followed by a
            ' separator that is trimmed after the loop.
            createSql = "CREATE TABLE " & QuoteName(name:=table.TableName) & " ("
            columnList = "("
            valueList = "("
            For Each column As System.Data.DataColumn In table.Columns
                createSql += QuoteName(name:=RemoveCarriageReturns(text:=column.ColumnName))
                ' Only the CLR type name picks the column type: the six numeric types map to
                ' NUMBER, Boolean to YesNo, DateTime to DATETIME, and String or any other type to
                ' LONGTEXT.
                Select Case column.DataType.Name
                    Case "Int16", "Int32", "Int64", "Single", "Double", "Decimal"
                        createSql += " NUMBER, "
                    Case "Boolean"
                        createSql += " YesNo, "
                    Case "String"
                        createSql += " LONGTEXT, "
                    Case "DateTime"
                        createSql += " DATETIME, "
                    Case Else
                        createSql += " LONGTEXT, "
                End Select
                columnList += QuoteName(name:=RemoveCarriageReturns(text:=column.ColumnName)) & ", "
                valueList += "?,"
            Next
            ' These trims drop the trailing ", " or "," left by the last column. The trim on
            ' columnList assumes at least one column; with none, it gets a start index of -1 and
            ' throws ArgumentOutOfRangeException.
            createSql = createSql.Remove(startIndex:=createSql.Length - 2, count:=2)
            createSql += ") "
            columnList = columnList.Remove(startIndex:=columnList.Length - 2, count:=2)
            columnList += ") "
            valueList = valueList.Remove(startIndex:=valueList.Length - 1, count:=1)
            valueList += ") "
            Using createCommand As New System.Data.OleDb.OleDbCommand(cmdText:=createSql, connection:=connection)
                createCommand.ExecuteNonQuery()
            End Using
            ' Filling from the freshly created, empty table gives exportSet a table whose columns
            ' carry the names and order of the CREATE statement, and the copy and the parameter
            ' source columns below rely on that.
            Using adapter As New System.Data.OleDb.OleDbDataAdapter(selectCommandText:="SELECT * FROM " & QuoteName(name:=table.TableName) & ";", selectConnection:=connection)
                Using exportSet As New System.Data.DataSet
                    adapter.Fill(dataSet:=exportSet, srcTable:=table.TableName)
                    adapter.InsertCommand = New System.Data.OleDb.OleDbCommand(cmdText:="INSERT INTO " & QuoteName(name:=table.TableName) & " " & columnList & " VALUES " & valueList, connection:=connection)
                    ' The parameter types mirror the mapping used in CREATE TABLE; string and
                    ' fallback parameters get a size of 65536, and the others get 100.
                    For Each column As System.Data.DataColumn In table.Columns
                        Select Case column.DataType.Name
                            Case "Int16", "Int32", "Int64", "Single", "Double", "Decimal"
                                adapter.InsertCommand.Parameters.Add(parameterName:="@" & RemoveCarriageReturns(text:=column.ColumnName), oleDbType:=System.Data.OleDb.OleDbType.Numeric, size:=100, sourceColumn:=RemoveCarriageReturns(text:=column.ColumnName))
                            Case "Boolean"
                                adapter.InsertCommand.Parameters.Add(parameterName:="@" & RemoveCarriageReturns(text:=column.ColumnName), oleDbType:=System.Data.OleDb.OleDbType.Boolean, size:=100, sourceColumn:=RemoveCarriageReturns(text:=column.ColumnName))
                            Case "String"
                                adapter.InsertCommand.Parameters.Add(parameterName:="@" & RemoveCarriageReturns(text:=column.ColumnName), oleDbType:=System.Data.OleDb.OleDbType.Char, size:=65536, sourceColumn:=RemoveCarriageReturns(text:=column.ColumnName))
                            Case "DateTime"
                                adapter.InsertCommand.Parameters.Add(parameterName:="@" & RemoveCarriageReturns(text:=column.ColumnName), oleDbType:=System.Data.OleDb.OleDbType.DBTimeStamp, size:=100, sourceColumn:=RemoveCarriageReturns(text:=column.ColumnName))
                            Case Else
                                adapter.InsertCommand.Parameters.Add(parameterName:="@" & RemoveCarriageReturns(text:=column.ColumnName), oleDbType:=System.Data.OleDb.OleDbType.Char, size:=65536, sourceColumn:=RemoveCarriageReturns(text:=column.ColumnName))
                        End Select
                    Next
                    For Each row As System.Data.DataRow In table.Rows
                        ' This parses as (RowState = Deleted) = False, so rows marked deleted are
                        ' skipped and every other row is copied.
                        If row.RowState = System.Data.DataRowState.Deleted = False Then
                            Dim newRow As System.Data.DataRow = exportSet.Tables.Item(name:=table.TableName).NewRow
                            ' The copy goes by column index, which lines up because the target
                            ' table was created with the columns in table.Columns order.
                            For columnIndex = 0 To table.Columns.Count - 1
                                newRow.Item(columnIndex:=columnIndex) = row.Item(columnIndex:=columnIndex)
                            Next
                            exportSet.Tables.Item(name:=table.TableName).Rows.Add(row:=newRow)
                        End If
                    Next
                    ' Rows added through NewRow and Rows.Add are in the Added state, so Update
                    ' runs the InsertCommand once for each of them.
                    adapter.Update(dataSet:=exportSet, srcTable:=table.TableName)
                    Return
                End Using
            End Using
        End Using
    End Sub

    Sub SaveTableAsXml(ByVal table As System.Data.DataTable, ByVal filePath As String)
        Using writer As System.Xml.XmlTextWriter = New System.Xml.XmlTextWriter(filename:=filePath, encoding:=System.Text.Encoding.UTF8)
            writer.WriteStartDocument()
            ' The caller's table is renamed to "data" and keeps that name after the method
            ' returns, so the XML root content always uses that element name.
            table.TableName = "data"
            ' WriteSchema puts the table's schema inline ahead of the rows, so the file can be
            ' read back with column types intact.
            table.WriteXml(writer:=writer, mode:=System.Data.XmlWriteMode.WriteSchema)
            writer.WriteEndDocument()
            writer.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Writes a MIME multipart preamble made of three parts. Each part has a "--boundary" line,
    ''' text/xml base64 headers, a Content-Location, a blank line and one base64 body line. A
    ''' closing "--boundary--" and blank lines follow. The bodies are fixed strings and carry no
    ''' table data.
    ''' </summary>
    Private Sub WriteHeader(ByVal writer As System.IO.StreamWriter)
        writer.WriteLine(value:="MIME-Version: 1.0")
        writer.WriteLine(value:="X-Document-Type: Workbook")
        writer.WriteLine(value:="--boundary")
        writer.WriteLine(value:="Content-Type: text/xml; charset=utf-8")
        writer.WriteLine(value:="Content-Transfer-Encoding: base64")
        writer.WriteLine(value:="Content-Location: file:///C:/Workbook.xml")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="PD94bWwgdmVyc2lvbj0iMS4wIj8+DQo8TVNPZmZpY2VBcHBsaWNhdGlvbiB4bWxucz0idXJuOnNjaGVtYXMtbWljcm9zb2Z0LWNvbTpvZmZpY2U6c3ByZWFkc2hlZXQiIHhtbG5zOnNwPSJodHRwOi8vc2NoZW1hcy5taWNyb3NvZnQuY29tL3NoYXJlcG9pbnQvIi8+")
        writer.WriteLine(value:="--boundary")
        writer.WriteLine(value:="Content-Type: text/xml; charset=utf-8")
        writer.WriteLine(value:="Content-Transfer-Encoding: base64")
        writer.WriteLine(value:="Content-Location: file:///C:/styles.xml")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="PD94bWwgdmVyc2lvbj0iMS4wIj8+DQo8c3R5bGVzc2hlZXQgeG1sbnM9InVybjpzY2hlbWFzLW1pY3Jvc29mdC1jb206b2ZmaWNlOnNwcmVhZHNoZWV0IiB4bWxuczpzcD0iaHR0cDovL3NjaGVtYXMubWljcm9zb2Z0LmNvbS9zaGFyZXBvaW50LyI+DQogICAgIDxmb250cz4NCiAgICAgICAgPGZvbnQ+DQogICAgICAgICAgICA8c2l6ZSB2YWw9IjExIi8+DQogICAgICAgICAgICA8Y29sb3IgdGhlbWU9IjEiLz4NCiAgICAgICAgICAgIDxuYW1lIHZhbD0iQ2FsaWJyaSIvPg0KICAgICAgICAgICAgPGZhbWlseSB2YWw9IjIiLz4NCiAgICAgICAgICAgIDxzY2hlbWUgdmFsPSJtaW5vciIvPg0KICAgICAgICA8L2ZvbnQ+DQogICAgPC9mb250cz4NCiAgICAgPGZpbGxzPg0KICAgICAgICA8ZmlsbD4NCiAgICAgICAgICAgIDxwYXR0ZXJuRmlsbCBwYXR0ZXJuVHlwZT0ibm9uZSIvPg0KICAgICAgICA8L2ZpbGw+DQogICAgIDwvZmlsbHM+DQogICAgIDxib3JkZXJzPg0KICAgICAgICA8Ym9yZGVyPg0KICAgICAgICAgICAgPGxlZnQvPg0KICAgICAgICAgICAgPHJpZ2h0Lz4NCiAgICAgICAgICAgIDx0b3AvPg0KICAgICAgICAgICAgPGJvdHRvbS8+DQogICAgICAgICAgICA8ZGlhZ29uYWwvPg0KICAgICAgICA8L2JvcmRlcj4NCiAgICAgPC9ib3JkZXJzPg0KICAgICA8Y2VsbFhmcz4NCiAgICAgICAgPHhmIG51bUZtdElkPSIwIiBmb250SWQ9IjAiIGZpbGxJZD0iMCIgYm9yZGVySWQ9IjAiIGFwcGx5TnVtYmVyRm9ybWF0PSIwIiBhcHBseUNlbGxTdHlsZT0iMCIvPg0KICAgPC9jZWxsWGZzPg0KICAgICA8Y2VsbFN0eWxlcyBjb3VudD0iMSI+DQogICAgICAgIDxjZWxsU3R5bGUgeGZJZD0iMCIvPg0KICAgIDwvY2VsbFN0eWxlcz4NCjwvc3R5bGVzc2hlZXQ+")
        writer.WriteLine(value:="--boundary")
        writer.WriteLine(value:="Content-Type: text/xml; charset=utf-8")
        writer.WriteLine(value:="Content-Transfer-Encoding: base64")
        writer.WriteLine(value:="Content-Location: file:///C:/sheet001.xml")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="PD94bWwgdmVyc2lvbj0iMS4wIj8+DQo8d29ya3NoZWV0IHhtbG5zPSJ1cm46c2NoZW1hcy1taWNyb3NvZnQtY29tOm9mZmljZTpzcHJlYWRzaGVldCIgeG1sbnM6c3A9Imh0dHA6Ly9zY2hlbWFzLm1pY3Jvc29mdC5jb20vc2hhcmVwb2ludC8iPg0KPHNoZWV0RGF0YT4=")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="--boundary--")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="")
        writer.WriteLine(value:="")
    End Sub

    ''' <summary>
    ''' After the fixed preamble, it writes a header row of column names and then one row per
    ''' DataRow, with every cell typed as String. Finally it closes the sheet elements and adds a
    ''' final "--boundary--" marker.
    ''' </summary>
    Sub SaveTableAsHtml(ByVal table As System.Data.DataTable, ByVal filePath As String)
        Using writer As New System.IO.StreamWriter(path:=filePath)
            WriteHeader(writer:=writer)
            writer.WriteLine(value:="<Row>")
            For Each column As System.Data.DataColumn In table.Columns
                ' SecurityElement.Escape turns <, >, &, quotes and apostrophes into XML entities,
                ' so names and values cannot break the element markup.
                writer.WriteLine(value:="<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(column.ColumnName) & "</Data></Cell>")
            Next
            writer.WriteLine(value:="</Row>")
            For Each row As System.Data.DataRow In table.Rows
                writer.WriteLine(value:="<Row>")
                For Each column As System.Data.DataColumn In table.Columns
                    writer.WriteLine(value:="<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(row.Item(column:=column).ToString) & "</Data></Cell>")
                Next
                writer.WriteLine(value:="</Row>")
            Next
            writer.WriteLine(value:="</sheetData>")
            writer.WriteLine(value:="</worksheet>")
            writer.WriteLine(value:="--boundary--")
            writer.WriteLine(value:="")
        End Using
    End Sub

    ''' <summary>
    ''' Writes an [Options] block describing a semicolon-delimited, UTF-8 text without a header row.
    ''' Then it writes one "Col" line per column name and, for each row, a style separator line
    ''' followed by one "Col" line per value. Names and values are written without escaping.
    ''' </summary>
    Sub SaveTableAsStyledHtml(ByVal table As System.Data.DataTable, ByVal filePath As String)
        Dim headerStyle As String = "[Header]", alternateStyle As String = "[Header_Numbers]", dataStyle As String = "[Data]"
        Using writer As New System.IO.StreamWriter(path:=filePath)
            writer.WriteLine(value:="[Options]")
            writer.WriteLine(value:="Format=Delimited(;)")
            writer.WriteLine(value:="DecimalSymbol=.")
            writer.WriteLine(value:="ColNameHeader=False")
            writer.WriteLine(value:="MaxScanRows=0")
            writer.WriteLine(value:="CharSet=utf-8")
            writer.WriteLine(value:="<Row>")
            For Each column As System.Data.DataColumn In table.Columns
                writer.WriteLine(value:="Col" & headerStyle & "=" & column.ColumnName & "</Data></Cell>")
            Next
            writer.WriteLine(value:="</Row>")
            ' The separator style alternates, starting with the first row, so rows 1, 3 and 5 get
            ' "[Header_Numbers]" and rows 2 and 4 get "[Data]".
            Dim useAlternate As Boolean = True
            For Each row As System.Data.DataRow In table.Rows
                If useAlternate = True Then
                    writer.WriteLine(value:="Separator=;" & alternateStyle & "")
                    useAlternate = False
                Else
                    writer.WriteLine(value:="Separator=;" & dataStyle & "")
                    useAlternate = True
                End If
                For Each column As System.Data.DataColumn In table.Columns
                    writer.WriteLine(value:="Col" & row.Item(column:=column).ToString & "</Data></Cell>")
                Next
                writer.WriteLine(value:="</Row>")
            Next
            writer.WriteLine(value:="</sheetData>")
            writer.WriteLine(value:="--boundary--")
            writer.WriteLine(value:="")
        End Using
    End Sub

    ''' <summary>
    ''' Lays the table out column by column rather than row by row: a title with the current local
    ''' time and a 100-dash rule come first. For each column there is a blank line, the column name,
    ''' a 100-character "=" underline and then that column's value from every row, one per line.
    ''' </summary>
    Sub SaveTableAsTextReport(ByVal table As System.Data.DataTable, ByVal filePath As String)
        Using writer As New System.IO.StreamWriter(path:=filePath)
            writer.WriteLine(value:="AD-Metadata " & DateTime.Now.ToString)
            For dashIndex As Integer = 0 To 100 - 1
                writer.Write(value:="-")
            Next
            writer.WriteLine(value:="")
            For Each column As System.Data.DataColumn In table.Columns
                writer.WriteLine(value:="")
                writer.WriteLine(value:=column.ColumnName)
                For underlineIndex As Integer = 0 To 100 - 1
                    writer.Write(value:="=")
                Next
                writer.WriteLine("")
                For Each row As System.Data.DataRow In table.Rows
                    writer.WriteLine(value:=row.Item(column:=column).ToString)
                Next
            Next
            ' The closing 100-dash rule is written with Write only, so the file ends without a
            ' trailing line break.
            For closingIndex As Integer = 0 To 100 - 1
                writer.Write(value:="-")
            Next
            writer.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Writes one line per row with values separated by ";" and no header line. Dates use the
    ''' installed UI culture's sortable pattern (year-month-day with a "T" before the time), and
    ''' DBNull is written as an empty string through ToString.
    ''' </summary>
    Sub SaveTableAsCsv(ByVal table As System.Data.DataTable, ByVal filePath As String)
        Using writer As New System.IO.StreamWriter(path:=filePath)
            For Each row As System.Data.DataRow In table.Rows
                For Each column As System.Data.DataColumn In table.Columns
                    ' The check is on the runtime type of the value, so a DBNull in a date column
                    ' falls through to the text branch and is written as empty.
                    If row.Item(column:=column).[GetType] Is GetType(Date) Then
                        writer.Write(value:=CDate(row.Item(column:=column)).ToString(format:=My.Computer.Info.InstalledUICulture.DateTimeFormat.SortableDateTimePattern))
                    Else
                        Dim cellText As String = row.Item(column:=column).ToString
                        ' Only values that contain the separator, a quote or a line break are wrapped
                        ' in quotes, and their quotes are doubled.
                        If cellText.Contains(value:=";") OrElse cellText.Contains(value:="""") OrElse cellText.Contains(value:=vbLf) OrElse cellText.Contains(value:=vbCr) Then
                            writer.Write(value:="""" & cellText.Replace(oldValue:="""", newValue:="""""") & """")
                        Else
                            writer.Write(value:=row.Item(column:=column).ToString)
                        End If
                    End If
                    ' A separator goes only between columns; with three columns, ordinals 0 and 1
                    ' are followed by ";" and ordinal 2 is not.
                    If column.Ordinal + 1 < table.Columns.Count Then
                        writer.Write(value:=";")
                    End If
                Next
                writer.WriteLine()
            Next
            writer.Close()
        End Using
    End Sub

End Module
End Namespace
