Imports System.DirectoryServices

Namespace AlriTro
''' <summary>
''' Searches the domain with the settings' filter and fills Readtable: a column per attribute, a
''' row per entry; several values of one attribute are joined with "; ".
''' </summary>
Public Class ExploreAndGetData

    Public Shared Readtable As DataTable

    Public Shared Sub Showincosole()
        Readtable = New DataTable()
        For Each attribute As String In AutoEngine.MyAttributes
            Readtable.Columns.Add(attribute, GetType(String))
        Next
        Using searcher As New DirectorySearcher(DomainState.DomainRootElement, AutoEngine.LdapFilter, AutoEngine.MyAttributes.ToArray(), SearchScope.Subtree)
            ' A page size makes the server send every entry, page by page, past its own size limit.
            searcher.PageSize = 1000
            For Each result As SearchResult In searcher.FindAll()
                Dim row As DataRow = Readtable.NewRow()
                For Each attribute As String In AutoEngine.MyAttributes
                    Dim values As New List(Of String)
                    If result.Properties.Contains(attribute) Then
                        For Each value As Object In result.Properties(attribute)
                            values.Add(CStr(value))
                        Next
                    End If
                    row(attribute) = String.Join("; ", values)
                Next
                Readtable.Rows.Add(row)
            Next
        End Using
        Console.WriteLine(String.Join(vbTab, AutoEngine.MyAttributes))
        For Each row As DataRow In Readtable.Rows
            Console.WriteLine(String.Join(vbTab, row.ItemArray))
        Next
        FlowLogger.FlowThis(Readtable.Rows.Count & " Entries Found")
    End Sub

End Class
End Namespace
