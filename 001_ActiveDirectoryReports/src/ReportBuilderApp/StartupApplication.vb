Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Windows.Forms

Namespace ReportBuilderApp
Partial Friend Class StartupApplication

#Region "Event Handlers"

    ''' <summary>
    ''' Application Start Event Handler
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub StartupApplication_Startup(ByVal sender As Object, ByVal e As StartupEventArgs) Handles Me.Startup
        'Log our start state
        Logging.Logger.LogIf(True, Nothing, Nothing, "Startup")
    End Sub

    ''' <summary>
    ''' Handles All Unhandled Exceptions
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub StartupApplication_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs) Handles Me.UnhandledException
        'Force feedback always to be enabled
        My.Settings.SendFeedback = True

        'Log that we have an error
        Logging.Logger.LogIf(True, Nothing, Nothing, "Error")

        'Log the error message
        Logging.Logger.LogIf(True, Nothing, Nothing, e.Exception.Message)

        'Tell any running work to abort
        ActiveDirectoryReports.MainForm.abortAll = True

        'Let user know they had an error
        MessageBox.Show("There was a problem with running ADReportBuilder. Please check the parameters you were using and try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Application Closing Event Handler
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub StartupApplication_Shutdown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shutdown
        'Log that app is closing
        Logging.Logger.LogIf(True, Nothing, Nothing, "Shutdown")
    End Sub

#End Region

End Class
End Namespace
