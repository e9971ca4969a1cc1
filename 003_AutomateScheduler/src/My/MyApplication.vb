' Configures the Windows Forms application framework and chooses the main form from the command
' line. The Startup handler stores the last non-empty argument, lowercased, in
' AppSettings.ModeNames.AppReplaceToken, and replaces the AutoScheduler main form with the SMTP
' form when that token is viewsmtp. Unhandled exceptions are logged before the process ends.
Option Strict On
Option Explicit On

Namespace My
Partial Friend Class MyApplication

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Sub New()
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        Me.IsSingleInstance = True
        Me.EnableVisualStyles = True
        Me.SaveMySettingsOnExit = True
        Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
    End Sub

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = My.Forms.AutoScheduler
    End Sub


    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

        ' Each non-empty argument overwrites the token, so only the last one counts; for example,
        ' the arguments x ViewSMTP give viewsmtp.
        For Each commandLineArg As String In My.Application.CommandLineArgs
            If commandLineArg <> "" Then
                AppSettings.ModeNames.AppReplaceToken = commandLineArg.ToLower
            End If
        Next

        Dim SMTPForm As New Global.AutomateScheduler.SMTP()

        If AppSettings.ModeNames.AppReplaceToken = "viewsmtp" Then
            My.Application.MainForm = SMTPForm
        End If
    End Sub

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        ' The exception is written both to the framework log and to FlowLogger before End stops
        ' the process at once.
        My.Application.Log.WriteException(e.Exception, TraceEventType.Critical, "Unhandled Exception.")
        Global.AutomateScheduler.FlowLogger.FlowThis(e.Exception.ToString)
        End
    End Sub


End Class
End Namespace
