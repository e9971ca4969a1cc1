Imports System.Reflection
Imports AutomateScheduler
Imports Microsoft.Win32.TaskScheduler

''' <summary>
''' Drives the scheduler's form as a user would, with its tasks in a store of the test's own.
''' </summary>
Public MustInherit Class SchedulerFormTest
    Implements IDisposable

    ''' <summary>
    ''' The base directory gets exactly one trailing "/"; every path built from it uses forward
    ''' slashes.
    ''' </summary>
    Protected ReadOnly AppFolder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"
    ''' <summary>
    ''' The Answerer's timer starts when the fixture is built, and its Messages collect across the
    ''' whole test.
    ''' </summary>
    Protected ReadOnly Answerer As New DialogAnswerer()
    Protected Form As AutoScheduler

    Public Sub New()
        ' A new GUID names the folder, so each test instance points TASK_SCHEDULER_STORE at a
        ' distinct path.
        Environment.SetEnvironmentVariable("TASK_SCHEDULER_STORE", Path.Combine(Path.GetTempPath(), "tasks-" & Guid.NewGuid.ToString("N")))
        Directory.CreateDirectory(AppFolder & "ScheduledReports")
        For Each report As String In {"daily", "weekly", "monthly"}
            ' The three reports differ only in QueryName ("daily users" and so on), and each run
            ' rewrites them.
            File.WriteAllText(AppFolder & "ScheduledReports/" & report & ".config", "<configuration><appSettings><add key=""QueryName"" value=""" & report & " users"" />" &
                              "<add key=""Email"" value=""true"" /><add key=""SaveLocation"" value=""false"" /><add key=""to"" value=""admins@example.org"" />" &
                              "<add key=""Domain"" value=""example.org"" /><add key=""ArrayCountSelectedBase"" value=""2"" /><add key=""SelectedBase0"" value=""ou=people"" />" &
                              "<add key=""SelectedBase1"" value=""ou=staff"" /><add key=""ArrayCountSelectedColumn"" value=""2"" /><add key=""SelectedColumn0"" value=""cn"" />" &
                              "<add key=""SelectedColumn1"" value=""mail"" /><add key=""ArrayCountSelectedFilter"" value=""1"" /><add key=""SelectedFilter0"" value=""(sn=*)"" /></appSettings></configuration>")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The Answerer is disposed first, which stops its timer before the form goes away.
        Answerer.Dispose()
        If Form IsNot Nothing Then Form.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the scheduler as a start with that argument opens it.
    ''' </summary>
    Protected Sub Open(ByVal argument As String)
        ' The token is set before the form is built, and DoEvents lets the pending show and load
        ' messages run before a test touches any control.
        AppSettings.ModeNames.AppReplaceToken = argument
        Form = New AutoScheduler()
        Form.Show()
        Application.DoEvents()
    End Sub

    Protected Function Ctl(Of T)(ByVal name As String) As T
        ' Matches the property by name, ignoring case, public or not; an unknown name gives
        ' Nothing from GetProperty, and the call on it then throws.
        Return CType(GetType(AutoScheduler).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(Form), T)
    End Function

    Protected Sub Invoke(ByVal name As String)
        GetType(AutoScheduler).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Nothing)
    End Sub

    ''' <summary>
    ''' Raises a control's event as a click on it would, through its protected On method.
    ''' </summary>
    Protected Shared Sub Raise(ByVal control As Object, ByVal onMethod As String, ByVal args As EventArgs)
        ' The On method is found by the exact type of args, so Click's EventArgs.Empty selects
        ' OnClick(EventArgs).
        control.GetType().GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub

    Protected Shared Sub Click(ByVal control As Object)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    Protected Sub Check(ByVal list As String, ParamArray items As String())
        Dim box As CheckedListBox = Ctl(Of CheckedListBox)(list)
        For Each item As String In items
            ' IndexOf gives -1 for text that is not in the list, and SetItemChecked then throws.
            box.SetItemChecked(box.Items.IndexOf(item), True)
        Next
    End Sub

    ''' <summary>
    ''' Sets the report in AppSettings, selects the tab page named by mode, and then schedules
    ''' through SetSchedule.
    ''' </summary>
    Protected Sub Schedule(ByVal taskName As String, ByVal report As String, ByVal mode As String)
        Ctl(Of TextBox)("txttaskname").Text = taskName
        AppSettings.JobArgument = report
        AppSettings.ConfigFilePathToUse = AppFolder & "ScheduledReports/" & report
        Form.tabControlMode.SelectedTab = Ctl(Of TabPage)(mode)
        Form.SetSchedule(AppFolder, False)
    End Sub

    Protected Function Row(ByVal taskName As String) As String()
        ' Single throws unless exactly one row has that name; cell 0 of the result is the name
        ' itself.
        Return Form.ListView1.Items.Cast(Of ListViewItem).Single(Function(item) item.Text = taskName).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(cell) cell.Text).ToArray()
    End Function

    Protected Sub SelectRow(ByVal taskName As String)
        Form.ListView1.Items.Cast(Of ListViewItem).Single(Function(item) item.Text = taskName).Selected = True
    End Sub

    Protected Shared Function RunLogText() As String
        ' Reads the engine's RunLog_* files, not FlowLogger's Scheduler_ files, and joins them in
        ' name order so that new text lands at the end.
        Dim folder As String = AlriTro.ScheduleAutomation.RunLogPath.Replace("\", "/")
        If Not Directory.Exists(folder) Then Return ""
        Return String.Join("", Directory.GetFiles(folder, "RunLog_*").OrderBy(Function(name) name).Select(Function(name) File.ReadAllText(name)))
    End Function

    ''' <summary>
    ''' Whether the engine's run log, grown past what it held before, names the settings file.
    ''' </summary>
    Protected Shared Function EngineRan(ByVal logsBefore As String, ByVal settingsName As String) As Boolean
        For attempt As Integer = 1 To 100
            ' Only text past the earlier length is searched; the log is read twice because it can
            ' grow between the two calls.
            If RunLogText().Length > logsBefore.Length AndAlso RunLogText().Substring(logsBefore.Length).Contains(settingsName) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

End Class
