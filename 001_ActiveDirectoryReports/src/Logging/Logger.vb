' Keeps a shared, in-memory, timestamped log and a list of date records for the rest of the
' program. LogIf either appends a message directly or hands an object to LogDetails, which writes
' a header line only when the name changes and then a line built from one of the object's
' properties, read by late binding.
Namespace Logging
Public Class Logger
    Public Shared LogEntries As New List(Of String)
    Public Shared LastMessage As String
    ''' <summary>
    ''' The dates a filter used: its filter part, the value, the label and the day offset from today.
    ''' </summary>
    Public Shared SureDates As New List(Of Tuple(Of String, String, String, Integer))
    Public Shared Sub LogIf(isMessage As Boolean, primaryName As String, fallbackName As String, value As Object)
        Try
            If Not isMessage Then
                LogDetails(value, primaryName, fallbackName)
            Else
                Dim message As String = CStr(value)
                LogEntries.Add(DateTime.Now.ToString() & Resources2.StringTable.GetString(3968) & message)
            End If
        Catch ex As Exception
            ' A failed cast, or any exception from LogDetails, becomes a log entry instead of
            ' propagating.
            LogEntries.Add(DateTime.Now.ToString() & Resources2.StringTable.GetString(4328) & ex.Message)
        End Try
    End Sub
    Public Shared Sub LogDetails(item As Object, primaryName As String, fallbackName As String)
        ' When flag 400 is set, nothing is logged and LastMessage stays unchanged.
        If Resources2.StringTable.GetFlag(400) Then Return
        Dim name As String = ""
        If Not primaryName = "" Then
            name = primaryName
        Else
            name = fallbackName
        End If
        ' LastMessage starts as Nothing, which VB's = treats as "", so an empty first name writes
        ' no header.
        If Not name = LastMessage Then
            LastMessage = name
            LogEntries.Add(DateTime.Now.ToString() & Resources2.StringTable.GetString(4332) & LastMessage & Resources2.StringTable.GetString(4336))
        End If
        ' The property named by entry 4340 is tested, and the entry logs the one named by 4344
        ' when that test is non-empty, else the one named by 660.
        If CallByName(item, Resources2.StringTable.GetString(4340), CallType.Get) <> "" Then
            LogEntries.Add(CStr(DateTime.Now.ToString() & Resources2.StringTable.GetString(3968) & CallByName(item, Resources2.StringTable.GetString(4344), CallType.Get)))
        Else
            LogEntries.Add(CStr(DateTime.Now.ToString() & Resources2.StringTable.GetString(3968) & CallByName(item, Resources2.StringTable.GetString(660), CallType.Get)))
        End If
    End Sub
    Public Shared Sub AddSureDates(filterPart As String, value As String, label As String, dayOffset As Integer)
        SureDates.Add(Tuple.Create(filterPart, value, label, dayOffset))
    End Sub
End Class
End Namespace
