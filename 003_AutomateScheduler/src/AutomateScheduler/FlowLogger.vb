Imports System.IO

Namespace AutomateScheduler
''' <summary>
''' The scheduler's run log: each line goes to the day's log file under RunLogPath.
''' </summary>
Public Class FlowLogger

    Public Shared RunLogPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\AutoScheduler"

    Public Shared Function LogFile() As String
        Return RunLogPath & "\Scheduler_" & DateTime.Now.ToString("yyyy-MM-dd") & ".txt"
    End Function

    Public Shared Sub FlowThis(ByVal message As String)
        Try
            Directory.CreateDirectory(RunLogPath)
            File.AppendAllText(LogFile(), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine)
        Catch ex As IOException
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

End Class
End Namespace
