Imports System.IO

''' <summary>
''' How the scheduler was started: the last command-line argument, lowercased, is the token. None,
''' or "view", is view mode; "viewsmtp" opens the SMTP settings; anything else names a report's
''' settings file in ScheduledReports beside the exe.
''' </summary>
Public Class AppSettings

    Public Class ModeNames

        Public Shared AppReplaceToken As String = ""

        Public Shared ReadOnly Property Mode As String
            Get
                If AppReplaceToken = "" OrElse AppReplaceToken = "view" Then Return "view"
                If AppReplaceToken = "viewsmtp" Then Return "viewsmtp"
                Return "schedule"
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The report's settings file name, the argument of the task's AlriTro.exe.
    ''' </summary>
    Public Shared JobArgument As String
    Public Shared ConfigPath As String
    Public Shared ConfigFilePathToUse As String

    Public Shared Sub LoadSettings()
        JobArgument = ModeNames.AppReplaceToken
        ConfigPath = Application.StartupPath & "\ScheduledReports\" & JobArgument
        ConfigFilePathToUse = ConfigPath
        If Not File.Exists(ConfigPath) Then AutomateScheduler.FlowLogger.FlowThis(ConfigPath & " could not be found!")
    End Sub

End Class
