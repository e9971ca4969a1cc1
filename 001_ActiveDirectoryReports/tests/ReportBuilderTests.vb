Imports System.Drawing
Imports ActiveDirectoryReports
Imports Logging
Imports Resources2

Public Class ReportBuilderTests

    <Fact>
    Public Sub StartOpensMainUIAndLogsStartupAndShutdown()
        Logger.LogEntries.Clear()
        Dim mainUI As MainForm = MyServices.MyServicesHost.Forms.MainUI
        Dim opened As Boolean = False
        ' The Shown handler checks that the form is visible with the grid among its controls, then
        ' closes it, which lets Application.Run return so the asserts can run.
        AddHandler mainUI.Shown, Sub()
                                     opened = mainUI.Visible AndAlso mainUI.Controls.Contains(mainUI.DataGridView1)
                                     mainUI.Close()
                                 End Sub
        ' Run with no arguments must log exactly two entries, startup and then shutdown, each
        ' preceded by entry 3968.
        MyServices.MyServicesHost.Application.Run({})
        Assert.True(opened)
        Assert.Equal(2, Logger.LogEntries.Count)
        Assert.EndsWith(StringTable.GetString(3968) & "Startup", Logger.LogEntries(0))
        Assert.EndsWith(StringTable.GetString(3968) & "Shutdown", Logger.LogEntries(1))
    End Sub

    <Fact>
    Public Sub UnhandledExceptionAbortsLogsAndTellsTheUser()
        Logger.LogEntries.Clear()
        ' Both flags start off, so the asserts show that the handler turned them on.
        MainForm.abortAll = False
        My.Settings.SendFeedback = False
        Dim boxShown As String = Nothing
        ' The error box is modal and blocks the handler, so a 200 ms WinForms timer, ticking
        ' inside the box's message loop, finds the form titled "Error" and closes it.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If form.Text = "Error" Then
                                            boxShown = form.Text
                                            form.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        ' The handler is private to StartupApplication, so it is found by reflection and invoked
        ' on the running application with ExitApplication True and the query's exception.
        Dim handler = GetType(ReportBuilderApp.StartupApplication).GetMethod("StartupApplication_UnhandledException", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        handler.Invoke(MyServices.MyServicesHost.Application, {Nothing, New Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs(True, New InvalidOperationException("query failed"))})
        closer.Stop()
        Assert.Equal("Error", boxShown)
        Assert.True(My.Settings.SendFeedback)
        Assert.True(MainForm.abortAll)
        ' The handler logs the box title "Error" first and the exception's message second.
        Assert.EndsWith("Error", Logger.LogEntries(0))
        Assert.EndsWith("query failed", Logger.LogEntries(1))
    End Sub

    <Fact>
    Public Sub LogDetailsWritesTheHeaderOnceAndAnErrorLineForUnreadableDetails()
        Logger.LogEntries.Clear()
        Logger.LastMessage = Nothing
        ' With True the message itself is logged after entry 3968.
        Logger.LogIf(True, Nothing, Nothing, "plain message")
        Assert.EndsWith(StringTable.GetString(3968) & "plain message", Logger.LogEntries(0))
        ' The detail properties have hidden names, so reading them fails and an error line is logged.
        Logger.LogIf(False, "", "Users", New Object)
        Logger.LogIf(False, "Users", "Other", New Object)
        ' The two detail calls add one header line for Users, between entries 4332 and 4336, and
        ' each adds an error line holding entry 4328, so four entries in all.
        Assert.Equal(4, Logger.LogEntries.Count)
        Assert.EndsWith(StringTable.GetString(4332) & "Users" & StringTable.GetString(4336), Logger.LogEntries(1))
        Assert.Contains(StringTable.GetString(4328), Logger.LogEntries(2))
        Assert.Contains(StringTable.GetString(4328), Logger.LogEntries(3))
    End Sub

    <Fact>
    Public Sub ItemPickerAddsTheFilterOfTheChosenResult()
        ' The picker's results go to AttributeManager's Parameters; it is cleared so only this
        ' test's filters are counted.
        Dim parameters = MyServices.MyServicesHost.Forms.AttributeManager.Parameters
        parameters.Clear()
        Using picker As New ItemPicker.ItemPickerForm()
            picker.Show()
            picker.Button1.PerformClick()
        End Using
        ' Clicking the button with nothing chosen adds no filter.
        Assert.Equal(0, parameters.Count)
        ' Each choice adds one ldap_filter value, in order; the two differ only in bad_attempts=0
        ' against bad_attempts<>0.
        For Each choice As String In {My.Resources.Strings.Successful, My.Resources.Strings.Failure}
            Using picker As New ItemPicker.ItemPickerForm()
                picker.Show()
                picker.ComboBox1.SelectedItem = choice
                picker.Button1.PerformClick()
            End Using
        Next
        Assert.Equal({"(&(action<>0)(type<>1)(type<>2)(bad_attempts=0))", "(&(action<>0)(type<>1)(type<>2)(bad_attempts<>0))"}, parameters.GetValues("ldap_filter"))
    End Sub

    <Fact>
    Public Sub MainGridFormPaintsInTheGridColour()
        ' The grid form takes its background from MainUI's grid, so a distinct colour set here
        ' must fill the corner pixel (5, 5).
        MyServices.MyServicesHost.Forms.MainUI.DataGridView1.BackgroundColor = Color.FromArgb(255, 10, 120, 200)
        Using grid As New DirectorySearchReport.MainGridForm With {.ClientSize = New Size(300, 200)}
            Using picture As New Bitmap(grid.Width, grid.Height)
                grid.DrawToBitmap(picture, New Rectangle(0, 0, grid.Width, grid.Height))
                Assert.Equal(Color.FromArgb(255, 10, 120, 200).ToArgb, picture.GetPixel(5, 5).ToArgb)
                Dim hinted As Boolean = False
                ' Any pixel on the middle row unlike the background shows that something, the hint
                ' lines, is drawn there.
                For x As Integer = 0 To picture.Width - 1
                    If picture.GetPixel(x, picture.Height \ 2).ToArgb <> picture.GetPixel(5, 5).ToArgb Then hinted = True
                Next
                Assert.True(hinted, "the hint lines are drawn across the middle")
            End Using
        End Using
    End Sub

End Class
