Imports System.Reflection
Imports AutomateScheduler
Imports Microsoft.Win32.TaskScheduler

Public Class SchedulerTests
    Inherits SchedulerFormTest

    <Fact>
    Public Sub StartsInViewModeOrOnAReport()
        ' Without an argument the form opens on the task list; opened on a report settings file it
        ' goes to the trigger tab, filled from that file.
        Open("")
        Assert.Same(Form.TabTaskList, Form.TabControl1.SelectedTab)
        Assert.False(Form.BtnScheduleTask.Visible)
        Form.Dispose()
        Open("daily.config")
        Assert.Same(Form.TabTaskTrigger, Form.TabControl1.SelectedTab)
        Assert.Equal("daily users", Form.lblreportname.Text)
        Assert.True(Form.ChkEnableEmail.Checked)
        Assert.False(Form.ChkSaveLocations.Checked)
        Assert.Equal("admins@example.org", Form.TxbTo.Text)
        ' Only the shape of the default task name is checked: the prefix, eight digits, then three
        ' pairs of digits.
        Assert.Matches("^Scheduled_AD_Report_\d{8}_\d\d_\d\d_\d\d$", Ctl(Of TextBox)("txttaskname").Text)
        Assert.Equal("daily.config", AppSettings.JobArgument)
    End Sub

    <Fact>
    Public Sub ScheduleListEditRunAndRemoveTasks()
        Open("")
        ' Controls set here stay set for every later Schedule call, so the three tasks share the
        ' start date and time.
        Form.ChbEnabled.Checked = True
        Ctl(Of DateTimePicker)("dateTimePickerStartDate").Value = New Date(2026, 1, 5)
        Ctl(Of DateTimePicker)("dateTimePickerTriggerTime").Value = New Date(2026, 1, 5, 9, 30, 0)
        ' CheckBox2 turns repetition on, ComboBox1 gives its interval and ComboBox2 its duration;
        ' Indefinitely is stored as a zero duration.
        Ctl(Of CheckBox)("CheckBox2").Checked = True
        Form.ComboBox1.SelectedItem = "15 min"
        Form.ComboBox2.SelectedItem = "Indefinitely"
        ' Schedule takes the task name, the report file the task runs and the tab that picks the
        ' trigger kind.
        Schedule("DailyReport", "daily.config", "tabPageDaily")
        Form.ComboBox1.SelectedItem = "1 hour"
        Form.ComboBox2.SelectedItem = "1 day"
        Check("checkedListBoxWeeklyDays", "Monday", "Friday")
        Schedule("WeeklyReport", "weekly.config", "tabPageWeekly")
        ' The monthly task turns repetition off and sets an end date.
        Ctl(Of CheckBox)("CheckBox2").Checked = False
        Form.ChkExpire.Checked = True
        Ctl(Of DateTimePicker)("dateTimePickerEndDate").Value = New Date(2030, 1, 1)
        Check("checkedListBoxMonthlyMonths", "January", "July")
        Check("checkedListBoxMonthlyDays", "15", "Last Day")
        Schedule("MonthlyReport", "monthly.config", "tabPageMonthly")
        Assert.Equal({"Task Added!", "Task Added!", "Task Added!"}, Answerer.Messages)

        ' The tasks are read back through the TaskService itself, not through the form.
        Using service As New TaskService()
            Dim tasks As TaskCollection = service.GetFolder("Elneren").Tasks
            Dim daily = CType(tasks("DailyReport").Definition.Triggers(0), DailyTrigger)
            Assert.Equal(New Date(2026, 1, 5, 9, 30, 0), daily.StartBoundary)
            Assert.Equal({TimeSpan.FromMinutes(15), TimeSpan.Zero}, {daily.Repetition.Interval, daily.Repetition.Duration})
            Dim weekly = CType(tasks("WeeklyReport").Definition.Triggers(0), WeeklyTrigger)
            ' Day flags combine by Or: Monday 2 and Friday 32 give 34.
            Assert.Equal(DaysOfTheWeek.Monday Or DaysOfTheWeek.Friday, weekly.DaysOfWeek)
            Assert.Equal(TimeSpan.FromDays(1), weekly.Repetition.Duration)
            Dim monthly = CType(tasks("MonthlyReport").Definition.Triggers(0), MonthlyTrigger)
            Assert.Equal(MonthsOfTheYear.January Or MonthsOfTheYear.July, monthly.MonthsOfYear)
            ' Last Day is not a day number; it becomes RunOnLastDayOfMonth, which leaves only 15.
            Assert.Equal({15}, monthly.DaysOfMonth)
            Assert.True(monthly.RunOnLastDayOfMonth)
            Assert.Equal(New Date(2030, 1, 1), monthly.EndBoundary)
            Dim action = CType(tasks("MonthlyReport").Definition.Actions(0), ExecAction)
            ' The action runs AlriTro.exe with the report file as its argument, in the application
            ' folder.
            Assert.Equal({"AlriTro.exe", "monthly.config", AppFolder}, {action.Path, action.Arguments, action.WorkingDirectory})
        End Using

        Form.LoadAllTasks()
        Dim weeklyRow As String() = Row("WeeklyReport")
        ' The first three columns are the name, the state and the report name taken from the
        ' report file.
        Assert.Equal({"WeeklyReport", "Ready", "weekly users"}, weeklyRow.Take(3))
        Assert.Contains("Monday, Friday", weeklyRow(3))
        ' Columns four to seven are compared as raw text; the last of them stays empty until the
        ' task has run.
        Assert.Equal({"true", "false", "False", ""}, weeklyRow.Skip(4).Take(4))
        ' Column eight is the next run, so it must lie ahead of now.
        Assert.True(DateTime.Parse(weeklyRow(8)) > DateTime.Now)
        Assert.Equal("SYSTEM", weeklyRow(9))

        ' Edit: the task's trigger comes back into the tabs, and is saved again changed.
        SelectRow("WeeklyReport")
        Invoke("LoadTaskForEdit")
        Assert.Same(Form.tabPageWeekly, Form.tabControlMode.SelectedTab)
        Assert.Equal({"Monday", "Friday"}, Ctl(Of CheckedListBox)("checkedListBoxWeeklyDays").CheckedItems.Cast(Of String))
        Assert.Equal("1 hour", Form.ComboBox1.SelectedItem)
        ' Wednesday is added, so the saved flags become 2 Or 8 Or 32, which is 42.
        Check("checkedListBoxWeeklyDays", "Wednesday")
        ' SetSchedule with True updates the task in place, as the Task Updated! message shows.
        Form.SetSchedule(AppFolder, True)
        Assert.Equal("Task Updated!", Answerer.Messages.Last)
        Using service As New TaskService()
            Dim edited = service.GetFolder("Elneren").Tasks("WeeklyReport")
            Assert.Equal(DaysOfTheWeek.Monday Or DaysOfTheWeek.Wednesday Or DaysOfTheWeek.Friday, CType(edited.Definition.Triggers(0), WeeklyTrigger).DaysOfWeek)
            Assert.Equal("weekly.config", CType(edited.Definition.Actions(0), ExecAction).Arguments)
        End Using

        ' Run: the task's AlriTro.exe really starts, and logs the settings name it was given.
        Form.LoadAllTasks()
        SelectRow("DailyReport")
        ' The log is read before the run so that EngineRan can compare against it.
        Dim logsBefore As String = RunLogText()
        Invoke("RunSelectedTask")
        Assert.True(EngineRan(logsBefore, "daily.config"), "AlriTro.exe ran with daily.config")
        Assert.NotEqual("", Row("DailyReport")(7))

        ' Remove.
        SelectRow("MonthlyReport")
        Invoke("RemoveSelectedTask")
        Assert.DoesNotContain(Form.ListView1.Items.Cast(Of ListViewItem), Function(item) item.Text = "MonthlyReport")
        Using service As New TaskService()
            Assert.Equal(2, service.GetFolder("Elneren").Tasks.Count)
        End Using
    End Sub


    <Fact>
    Public Sub ValidationsStopTheSchedule()
        ' On a fresh form no days or months are checked, so the weekly and monthly schedules stop
        ' with a message and do not throw.
        Open("")
        Schedule("NoDay", "weekly.config", "tabPageWeekly")
        Schedule("NoMonth", "monthly.config", "tabPageMonthly")
        Assert.Equal({"Select Week Day(s)", "Select Month(s)"}, Answerer.Messages)
        Check("checkedListBoxMonthlyMonths", "February")
        ' February with day 30 passes those checks but throws, because February has no 30th day.
        Check("checkedListBoxMonthlyDays", "30")
        Dim shortMonth = Assert.Throws(Of ApplicationException)(Sub() Schedule("BadDay", "monthly.config", "tabPageMonthly"))
        Assert.Equal("One or more days selected is not a valid day for the selected month(s)", shortMonth.Message)
        Ctl(Of CheckBox)("CheckBox2").Checked = True
        Form.ComboBox1.SelectedItem = "1 hour"
        ' An interval of 1 hour with a duration of 30 min is refused, because the interval may not
        ' exceed the duration.
        Form.ComboBox2.SelectedItem = "30 min"
        Dim tooLong = Assert.Throws(Of ApplicationException)(Sub() Schedule("TooLong", "daily.config", "tabPageDaily"))
        Assert.StartsWith("Repetition value must be less than or equal", tooLong.Message)
        Ctl(Of CheckBox)("CheckBox2").Checked = False
        Schedule("Twice", "daily.config", "tabPageDaily")
        Assert.Equal("Task Exists", Assert.ThrowsAny(Of Exception)(Sub() Schedule("Twice", "daily.config", "tabPageDaily")).Message)
        Using service As New TaskService()
            ' Only Twice was stored, so no refused attempt left a task behind; this needs the
            ' Elneren folder to start empty.
            Assert.Equal({"Twice"}, service.GetFolder("Elneren").Tasks.Select(Function(task) task.Name))
        End Using
    End Sub

    <Fact>
    Public Sub ATaskWithoutItsReportIsDisabledAndTheAccountCanChange()
        Open("")
        Schedule("Orphan", "daily.config", "tabPageDaily")
        ' Kept runs weekly.config, so it is unaffected when daily.config is deleted.
        Schedule("Kept", "weekly.config", "tabPageDaily")
        File.Delete(AppFolder & "ScheduledReports/daily.config")
        Form.LoadAllTasks()
        Dim orphan As String() = Row("Orphan")
        ' A task whose report file is gone is listed as Disabled, with n/a in columns four to
        ' nine.
        Assert.Equal("Disabled", orphan(1))
        Assert.Equal(Enumerable.Repeat("n/a", 6), orphan.Skip(4).Take(6))
        ' The account dialog is filled and confirmed as soon as it opens.
        Answerer.OnForm = Sub(dialog)
                              Dim account = CType(dialog, ServiceAccount)
                              account.TxbAccount.Text = "EXAMPLE\reports"
                              account.TxbPassword.Text = "s3cret"
                              account.BtnOK.PerformClick()
                          End Sub
        SelectRow("Kept")
        Invoke("ChangeRunAsAccount")
        ' The new account shows in column nine, and the task now logs on with a password.
        Assert.Equal("EXAMPLE\reports", Row("Kept")(9))
        Using service As New TaskService()
            Assert.Equal(TaskLogonType.Password, service.GetFolder("Elneren").Tasks("Kept").Definition.Principal.LogonType)
        End Using
    End Sub

End Class
