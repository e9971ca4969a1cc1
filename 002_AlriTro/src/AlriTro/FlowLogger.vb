Imports System.IO

Namespace AlriTro
''' <summary>
''' Writes each step of a run to the console and to the day's run log under ScheduleAutomation.RunLogPath.
''' </summary>
Public Class FlowLogger

    Public Shared ReadOnly Property RunLogPath As String
        Get
            Return ScheduleAutomation.RunLogPath
        End Get
    End Property

    Public Shared Sub FlowThis(ByVal message As String)
        Dim line As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message
        Console.WriteLine(line)
        Try
            Directory.CreateDirectory(RunLogPath)
            File.AppendAllText(RunLogPath & "\RunLog_" & DateTime.Now.ToString("yyyy-MM-dd") & ".txt", line & Environment.NewLine)
        Catch ex As IOException
            Console.WriteLine(ex.Message)
        End Try
    End Sub

End Class
End Namespace
