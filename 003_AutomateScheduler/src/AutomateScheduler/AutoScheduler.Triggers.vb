' Builds Task Scheduler triggers from the form's controls and fills the task list view with the
' tasks in the Elneren folder. Each trigger method takes a trigger object from the caller and a
' time of day. It sets the start from the start-date picker, adds the recurrence fields for its
' trigger type, and optionally adds a repetition pattern read from the two combo boxes and an end
' date. It then returns the same object. The Set/Get pairs translate between TimeSpan values and
' combo box texts, so their text lists must match exactly. On load, the form either shows a
' read-only task list ("view" mode) or prepares the scheduling tabs from the configuration file.
Imports Microsoft.Win32.TaskScheduler
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.DirectoryServices.ActiveDirectory
Imports System.Net.Mail
Imports System.IO
Imports System.Threading

Namespace AutomateScheduler
Partial Public Class AutoScheduler
    Inherits Form

    ''' <summary>
    ''' Sets only StartBoundary and returns the caller's own object, modified in place. A picker
    ''' date plus a TriggerTime of 14:30 gives 14:30 on that day.
    ''' </summary>
    Public Function OneTimetrigger(ByVal trigger As TimeTrigger, ByVal TriggerTime As TimeSpan) As TimeTrigger
        Dim ReTrigger As TimeTrigger = Nothing
        ' Date drops the picker's time of day, so the hour comes only from TriggerTime; without
        ' it, the picker's clock time would be added to the trigger time.
        trigger.StartBoundary = dateTimePickerStartDate.Value.Date + TriggerTime
        Return trigger
    End Function

    Public Function DailyTrigger(ByVal trigger As DailyTrigger, ByVal TriggerTime As TimeSpan) As DailyTrigger
        Dim ReTrigger As DailyTrigger = Nothing
        trigger.StartBoundary = dateTimePickerStartDate.Value.Date + TriggerTime
        Dim rInterval As TimeSpan
        ' Repetition is applied only when CheckBox2 is checked. A zero duration ("Indefinitely")
        ' repeats without end; if the interval exceeds any other duration, an ApplicationException
        ' is thrown after StartBoundary and Repetition have already been written to the caller's
        ' trigger.
        If (CheckBox2.Checked = True) Then
            trigger.Repetition.Interval = RepeaterGet()
            trigger.Repetition.Duration = DurationGet()
            rInterval = trigger.Repetition.Interval
            If (rInterval <= trigger.Repetition.Duration OrElse trigger.Repetition.Duration = TimeSpan.Zero) Then

            Else
                Throw New ApplicationException("Repetition value must be less than or equal to the duration")
            End If
        End If

        ' The numeric up-down's value is narrowed implicitly; a value of 2 runs the task every
        ' second day.
        trigger.DaysInterval = numericUpDownDaily.Value


        If (ChkExpire.Checked = True) Then
            ' Only the date part is used, so the trigger ends at midnight at the start of the
            ' chosen end date, not at its end.
            trigger.EndBoundary = dateTimePickerEndDate.Value.Date
        End If

        Return trigger
    End Function

    Public Function WeeklyTrigger(ByVal trigger As WeeklyTrigger, ByVal TriggerTime As TimeSpan) As WeeklyTrigger
        Dim ReTrigger As WeeklyTrigger = Nothing
        trigger.StartBoundary = dateTimePickerStartDate.Value.Date + TriggerTime
        ' Nothing for an Integer is 0, so no checked days leaves an empty day mask.
        Dim daysWeek As Integer = Nothing
        ' DayOfWeek maps each list text to a flag value; summing the checked ones builds the bit
        ' mask. If the map holds the DaysOfTheWeek values, Monday (2) plus Wednesday (8) gives 10.
        ' Addition matches a bitwise Or only while each key has its own distinct bit.
        For Each dow As KeyValuePair(Of String, Integer) In DayOfWeek

            ' The list items must equal the dictionary keys exactly, or a checked day is silently
            ' ignored.
            If checkedListBoxWeeklyDays.CheckedItems.Contains(dow.Key) Then
                daysWeek = daysWeek + dow.Value

            End If
        Next
        ' With nothing checked, the cast yields 0, meaning no days.
        trigger.DaysOfWeek = CType(daysWeek, DaysOfTheWeek)
        Dim rInterval As TimeSpan
        Dim duration As TimeSpan
        ' Same rule as the daily trigger: the repetition values are written to the trigger before
        ' they are checked, so the caller's object is already changed when the exception is
        ' raised.
        If (CheckBox2.Checked = True) Then
            trigger.Repetition.Interval = RepeaterGet()
            trigger.Repetition.Duration = DurationGet()
            rInterval = trigger.Repetition.Interval
            duration = trigger.Repetition.Duration
            ' An interval of 1 hour with a duration of 30 min throws; 15 min with "Indefinitely"
            ' (zero duration) passes, because zero means no limit.
            If (rInterval <= duration OrElse duration = TimeSpan.Zero) Then

            Else
                Throw New ApplicationException("Repetition value must be less than or equal to the duration")
            End If
        End If
        ' Implicit narrowing of the numeric value; 1 runs every week, 3 runs every third week.
        trigger.WeeksInterval = NumericweekUpDown.Value


        If (ChkExpire.Checked = True) Then
            trigger.EndBoundary = dateTimePickerEndDate.Value.Date
        End If


        Return trigger

    End Function

    Public Function MonthlyTrigger(ByVal trigger As MonthlyTrigger, ByVal TriggerTime As TimeSpan) As MonthlyTrigger
        Dim ReTrigger As MonthlyTrigger = Nothing
        trigger.StartBoundary = dateTimePickerStartDate.Value.Date + TriggerTime


        ' Month flags are summed the same way as the weekday flags, using the MonthsOfTheYear
        ' dictionary.
        Dim monthsOfYear As Integer = Nothing
        For Each moy As KeyValuePair(Of String, Integer) In MonthsOfTheYear
            If (checkedListBoxMonthlyMonths.CheckedItems.Contains(moy.Key)) Then
                monthsOfYear = monthsOfYear + moy.Value
            End If
        Next moy

        ' The Integer sum is converted implicitly to the trigger's month flag type; no checked
        ' months gives 0.
        trigger.MonthsOfYear = monthsOfYear

        ' Day numbers are matched by their text, so the list must hold the items "1" to "31" as
        ' plain strings.
        Dim days As New List(Of Integer)
        For i As Integer = 1 To 31
            If (checkedListBoxMonthlyDays.CheckedItems.Contains(i.ToString())) Then
                days.Add(i)
            End If
        Next
        ' "Last Day" is kept out of DaysOfMonth and sets a separate flag, so days 28 to 31 need
        ' not be guessed per month. If only "Last Day" is checked, the day array below is empty.
        If (checkedListBoxMonthlyDays.CheckedItems.Contains("Last Day")) Then
            trigger.RunOnLastDayOfMonth = True
        End If

        ' Checked 1 and 15 give the array {1, 15}; the order follows the loop, not the order in
        ' which items were checked.
        trigger.DaysOfMonth = days.ToArray()

        Dim rInterval As TimeSpan
        Dim duration As TimeSpan
        If (CheckBox2.Checked = True) Then
            trigger.Repetition.Interval = RepeaterGet()
            trigger.Repetition.Duration = DurationGet()
            rInterval = trigger.Repetition.Interval
            duration = trigger.Repetition.Duration
            If (rInterval <= duration OrElse duration = TimeSpan.Zero) Then

            Else
                Throw New ApplicationException("Repetition value must be less than or equal to the duration")
            End If
        End If


        If (ChkExpire.Checked = True) Then
            trigger.EndBoundary = dateTimePickerEndDate.Value.Date
        End If

        Return trigger

    End Function

    Public Function MonthlyDOWTrigger(ByVal trigger As MonthlyDOWTrigger, ByVal TriggerTime As TimeSpan) As MonthlyDOWTrigger
        Dim ReTrigger As MonthlyDOWTrigger = Nothing
        trigger.StartBoundary = dateTimePickerStartDate.Value.Date + TriggerTime


        Dim monthsOfYear As Integer = Nothing
        For Each moy As KeyValuePair(Of String, Integer) In MonthsOfTheYear
            If (checkedListBoxMonthlyMonths.CheckedItems.Contains(moy.Key)) Then
                monthsOfYear = monthsOfYear + moy.Value
            End If
        Next moy

        trigger.MonthsOfYear = monthsOfYear

        ' Week occurrences are summed as flags from WeekOccurrence, so checking two occurrences
        ' combines their bits into one WhichWeek value.
        Dim weekNumber As Integer = Nothing
        For Each weekno As KeyValuePair(Of String, Integer) In WeekOccurrence
            If (checkedListBoxMonthlyWeekNumber.CheckedItems.Contains(weekno.Key)) Then
                weekNumber = weekNumber + weekno.Value
            End If
        Next weekno

        trigger.WeeksOfMonth = CType(weekNumber, WhichWeek)


        ' Reuses the DayOfWeek map but reads from the monthly weekday list, so both lists must use
        ' the same item texts.
        Dim daysWeek As Integer = Nothing
        For Each dow As KeyValuePair(Of String, Integer) In DayOfWeek

            If checkedListBoxMonthlyWeekDay.CheckedItems.Contains(dow.Key) Then
                daysWeek = daysWeek + dow.Value

            End If
        Next
        trigger.DaysOfWeek = CType(daysWeek, DaysOfTheWeek)

        Dim rInterval As TimeSpan
        Dim duration As TimeSpan
        ' Same repetition check as the other trigger types: an interval longer than a nonzero
        ' duration throws after the fields are set.
        If (CheckBox2.Checked = True) Then
            trigger.Repetition.Interval = RepeaterGet()
            trigger.Repetition.Duration = DurationGet()
            rInterval = trigger.Repetition.Interval
            duration = trigger.Repetition.Duration
            If (rInterval <= duration OrElse duration = TimeSpan.Zero) Then

            Else
                Throw New ApplicationException("Repetition value must be less than or equal to the duration")
            End If
        End If


        If (ChkExpire.Checked = True) Then
            trigger.EndBoundary = dateTimePickerEndDate.Value.Date
        End If

        Return trigger
    End Function

    ''' <summary>
    ''' Selects the ComboBox2 text for a duration, the reverse of DurationGet. A value without a
    ''' preset text is added as a new item in TimeSpan.ToString form (2 hours becomes "02:00:00"),
    ''' which DurationGet parses back. Each call with such a value adds another item.
    ''' </summary>
    Public Sub DurationSet(ByVal ts As TimeSpan)
        Dim ReDur As TimeSpan = Nothing


        ' Select Case compares the TimeSpans by value, so TimeSpan.FromMinutes(60) matches the "1
        ' hour" case.
        Select Case ts

            Case TimeSpan.Zero
                Me.ComboBox2.SelectedItem = "Indefinitely"
            Case TimeSpan.FromMinutes(15)
                Me.ComboBox2.SelectedItem = "15 min"
            Case TimeSpan.FromMinutes(30)
                Me.ComboBox2.SelectedItem = "30 min"
            Case TimeSpan.FromMinutes(45)
                Me.ComboBox2.SelectedItem = "45 min"
            Case TimeSpan.FromHours(1)
                Me.ComboBox2.SelectedItem = "1 hour"
            Case TimeSpan.FromDays(1)
                Me.ComboBox2.SelectedItem = "1 day"
            Case Else
                Me.ComboBox2.Items.Add(ts.ToString)
                Me.ComboBox2.SelectedItem = ts.ToString
        End Select

    End Sub

    ''' <summary>
    ''' Turns the selected ComboBox2 text into the repetition duration used by the trigger methods.
    ''' "Indefinitely" yields zero, which those methods accept as no limit.
    ''' </summary>
    Public Function DurationGet() As TimeSpan
        Dim ReDur As TimeSpan = Nothing

        Select Case Me.ComboBox2.SelectedItem
            Case "Indefinitely"
                ReDur = TimeSpan.Zero
            Case "15 min"
                ReDur = TimeSpan.FromMinutes(15)
            Case "30 min"
                ReDur = TimeSpan.FromMinutes(30)
            Case "45 min"
                ReDur = TimeSpan.FromMinutes(45)
            Case "1 hour"
                ReDur = TimeSpan.FromHours(1)
            Case "1 day"
                ReDur = TimeSpan.FromDays(1)
            ' Any other text, such as an item added by DurationSet, goes through TimeSpan.Parse.
            ' With no selection, CStr yields Nothing and Parse raises an exception.
            Case Else
                Dim TS = CStr(ComboBox2.SelectedItem)
                ReDur = TimeSpan.Parse(TS)
        End Select
        Return ReDur
    End Function

    ''' <summary>
    ''' Mirror of DurationSet for the repetition interval in ComboBox1. Zero selects the empty text
    ''' rather than a preset.
    ''' </summary>
    Public Sub RepeaterSet(ByVal ts As TimeSpan)

        Select Case ts
            Case TimeSpan.FromMinutes(1)
                Me.ComboBox1.SelectedItem = "1 min"
            Case TimeSpan.FromMinutes(5)
                Me.ComboBox1.SelectedItem = "5 min"
            Case TimeSpan.FromMinutes(10)
                Me.ComboBox1.SelectedItem = "10 min"
            Case TimeSpan.FromMinutes(15)
                Me.ComboBox1.SelectedItem = "15 min"
            Case TimeSpan.FromMinutes(30)
                Me.ComboBox1.SelectedItem = "30 min"
            Case TimeSpan.FromMinutes(45)
                Me.ComboBox1.SelectedItem = "45 min"
            Case TimeSpan.FromHours(1)
                Me.ComboBox1.SelectedItem = "1 hour"
            Case TimeSpan.Zero
                Me.ComboBox1.SelectedItem = ""
            ' Unknown intervals are appended in "hh:mm:ss" form so RepeaterGet can parse them.
            ' Repeated calls append duplicates.
            Case Else
                Me.ComboBox1.Items.Add(ts.ToString)
                Me.ComboBox1.SelectedItem = ts.ToString
        End Select

    End Sub

    ''' <summary>
    ''' Reads the repetition interval that the trigger methods compare against the duration. There
    ''' is no zero preset here: the empty text set by RepeaterSet reaches TimeSpan.Parse, which
    ''' raises a FormatException.
    ''' </summary>
    Public Function RepeaterGet() As TimeSpan
        Dim ReRep As TimeSpan = Nothing

        Select Case Me.ComboBox1.SelectedItem
            Case "1 min"
                ReRep = TimeSpan.FromMinutes(1)
            Case "5 min"
                ReRep = TimeSpan.FromMinutes(5)
            Case "10 min"
                ReRep = TimeSpan.FromMinutes(10)
            Case "15 min"
                ReRep = TimeSpan.FromMinutes(15)
            Case "30 min"
                ReRep = TimeSpan.FromMinutes(30)
            Case "45 min"
                ReRep = TimeSpan.FromMinutes(45)
            Case "1 hour"
                ReRep = TimeSpan.FromHours(1)
            Case Else
                Dim TS = CStr(Me.ComboBox1.SelectedItem)
                ReRep = TimeSpan.Parse(TS)
        End Select
        Return ReRep
    End Function


    ''' <summary>
    ''' The account name is taken from the computer's Active Directory domain. GetComputerDomain
    ''' throws when the machine is not joined to a domain, so in that case the dialog is never
    ''' shown.
    ''' </summary>
    Private Sub BrowseRemoteLocation(sender As Object, e As EventArgs) Handles BtnSetRemotePath.Click

        Dim accountname = System.DirectoryServices.ActiveDirectory.Domain.GetComputerDomain().Name + "\" + System.Environment.MachineName
        MsgBox("If you are specifying a remote folder/share, make sure that the computer account: " + accountname + " has read/write access to that folder", MsgBoxStyle.Information)
        Using flbr As FolderBrowserDialog = New FolderBrowserDialog()
            flbr.RootFolder = Environment.SpecialFolder.MyComputer
            flbr.Description = "Save Report Location"
            ' Remotefileurl changes only on OK; cancelling keeps the previously chosen path.
            If flbr.ShowDialog() = DialogResult.OK Then

                Remotefileurl = flbr.SelectedPath
            End If
        End Using

    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Me.WindowState = FormWindowState.Maximized
        FlowLayoutPanel1.Visible = False


        ' Reparenting to the form itself lets these panels float over the tab control, and
        ' BringToFront keeps them on top.
        FlowLayoutPanel1.Parent = Me
        StatusLayoutPanel.Parent = Me
        StatusLayoutPanel.BringToFront()

        lblreportname.Parent = FlowLayoutPanel1
        FlowLayoutPanel1.BackColor = Color.FromKnownColor(KnownColor.InactiveBorder)
        ' A height of 0 leaves the height unlimited, so a long report name wraps at the panel
        ' width and grows downward.
        lblreportname.MaximumSize = New Size(FlowLayoutPanel1.Width, 0)
        lblreportname.AutoSize = True
        lblreportname.BringToFront()
        FlowLayoutPanel1.BringToFront()


        BtnScheduleTask.Parent = Me
        BtnScheduleTask.BringToFront()
        txttaskname.Enabled = True
        ' The timestamp, down to the second, gives each new task a distinct default name.
        txttaskname.Text = "Scheduled_AD_Report_" + DateTime.Now.ToString("yyyyMMdd_HH_mm_ss")

        ' The lookup dictionaries must be filled before any trigger method sums their values.
        IniDayOfWeek()
        iniMonthsOfTheYear()
        IniWeekOccurrence()
        CheckSmtpConfigured()

        ' The run-log folder is created before LoadAllTasks starts writing log entries.
        If Not (Directory.Exists(FlowLogger.RunLogPath)) Then
            Directory.CreateDirectory(FlowLogger.RunLogPath)
        End If
        ' View mode only lists tasks and returns before LoadSettings, so none of the
        ' configuration-based controls below are set up.
        If (AppSettings.ModeNames.Mode = "view") Then

            LoadAllTasks()
            StatusLayoutPanel.Visible = False
            BtnScheduleTask.Visible = False
            lblreportname.Visible = False
            FlowLayoutPanel1.Visible = False

            TabControl1.SelectTab(TabTaskList)
            ' An empty list shows the notice panel; otherwise the first row is selected so the
            ' details views have a current item.
            If (ListView1.Items.Count = 0) Then
                lblreportname.Text = "No Scheduled Reports"
                lblreportname.Visible = True
                FlowLayoutPanel1.Visible = True
            Else
                ListView1.Items(0).Selected = True
                ListView1.Items(0).Focused = True
                lblreportname.Visible = False
                FlowLayoutPanel1.Visible = False
            End If
            Me.MaximizeBox = True
            Exit Sub

        End If
        ' Settings must be loaded before AppSettings.ConfigPath is read below.
        AppSettings.LoadSettings()

        LoadAllTasks()


        If _configReader.GetSetting("QueryName", AppSettings.ConfigPath) IsNot Nothing Then
            lblreportname.Text = _configReader.GetSetting("QueryName", AppSettings.ConfigPath)

        End If
        If _configReader.GetSetting("SaveLocation", AppSettings.ConfigPath) IsNot Nothing Then
            ' The comparison ignores case, so "True" and "TRUE" also enable save locations. The
            ' setting string itself is converted implicitly to the Boolean Enabled value.
            If (_configReader.GetSetting("SaveLocation", AppSettings.ConfigPath).ToLower() = "true") Then
                ChkSaveLocations.Checked = True
                TableLayoutPanel2.Enabled = _configReader.GetSetting("SaveLocation", AppSettings.ConfigPath)
            Else
                ChkSaveLocations.Checked = False
                TableLayoutPanel2.Enabled = False
                PanelMainLocation.BackColor = Color.FromKnownColor(KnownColor.InactiveBorder)
            End If

        End If

        If _configReader.GetSetting("Email", AppSettings.ConfigPath) IsNot Nothing Then
            If (_configReader.GetSetting("Email", AppSettings.ConfigPath).ToLower() = "true") Then
                ChkEnableEmail.Checked = True
            Else
                ChkEnableEmail.Checked = False
            End If
        End If

        ' The trigger time defaults to ten minutes from now, so a task scheduled at once still has
        ' a future first run.
        dateTimePickerStartDate.Value = DateTime.Now
        dateTimePickerTriggerTime.Value = DateTime.Now.AddMinutes(10)
        GetTextMessageConfig(AppSettings.ConfigPath)
        SetTheFileExtention(AppSettings.ConfigPath)
        TabControl1.SelectTab(TabTaskTrigger)
        ChbEnabled.Checked = True
        Call HighlightActiveLink(LinkTrigger)
        FlowLayoutPanel1.Visible = True

    End Sub

    ''' <summary>
    ''' Only switches the label to "Yes" when SMTP.config sits beside the executable; otherwise the
    ''' label keeps its designer text.
    ''' </summary>
    Private Sub CheckSmtpConfigured()

        Dim SmtpConfigFile = Application.StartupPath + "\SMTP.config"
        If File.Exists(SmtpConfigFile) Then
            lblSMTPconfigured.Text = "Yes"
        End If

    End Sub

    ''' <summary>
    ''' The list is cleared first. If the Elneren folder is empty, the method returns early and
    ''' leaves the list empty.
    ''' </summary>
    Public Sub LoadAllTasks()

        ListView1.Items.Clear()

        ' The first block only makes sure the folder exists. If creation fails, the message is
        ' shown and the listing below still runs, and its own catch reports the error.
        Try
            Using ts As New TaskService
                Dim elnerenfolder = ts.GetFolder("Elneren")
                If elnerenfolder Is Nothing Then
                    ts.RootFolder.CreateFolder("Elneren", Nothing, False)
                    FlowLogger.FlowThis("Locating Tasks folder")
                End If
                If (ts.GetFolder("Elneren").Tasks.Count = 0) Then
                    ' Exit Sub inside Using still disposes the TaskService.
                    Exit Sub
                End If
            End Using
        Catch ex As Exception
            MsgBox("Unable to create folder for scheduling")
        End Try

        Try

            Using ts As New TaskService
                ' The array has 11 slots (0 to 10), but only 0 to 9 are filled. Both branches
                ' rewrite all ten slots for every task, so no value carries over from the previous
                ' task.
                Dim arList(10) As String

                FlowLogger.FlowThis("=====================Getting Tasks========================")

                For Each oTask As Task In ts.GetFolder("Elneren").Tasks()
                    Dim username As String = oTask.TaskService.UserName
                    Dim argument As String = ""
                    Dim configFile As String = ""
                    ' Only the first action is read, cast as an ExecAction. The config path is
                    ' WorkingDirectory + "ScheduledReports\" + the arguments, so the working
                    ' directory must end with a backslash: "D:\App\" with "r1.config" gives
                    ' "D:\App\ScheduledReports\r1.config".
                    If oTask.Definition.Actions(0) IsNot Nothing Then
                        Dim action As ExecAction
                        action = CType(oTask.Definition.Actions(0), ExecAction)
                        argument = action.Arguments
                        configFile = action.WorkingDirectory + "ScheduledReports\" + argument
                    End If


                    FlowLogger.FlowThis("Getting Settings from task: " + Path.GetFileName(configFile))
                    ' A task whose config file cannot be found is disabled, its description is
                    ' replaced, and the change is registered. Its row then shows "n/a" for the
                    ' columns that would have come from the config file.
                    If Not (File.Exists(configFile)) Then
                        FlowLogger.FlowThis("Could not locate the config file for the task, verify its location: " + oTask.Name)
                        Try
                            oTask.Enabled = False
                            oTask.Definition.RegistrationInfo.Description =
                                "This task was disabled because its arguments has been manually edited. Review the logfile for any argument errors of this task name. It is recommended that you remove this task and reschedule it."
                            oTask.RegisterChanges()
                        Catch ex As Exception
                            MsgBox("Unable to access a task")
                        End Try

                        ' Each field is read in its own Try, so one unreadable property puts its
                        ' error text in that column instead of dropping the row.
                        Try
                            arList(0) = oTask.Name
                        Catch ex As Exception
                            arList(0) = ex.Message
                        End Try
                        Try
                            arList(1) = oTask.State.ToString()
                        Catch ex As Exception
                            arList(1) = ex.Message
                        End Try
                        Try
                            ' The description read here is already the replacement text set just
                            ' above.
                            arList(2) = oTask.Definition.RegistrationInfo.Description.ToString()
                        Catch ex As Exception
                            arList(2) = ex.Message
                        End Try
                        Try
                            ' A task without triggers fails on index 0, and the exception message
                            ' becomes the trigger column.
                            arList(3) = oTask.Definition.Triggers(0).ToString()
                        Catch ex As Exception
                            arList(3) = ex.Message
                        End Try

                        arList(4) = "n/a"
                        arList(5) = "n/a"
                        arList(6) = "n/a"
                        arList(7) = "n/a"
                        arList(8) = "n/a"
                        arList(9) = "n/a"

                        Dim lvt As New ListViewItem(arList)
                        ListView1.Items.Add(lvt)

                    Else
                        ' Column order: name, state, description, trigger text, Email,
                        ' SaveLocation and UploadSP flags from the task's own config file, last
                        ' run, next run, and run-as user.
                        arList(0) = oTask.Name
                        arList(1) = oTask.State.ToString()
                        If oTask.Definition.RegistrationInfo.Description IsNot Nothing Then
                            arList(2) = oTask.Definition.RegistrationInfo.Description
                        Else
                            arList(2) = ""
                        End If
                        If (oTask.Definition.Triggers.Count = 0) Then
                            arList(3) = "No Trigger Configured"

                        Else
                            If (oTask.Definition.Triggers(0) IsNot Nothing) Then
                                arList(3) = oTask.Definition.Triggers(0).ToString()
                            Else
                                arList(3) = "No Trigger Configured"
                            End If
                        End If


                        ' A setting missing from the task's config file is shown as "False".
                        If (_configReader.GetSetting("Email", configFile) IsNot Nothing) Then
                            arList(4) = _configReader.GetSetting("Email", configFile)
                        Else
                            arList(4) = "False"
                        End If

                        If (_configReader.GetSetting("SaveLocation", configFile) IsNot Nothing) Then
                            arList(5) = _configReader.GetSetting("SaveLocation", configFile)
                        Else
                            arList(5) = "False"
                        End If

                        If (_configReader.GetSetting("UploadSP", configFile) IsNot Nothing) Then
                            arList(6) = _configReader.GetSetting("UploadSP", configFile)
                        Else
                            arList(6) = "False"
                        End If

                        arList(7) = ""
                        If (oTask.LastRunTime.ToLongDateString IsNot Nothing) Then

                            ' A DateTime whose binary form is 0 is the default value, which is
                            ' shown blank here.
                            If (oTask.LastRunTime.ToBinary().ToString() <> 0) Then
                                arList(7) = oTask.LastRunTime.ToString()
                            Else
                                arList(7) = ""
                            End If

                        End If
                        arList(8) = ""
                        If (oTask.NextRunTime.ToLongDateString IsNot Nothing) Then
                            If (oTask.NextRunTime.ToBinary().ToString() <> 0) Then
                                arList(8) = oTask.NextRunTime.ToString()
                            Else
                                arList(8) = ""
                            End If
                        End If
                        ' The run-as user comes from the task's principal, not from the
                        ' TaskService user read above.
                        arList(9) = oTask.Definition.Principal.UserId


                        Try
                            Dim lvt As New ListViewItem(arList)
                            ListView1.Items.Add(lvt)

                        Catch ex As Exception
                            ' If the row cannot be built, a one-cell row holding the error text
                            ' keeps the failure visible in the list.
                            ListView1.Items.Add(ex.Message)

                        End Try

                    End If


                Next oTask

            End Using
        Catch ex As Exception
            ' An exception while listing stops the loop. Rows already added stay, and one "n/a"
            ' row carrying the error message is appended after them.
            MsgBox(ex.Message() & ". Unable to process more tasks. Remove the last task in the list from within Windows Task Scheduler in Taskfolder Elneren.")
            FlowLogger.FlowThis(ex.Message & ":: Unable to process more tasks")

            Dim arList(10) As String
            arList(0) = "n/a"
            arList(1) = "n/a"
            arList(2) = ex.Message
            arList(3) = "n/a"
            arList(4) = "n/a"
            arList(5) = "n/a"
            arList(6) = "n/a"
            arList(7) = "n/a"
            arList(8) = "n/a"
            arList(9) = "n/a"
            Dim lvt As New ListViewItem(arList)
            ListView1.Items.Add(lvt)
        End Try

        FlowLogger.FlowThis("=====================Done Getting Tasks========================")
    End Sub


End Class
End Namespace
