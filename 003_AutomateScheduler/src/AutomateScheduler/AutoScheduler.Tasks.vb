Imports System.IO
Imports Microsoft.Win32.TaskScheduler

Namespace AutomateScheduler
Partial Public Class AutoScheduler
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The e-mail texts stored in a report's settings file, where it has them.
    ''' </summary>
    Private Sub GetTextMessageConfig(ByVal path As String)
        ' If the file is missing, all four controls stay as they were. Each key is read twice. A
        ' key that returns Nothing leaves that control's text unchanged, so text from an earlier
        ' report can remain.
        If Not File.Exists(path) Then Exit Sub
        For Each setting As KeyValuePair(Of String, Control) In {New KeyValuePair(Of String, Control)("from", TxbFrom), New KeyValuePair(Of String, Control)("to", TxbTo),
                                                                  New KeyValuePair(Of String, Control)("subject", TxbSubject), New KeyValuePair(Of String, Control)("messagebody", RTxbMessage)}
            If _configReader.GetSetting(setting.Key, path) IsNot Nothing Then setting.Value.Text = _configReader.GetSetting(setting.Key, path)
        Next
    End Sub

    ''' <summary>
    ''' Puts the trigger controls back to a daily schedule with nothing checked.
    ''' </summary>
    Private Sub ResetControls()
        tabControlMode.SelectedTab = tabPageDaily
        tabControlMonthlyMode.SelectedTab = tabPageMonthlyDayOfMonth
        checkBoxOneTimeOnlyActive.Checked = False
        numericUpDownDaily.Value = 1
        NumericweekUpDown.Value = 1
        ' Every item in all five lists is unchecked, so items checked for an earlier task do not
        ' stay checked.
        For Each list As CheckedListBox In {checkedListBoxWeeklyDays, checkedListBoxMonthlyDays, checkedListBoxMonthlyWeekNumber, checkedListBoxMonthlyWeekDay, checkedListBoxMonthlyMonths}
            For index As Integer = 0 To list.Items.Count - 1
                list.SetItemChecked(index, False)
            Next
        Next
        CheckBox2.Checked = False
        ChkExpire.Checked = False
    End Sub

    ''' <summary>
    ''' Checks each item whose dictionary value shares a bit with mask. For example, a mask of 6
    ''' checks the entries valued 2 and 4 but not one valued 1. Each key must be an item text in the
    ''' list, because items are found by IndexOf.
    ''' </summary>
    Private Shared Sub CheckNames(ByVal list As CheckedListBox, ByVal names As Dictionary(Of String, Integer), ByVal mask As Integer)
        For Each name As KeyValuePair(Of String, Integer) In names
            If (mask And name.Value) <> 0 Then list.SetItemChecked(list.Items.IndexOf(name.Key), True)
        Next
    End Sub

    ''' <summary>
    ''' The selected task into the form: its report file, its name, and its first trigger into the tabs.
    ''' </summary>
    Private Sub SetControls()
        Using service As New TaskService()
            ' Needs a selected row in ListView1, because SelectedItems(0) throws when nothing is
            ' selected. The task is looked up by the row's first-column text in the Elneren
            ' folder.
            Dim selected As Task = service.GetFolder("Elneren").Tasks(ListView1.SelectedItems(0).Text)
            ' Only the first action is read, and it must be an ExecAction, or CType throws.
            Dim action As ExecAction = CType(selected.Definition.Actions(0), ExecAction)
            ThisArgumentsFileNameToUpdate = action.Arguments
            ThisWorkingDirectory = action.WorkingDirectory
            ' The path is built by concatenation, as in LoadAllTasks, so WorkingDirectory must end
            ' with a backslash.
            ThisFilePathToUpdate = ThisWorkingDirectory & "ScheduledReports\" & ThisArgumentsFileNameToUpdate
            AppSettings.JobArgument = ThisArgumentsFileNameToUpdate
            txttaskname.Text = selected.Name
            ChbEnabled.Checked = selected.Enabled
            ' With no trigger, only the name and enabled state are loaded, and the trigger
            ' controls keep their current values.
            If selected.Definition.Triggers.Count = 0 Then Exit Sub
            Dim first As Trigger = selected.Definition.Triggers(0)
            ' Both pickers receive the full start boundary, date and time of day.
            dateTimePickerStartDate.Value = first.StartBoundary
            dateTimePickerTriggerTime.Value = first.StartBoundary
            ' The daily case selects no tab, so the daily tab shows only if it is already
            ' selected.
            If TypeOf first Is DailyTrigger Then
                numericUpDownDaily.Value = CType(first, DailyTrigger).DaysInterval
            ElseIf TypeOf first Is WeeklyTrigger Then
                tabControlMode.SelectedTab = tabPageWeekly
                NumericweekUpDown.Value = CType(first, WeeklyTrigger).WeeksInterval
                CheckNames(checkedListBoxWeeklyDays, DayOfWeek, CType(first, WeeklyTrigger).DaysOfWeek)
            ElseIf TypeOf first Is MonthlyTrigger Then
                tabControlMode.SelectedTab = tabPageMonthly
                Dim monthly As MonthlyTrigger = CType(first, MonthlyTrigger)
                CheckNames(checkedListBoxMonthlyMonths, MonthsOfTheYear, monthly.MonthsOfYear)
                ' Day items are matched by their text "1" to "31", the same texts MonthlyTrigger
                ' reads back.
                For Each day As Integer In monthly.DaysOfMonth
                    checkedListBoxMonthlyDays.SetItemChecked(checkedListBoxMonthlyDays.Items.IndexOf(day.ToString()), True)
                Next
                ' RunOnLastDayOfMonth maps to the separate "Last Day" item, not to a numbered day.
                If monthly.RunOnLastDayOfMonth Then checkedListBoxMonthlyDays.SetItemChecked(checkedListBoxMonthlyDays.Items.IndexOf("Last Day"), True)
            ElseIf TypeOf first Is MonthlyDOWTrigger Then
                tabControlMode.SelectedTab = tabPageMonthly
                tabControlMonthlyMode.SelectedTab = tabPageMonthlyWeekDay
                Dim monthly As MonthlyDOWTrigger = CType(first, MonthlyDOWTrigger)
                CheckNames(checkedListBoxMonthlyMonths, MonthsOfTheYear, monthly.MonthsOfYear)
                CheckNames(checkedListBoxMonthlyWeekNumber, WeekOccurrence, monthly.WeeksOfMonth)
                CheckNames(checkedListBoxMonthlyWeekDay, DayOfWeek, monthly.DaysOfWeek)
            End If
            ' A TimeTrigger matches none of the branches above, so for it only this checkbox and
            ' the shared fields below are set.
            checkBoxOneTimeOnlyActive.Checked = TypeOf first Is TimeTrigger
            ' A zero interval means no repetition. A nonzero interval fills both combo boxes, and
            ' RepeaterSet and DurationSet add a new item for an unlisted span.
            CheckBox2.Checked = first.Repetition.Interval <> TimeSpan.Zero
            If CheckBox2.Checked Then
                RepeaterSet(first.Repetition.Interval)
                DurationSet(first.Repetition.Duration)
            End If
            ' An EndBoundary of DateTime.MaxValue means no expiry. Any other value is copied to
            ' the end picker.
            ChkExpire.Checked = first.EndBoundary <> DateTime.MaxValue
            If ChkExpire.Checked Then dateTimePickerEndDate.Value = first.EndBoundary
        End Using
    End Sub

End Class
End Namespace
