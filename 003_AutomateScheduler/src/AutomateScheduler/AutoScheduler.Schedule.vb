Imports System.ComponentModel
Imports System.Globalization
Imports System.Threading
Imports Microsoft.Win32.TaskScheduler
Imports System.Security.Permissions
Namespace AutomateScheduler
Partial Public Class AutoScheduler
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkNotifylink As System.Windows.Forms.CheckBox
    Friend WithEvents BtnViewLog As System.Windows.Forms.Button
    Friend WithEvents BtnEnableTask As System.Windows.Forms.Button
    Friend WithEvents ToolStripRun As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDisable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnAddReportINfo As System.Windows.Forms.Button
    Friend WithEvents BtnAccount As System.Windows.Forms.Button
    Friend WithEvents BtnRestore As System.Windows.Forms.Button

    Shared Sub New()
        ExceptionFormatString = "Exception message: {0}{1}Exception Source: {2}{1}Exception StackTrace: {3}{1}"
    End Sub

    Public Sub IniDayOfWeek()
        DayOfWeek.Add("Sunday", 1)
        DayOfWeek.Add("Monday", 2)
        DayOfWeek.Add("Tuesday", 4)
        DayOfWeek.Add("Wednesday", 8)
        DayOfWeek.Add("Thursday", 16)
        DayOfWeek.Add("Friday", 32)
        DayOfWeek.Add("Saturday", 64)
    End Sub

    Public Sub IniWeekOccurrence()
        WeekOccurrence.Add("First", 1)
        WeekOccurrence.Add("Second", 2)
        WeekOccurrence.Add("Third", 4)
        WeekOccurrence.Add("Fourth", 8)
        WeekOccurrence.Add("Last", 16)
    End Sub

    Public Sub iniMonthsOfTheYear()
        If FeatureFlags.FeatureGate.IsEnabled(4) Then
            MonthsOfTheYear.Add("January", 1)
            MonthsOfTheYear.Add("February", 2)
            MonthsOfTheYear.Add("March", 4)
            MonthsOfTheYear.Add("April", 8)
            MonthsOfTheYear.Add("May", 16)
            MonthsOfTheYear.Add("June", 32)
            MonthsOfTheYear.Add("July", 64)
            MonthsOfTheYear.Add("August", 128)
            MonthsOfTheYear.Add("September", 256)
            MonthsOfTheYear.Add("October", 512)
            MonthsOfTheYear.Add("November", 1024)
            MonthsOfTheYear.Add("December", 2048)
        End If
    End Sub

    Private Sub OpenTaskScheduler()
        Dim startInfo As New ProcessStartInfo()
        Try
            With startInfo
                .UseShellExecute = True
                .FileName = "taskschd.msc"
                .WorkingDirectory = Environment.GetFolderPath(Environment.SpecialFolder.System)
                .WindowStyle = ProcessWindowStyle.Normal
            End With
            Process.Start(startInfo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub SetSchedule(ByVal PELBEDORDirectory As String, ByVal Update As Boolean)

        If FeatureFlags.FeatureGate.IsEnabled(8) Then
            FlowLogger.FlowThis("Setting trigger time")
            Dim TriggerTime As TimeSpan

#Region "Add Job Detail in Task Scheduler"
            Dim ts As TimeSpan = TimeSpan.FromHours(dateTimePickerTriggerTime.Value.Hour)

            TriggerTime += ts + TimeSpan.FromMinutes(dateTimePickerTriggerTime.Value.Minute) + TimeSpan.FromSeconds(dateTimePickerTriggerTime.Value.Second)


            Using service As New TaskService()
                Try
                    Dim ThisTaskname As String = txttaskname.Text
                    Dim tf As TaskFolder = Nothing
                    Dim OnceTrigger As TimeTrigger
                    Dim DailyTrig As DailyTrigger
                    Dim WeeklyTrig As WeeklyTrigger
                    Dim MonthlyTrig As MonthlyTrigger
                    Dim MonthlyDOWTrig As MonthlyDOWTrigger
                    Dim td As TaskDefinition
                    FlowLogger.FlowThis("Checking or creating task folder")

                    If service.GetFolder("Elneren") Is Nothing Then
                        service.RootFolder.CreateFolder("Elneren")
                        tf = service.GetFolder("Elneren")
                    Else
                        tf = service.GetFolder("Elneren")
                        Dim TaskFound As Boolean = False
                        For Each t As Task In service.GetFolder("Elneren").Tasks
                            If ThisTaskname = t.Name Then
                                TaskFound = True
                                Exit For
                            End If
                        Next
                        If (TaskFound = True) And (Not Update) Then
                            Throw New Exception("Task Exists")
                        Else

                        End If
                    End If

                    td = service.NewTask()
                    OnceTrigger = New TimeTrigger()
                    DailyTrig = New DailyTrigger()
                    WeeklyTrig = New WeeklyTrigger()
                    MonthlyTrig = New MonthlyTrigger()
                    MonthlyDOWTrig = New MonthlyDOWTrigger()
                    FlowLogger.FlowThis("Registering the trigger")
                    If checkBoxOneTimeOnlyActive.Checked Then
                        td.Triggers.Add(OneTimetrigger(OnceTrigger, TriggerTime))
                    ElseIf tabControlMode.SelectedTab.Name Is "tabPageDaily" Then
                        td.Triggers.Add(DailyTrigger(DailyTrig, TriggerTime))
                    ElseIf tabControlMode.SelectedTab.Name Is "tabPageWeekly" Then
                        If checkedListBoxWeeklyDays.CheckedItems.Count = 0 Then
                            MsgBox("Select Week Day(s)", MsgBoxStyle.Information)
                            Exit Sub
                        Else
                            td.Triggers.Add(WeeklyTrigger(WeeklyTrig, TriggerTime))
                        End If
                    ElseIf tabControlMode.SelectedTab.Name Is "tabPageMonthly" Then
                        If checkedListBoxMonthlyMonths.CheckedItems.Count = 0 Then
                            MsgBox("Select Month(s)", MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        If tabControlMonthlyMode.SelectedTab.Name Is "tabPageMonthlyDayOfMonth" Then
                            If checkedListBoxMonthlyDays.CheckedItems.Count = 0 Then
                                MsgBox("Select Day(s) of Month(s)", MsgBoxStyle.Information)
                                Exit Sub
                            Else
                                For Each lv As Object In checkedListBoxMonthlyMonths.CheckedItems
                                    Dim month As String = lv.ToString
                                    Dim monthNumber As Integer = DateTime.ParseExact(month, "MMMM", CultureInfo.InvariantCulture).Month
                                    Dim CalendarDays As Integer = DateTime.DaysInMonth(Now.Year, monthNumber)
                                    For Each dy As Object In checkedListBoxMonthlyDays.CheckedItems
                                        If Not dy = "Last Day" Then
                                            If Not dy <= CalendarDays Then
                                                Throw New ApplicationException("One or more days selected is not a valid day for the selected month(s)")
                                            End If
                                        End If
                                    Next
                                Next

                                td.Triggers.Add(MonthlyTrigger(MonthlyTrig, TriggerTime))
                            End If
                        End If

                        If tabControlMonthlyMode.SelectedTab.Name Is "tabPageMonthlyWeekDay" Then
                            If checkedListBoxMonthlyWeekDay.CheckedItems.Count = 0 Then
                                Throw New ApplicationException("Select Week Day(s) of Month(s)")
                            Else

                                If checkedListBoxMonthlyWeekNumber.CheckedItems.Count = 0 Then
                                    Throw New ApplicationException("Select Week number(s) of Month(s)")
                                Else
                                    td.Triggers.Add(MonthlyDOWTrigger(MonthlyDOWTrig, TriggerTime))
                                End If
                            End If
                        End If
                    End If
                    Try
                        FlowLogger.FlowThis("Adding the trigger with parameters")
                        td.Actions.Add(New ExecAction("AlriTro.exe", AppSettings.JobArgument, PELBEDORDirectory))
                        FlowLogger.FlowThis("set description as queryname fromfile")
                        FlowLogger.FlowThis("ConfigFilePathToUse: " & AppSettings.ConfigFilePathToUse)
                        If Update = False Then

                            If (_configReader.GetSetting("QueryName", AppSettings.ConfigFilePathToUse)) IsNot Nothing Then
                                td.RegistrationInfo.Description = _configReader.GetSetting("QueryName", AppSettings.ConfigFilePathToUse)
                            Else

                            End If

                        Else
                            If (_configReader.GetSetting("QueryName", ThisFilePathToUpdate)) IsNot Nothing Then
                                td.RegistrationInfo.Description = _configReader.GetSetting("QueryName", ThisFilePathToUpdate)
                            Else

                            End If
                        End If

                        If Update = True Then
                            FlowLogger.FlowThis("RE-Registering the task")
                            Dim TaskAccount As String = ""
                            Dim ScheduleTask As Task
                            ScheduleTask = service.GetFolder("Elneren").Tasks(ThisTaskname)
                            TaskAccount = ScheduleTask.Definition.Principal.UserId
                            If TaskAccount.ToLower <> "system" Then
                                ServiceAccount.TaskName = ThisTaskname
                                ServiceAccount.ProposeUsingThisAccount = TaskAccount
                                ServiceAccount.AccountPwUpdate = True
                            Else
                                ServiceAccount.TaskName = ""
                                ServiceAccount.AccountPwUpdate = False
                            End If

                            taskSettings(td)
                            service.GetFolder("Elneren").RegisterTaskDefinition(ThisTaskname, td, TaskCreation.CreateOrUpdate, "SYSTEM", Nothing, TaskLogonType.ServiceAccount)
                        Else
                            FlowLogger.FlowThis("Registering the New task")
                            If (_configReader.GetSetting("SpecifyAccount", AppSettings.ConfigFilePathToUse)) IsNot Nothing Then
                                If _configReader.GetSetting("SpecifyAccount", AppSettings.ConfigFilePathToUse).ToLower = "true" Then
                                    ServiceAccount.TaskName = ThisTaskname
                                    ServiceAccount.AccountPwUpdate = True
                                Else
                                    ServiceAccount.TaskName = ""
                                    ServiceAccount.AccountPwUpdate = False
                                End If

                            Else
                                ServiceAccount.TaskName = ""
                                ServiceAccount.AccountPwUpdate = False
                            End If
                            taskSettings(td)
                            service.GetFolder("Elneren").RegisterTaskDefinition(ThisTaskname, td, TaskCreation.CreateOrUpdate, "SYSTEM", Nothing, TaskLogonType.ServiceAccount)
                        End If

                        If ChbEnabled.Checked = True Then  'Enable it or Disable it
                            FlowLogger.FlowThis("ThisTaskName: " & ThisTaskname)
                            TaskToGet = tf.Tasks(ThisTaskname)
                            TaskToGet.Enabled = True
                            FlowLogger.FlowThis("Task is now enabled")
                        Else
                            TaskToGet = tf.Tasks(ThisTaskname)
                            TaskToGet.Enabled = False
                            FlowLogger.FlowThis("Task is now disabled")
                        End If
                        FlowLogger.FlowThis("Display Status end Message")
                        If Update Then
                            MsgBox("Task Updated!", MsgBoxStyle.Information)

                        Else
                            MsgBox("Task Added!", MsgBoxStyle.Information)
                        End If

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        Dim errorMessage As String = String.Format(ExceptionFormatString, ex.Message, Environment.NewLine, ex.Source, ex.StackTrace)
                        FlowLogger.FlowThis("SetSchedule Error: " & errorMessage)

                    End Try
                Finally

                End Try
            End Using


#End Region
        End If
    End Sub

    Public Shared Sub taskSettings(ByVal td As TaskDefinition)
        Try
            td.Principal.RunLevel = TaskRunLevel.Highest
            td.Settings.DisallowStartIfOnBatteries = False
            td.Settings.StopIfGoingOnBatteries = False
            td.Settings.IdleSettings.StopOnIdleEnd = False
        Catch ex As Exception
            FlowLogger.FlowThis("tasksettings: " & ex.Message)
        End Try
    End Sub

End Class
End Namespace
