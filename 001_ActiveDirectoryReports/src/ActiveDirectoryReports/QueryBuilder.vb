Namespace ActiveDirectoryReports
''' <summary>
''' Builds a report's query; BuildFilterText only creates one.
''' </summary>
Public Class QueryBuilder
End Class
End Namespace
