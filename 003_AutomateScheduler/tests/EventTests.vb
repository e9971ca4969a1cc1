Imports System.Reflection
Imports AutomateScheduler
Imports Microsoft.Win32.TaskScheduler

''' <summary>
''' Each test opens the form with Open, drives it with Click and Raise, then checks three things:
''' the box texts the Answerer recorded, the report file read through Setting, and the task list
''' read through Row.
''' </summary>
Public Class EventTests
    Inherits SchedulerFormTest

    ''' <summary>
    ''' Reads one appSettings key from a report file that the base constructor wrote under
    ''' ScheduledReports, building a new ConfigReader for each read.
    ''' </summary>
    Private Function Setting(ByVal key As String, ByVal report As String) As String
        Return New ConfigReader().GetSetting(key, AppFolder & "ScheduledReports/" & report)
    End Function

    <Fact>
    Public Sub ScheduleButtonStoresTheTabsAndSchedulesThenUpdatesAnEditedTask()
        ' Opening with "daily.config" makes the form work on that report, so its QueryName "daily
        ' users" shows up in the list and in the message text later on.
        Open("daily.config")
        Ctl(Of TextBox)("txttaskname").Text = "Daily"
        Form.TxbSubject.Text = "Users"
        Form.ChkAttachment.Checked = True
        Form.ChkSaveLocations.Checked = True
        Form.ChkSaveLocal.Checked = True
        Form.TxbLocalPath.Text = "/srv/reports"
        Click(Form.ToolStripMenuCsv)
        Click(Form.BtnScheduleTask)
        ' Single also proves that the schedule click showed exactly one box.
        Assert.Equal("Task Added!", Answerer.Messages.Single)
        ' The values are compared in key order; ".csv" comes from the CSV menu clicked just
        ' before, and the checkboxes are stored as the strings "True".
        Assert.Equal({"Users", "True", "True", "/srv/reports", ".csv"}, {"subject", "attach", "SaveLocation", "TxbLocalPath", "ExportFileName"}.Select(Function(key) Setting(key, "daily.config")))
        ' Take(2) gives cells 0 and 1 (name and state), then cells 2, 4 and 5 are added, so cell 3
        ' goes unchecked; "daily users" is the QueryName from the report file.
        Assert.Equal({"Daily", "Ready", "daily users", "True", "True"}, Row("Daily").Take(2).Concat({Row("Daily")(2), Row("Daily")(4), Row("Daily")(5)}))
        ' Restore brings the stored save locations back, on a report start as while a task is edited.
        Dim restoresSaveLocations As System.Action = Sub()
                                                         ' Both fields are cleared first, so the assertions
                                                         ' pass only if Restore reads the values back from
                                                         ' the stored report.
                                                         Form.ChkSaveLocal.Checked = False
                                                         Form.TxbLocalPath.Text = ""
                                                         Click(Form.BtnRestore)
                                                         Assert.True(Form.ChkSaveLocal.Checked)
                                                         Assert.Equal("/srv/reports", Form.TxbLocalPath.Text)
                                                     End Sub
        ' First check: after scheduling and before any edit.
        restoresSaveLocations()

        ' Edit from the list's menu, change the subject, save with the lower button.
        Form.TxbSubject.Text = ""
        ' The subject was just cleared, so the "Users" assertion after Edit shows that it was
        ' reloaded from the task's report.
        Form.TabControl1.SelectTab(Form.TabTaskList)
        SelectRow("Daily")
        Click(Form.ToolStripEdit)
        ' The schedule button's caption marks edit mode; Button3 then saves, and the answer is
        ' "Task Updated!".
        Assert.Equal("Update Task", Form.BtnScheduleTask.Text)
        Assert.Equal("Users", Form.TxbSubject.Text)
        Form.TxbSubject.Text = "All users"
        Click(Form.Button3)
        ' Last, not Single, because the "Task Added!" box is still in Messages.
        Assert.Equal("Task Updated!", Answerer.Messages.Last)
        Assert.Equal("All users", Setting("subject", "daily.config"))
        ' Second check, now while a task is being edited.
        restoresSaveLocations()

        ' The task runs the engine from the program's folder.
        Dim logsBefore As String = RunLogText()
        ' The log text taken before the run lets EngineRan ignore older entries that already name
        ' daily.config.
        SelectRow("Daily")
        Click(Form.ToolStripRun)
        ' EngineRan polls up to 100 times at 100 ms, so the engine has about ten seconds to write
        ' its entry.
        Assert.True(EngineRan(logsBefore, "daily.config"), "AlriTro.exe ran with daily.config")

        ' The SharePoint target goes into the same report file.
        Form.TxbSharepoint.Text = "file:///srv/site"
        Form.TxbSpPath.Text = "/Docs/"
        Click(Form.BtnSetSP)
        ' The target path goes into daily.config under the key SharePoint0Target.
        Assert.Equal("/Docs/", Setting("SharePoint0Target", "daily.config"))
    End Sub

    <Fact>
    Public Sub LinksShowTheReportsTargetsColumnsAndFilters()
        Open("daily.config")
        For Each link As LinkLabel In {Form.LinkViewTargets, Form.LinkViewColumns, Form.LinkViewFilters}
            ' Each link shows one box, and the Answerer records its text in order.
            Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
        Next
        ' The expected texts are the indexed entries joined by new lines: Domain then two bases,
        ' two columns and one filter, which matches the ArrayCount values in the report file.
        Assert.Equal({"example.org" & vbNewLine & "ou=people" & vbNewLine & "ou=staff", "cn" & vbNewLine & "mail", "(sn=*)"}, Answerer.Messages)
    End Sub

    <Fact>
    Public Sub TaskListButtonsActOnTheSelectedTask()
        Open("")
        ' A minimal report file is written under the name "30", the same text as the argument of
        ' the task's action.
        File.WriteAllText(AppFolder & "ScheduledReports/30", "<configuration><appSettings /></configuration>")
        Using service As New TaskService()
            Dim definition As TaskDefinition = service.NewTask()
            definition.Triggers.Add(New DailyTrigger())
            ' A sleep of 30 seconds keeps the task Running long enough for the Running and Stop
            ' checks.
            definition.Actions.Add(New ExecAction("/bin/sleep", "30", AppFolder))
            service.RootFolder.CreateFolder("Elneren", Nothing, False).RegisterTaskDefinition("Sleeper", definition, TaskCreation.CreateOrUpdate, "SYSTEM")
        End Using
        ' Refresh reloads the list so that the newly registered task appears in it.
        Click(Form.ToolStripRefresh)
        SelectRow("Sleeper")
        Click(Form.BtnDisable)
        ' Cell 1 of the row holds the task's state.
        Assert.Equal("Disabled", Row("Sleeper")(1))
        SelectRow("Sleeper")
        Click(Form.ToolStripEnable)
        Assert.Equal("Ready", Row("Sleeper")(1))
        SelectRow("Sleeper")
        Click(Form.ToolStripRun)
        Assert.Equal("Running", Row("Sleeper")(1))
        SelectRow("Sleeper")
        Click(Form.ToolStripStop)
        ' The 200 ms pause gives the stop time to take effect before Refresh reads the state
        ' again.
        Threading.Thread.Sleep(200)
        Click(Form.BtnRefresh)
        Assert.Equal("Ready", Row("Sleeper")(1))
        SelectRow("Sleeper")
        Click(Form.BtnRunSelected)
        SelectRow("Sleeper")
        Click(Form.BtnButton)
        ' OnForm is set before BtnAccount, so the ServiceAccount dialog (not a message box) is
        ' filled in and confirmed rather than closed; the cast would throw for any other form.
        Answerer.OnForm = Sub(dialog)
                              Dim account = CType(dialog, ServiceAccount)
                              account.TxbAccount.Text = "EXAMPLE\ops"
                              account.BtnOK.PerformClick()
                          End Sub
        SelectRow("Sleeper")
        Click(Form.BtnAccount)
        ' Cell 9 shows the run-as account after the task is registered again.
        Assert.Equal("EXAMPLE\ops", Row("Sleeper")(9))
        SelectRow("Sleeper")
        Click(Form.BtnEditSelectedTask)
        Assert.Equal("Sleeper", Ctl(Of TextBox)("txttaskname").Text)
        SelectRow("Sleeper")
        Click(Form.ToolStripDelete)
        Assert.Equal(0, Form.ListView1.Items.Count)
        ' With the list empty, nothing is selected, so Disable answers with the hint box.
        Click(Form.BtnDisable)
        Assert.Equal("Select a task from the list", Answerer.Messages.Last)
    End Sub

    <Fact>
    Public Sub SmallerControlsFollowTheirChoices()
        Open("daily.config")
        ' The file format label is mirrored, so an .HTML export keeps the table colours on.
        Click(Form.ToolStripMenuHtml)
        ' The format label mirrors the chosen export type.
        Assert.Equal(".HTML", Form.lblmimic.Text)
        Form.ChkEnableEmail.Checked = True
        Form.ChkEmbedHtml.Checked = True
        Form.ChkEmbedHtml.Checked = False
        ' PicBlue stays enabled after embedding is turned on and then off again while email is
        ' enabled.
        Assert.True(Form.PicBlue.Enabled)
        ' The pictures pair with the radio buttons: grey selects RadioButton2 and gets a border,
        ' blue selects RadioButton1 and drops it.
        Raise(Form.PicGrey, "OnClick", EventArgs.Empty)
        Assert.True(Form.RadioButton2.Checked)
        Assert.Equal(BorderStyle.FixedSingle, Form.PicGrey.BorderStyle)
        Raise(Form.PicBlue, "OnClick", EventArgs.Empty)
        Assert.True(Form.RadioButton1.Checked)
        Assert.Equal(BorderStyle.None, Form.PicGrey.BorderStyle)
        ' One time only takes the place of the daily, weekly and monthly tabs.
        Form.checkBoxOneTimeOnlyActive.Checked = True
        Assert.False(Form.tabControlMode.Enabled)
        ' ChbEnabled's caption names the active mode.
        Assert.Equal("Enable One Time Task", Form.ChbEnabled.Text)
        Form.checkBoxOneTimeOnlyActive.Checked = False
        Assert.Equal("Enable Daily Task", Form.ChbEnabled.Text)
        ' Reset clears the trigger tabs.
        Form.tabControlMode.SelectedTab = Form.tabPageWeekly
        ' Choosing Weekly and checking Monday gives button4 something to reset.
        Check("checkedListBoxWeeklyDays", "Monday")
        Click(Form.button4)
        Assert.Same(Form.tabPageDaily, Form.tabControlMode.SelectedTab)
        Assert.Empty(Ctl(Of CheckedListBox)("checkedListBoxWeeklyDays").CheckedItems)
        Form.RTxbMessage.Text = "Report: "
        ' The caret is put at the end, so the report's QueryName is inserted after "Report: ".
        Form.RTxbMessage.SelectionStart = Form.RTxbMessage.TextLength
        Click(Form.BtnAddReportINfo)
        Assert.Equal("Report: daily users", Form.RTxbMessage.Text)
        Click(Form.btninfo)
        Assert.StartsWith("If you are specifying a remote folder/share", Answerer.Messages.Last)
        ' Windows' own task scheduler console cannot start here: its error is shown.
        Click(Form.Button2)
        ' The two boxes are btninfo's text and the error from Button2.
        Assert.Equal(2, Answerer.Messages.Count)
        ' The remote folder needs the machine's domain, which Mono does not give.
        Assert.ThrowsAny(Of Exception)(Sub() Click(Form.BtnSetRemotePath))
        Click(Form.BtnViewLog)
        Click(Form.button1)
        ' button1 closes or hides the form, so it is no longer visible.
        Assert.False(Form.Visible)
    End Sub

End Class
