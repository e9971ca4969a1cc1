' Stand-in for the Windows Task Scheduler managed wrapper, whose TaskService needs Windows. Task
' folders are folders on disk (TASK_SCHEDULER_STORE, or TaskScheduler under the local application
' data), a task is an XML file in its folder, so tasks outlive the program; Run starts the task's
' program for real.
Imports System.Diagnostics
Imports System.IO

Namespace Microsoft.Win32.TaskScheduler

Public Class TaskService
    Implements IDisposable

    Friend Shared ReadOnly Property StorePath As String
        Get
            Dim store As String = Environment.GetEnvironmentVariable("TASK_SCHEDULER_STORE")
            If String.IsNullOrEmpty(store) Then store = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "TaskScheduler")
            Directory.CreateDirectory(store)
            Return store
        End Get
    End Property

    Public ReadOnly Property RootFolder As TaskFolder
        Get
            Return New TaskFolder(Me, StorePath)
        End Get
    End Property

    Public ReadOnly Property UserName As String
        Get
            Return Environment.UserName
        End Get
    End Property

    ''' <summary>
    ''' The folder of that name under the root, or Nothing when there is none.
    ''' </summary>
    Public Function GetFolder(ByVal folderName As String) As TaskFolder
        Dim folder As String = Path.Combine(StorePath, folderName.Trim("\"c))
        If Not Directory.Exists(folder) Then Return Nothing
        Return New TaskFolder(Me, folder)
    End Function

    Public Function NewTask() As TaskDefinition
        Return New TaskDefinition
    End Function

    ''' <summary>
    ''' Releases nothing here; the library's TaskService releases its connection to the Task
    ''' Scheduler service on Dispose.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

Public Class TaskFolder

    Private ReadOnly _service As TaskService
    Private ReadOnly _folder As String

    Friend Sub New(ByVal service As TaskService, ByVal folder As String)
        _service = service
        _folder = folder
    End Sub

    ''' <summary>
    ''' The security descriptor is ignored here, whereas the library applies it to the new folder.
    ''' </summary>
    Public Function CreateFolder(ByVal subFolderName As String, Optional ByVal securityDescriptor As String = Nothing, Optional ByVal exceptionOnExists As Boolean = True) As TaskFolder
        Dim folder As String = Path.Combine(_folder, subFolderName)
        If Directory.Exists(folder) AndAlso exceptionOnExists Then Throw New IOException("The folder " & subFolderName & " already exists.")
        Directory.CreateDirectory(folder)
        Return New TaskFolder(_service, folder)
    End Function

    Public ReadOnly Property Tasks As TaskCollection
        Get
            Return New TaskCollection(Directory.GetFiles(_folder, "*.task.xml").OrderBy(Function(file) file).Select(Function(file) New Task(_service, file)).ToList())
        End Get
    End Property

    ''' <summary>
    ''' The password is ignored and nothing is checked against the account; the library hands both
    ''' to the Task Scheduler service, which refuses a wrong password.
    ''' </summary>
    Public Function RegisterTaskDefinition(ByVal taskPath As String, ByVal definition As TaskDefinition, ByVal createType As TaskCreation, ByVal userId As String, Optional ByVal password As String = Nothing, Optional ByVal logonType As TaskLogonType = TaskLogonType.S4U) As Task
        Dim file As String = Path.Combine(_folder, taskPath & ".task.xml")
        If IO.File.Exists(file) AndAlso (createType And TaskCreation.Update) = 0 Then Throw New IOException("The task " & taskPath & " already exists.")
        If Not IO.File.Exists(file) AndAlso (createType And TaskCreation.Create) = 0 Then Throw New FileNotFoundException("There is no task " & taskPath & ".")
        definition.Principal.UserId = userId
        definition.Principal.LogonType = logonType
        Dim task As New Task(_service, file)
        task.Save(definition)
        Return task
    End Function

    Public Sub DeleteTask(ByVal taskName As String, Optional ByVal exceptionOnNotExists As Boolean = True)
        Dim file As String = Path.Combine(_folder, taskName & ".task.xml")
        If Not IO.File.Exists(file) AndAlso exceptionOnNotExists Then Throw New FileNotFoundException("There is no task " & taskName & ".")
        IO.File.Delete(file)
    End Sub

End Class

Public Class TaskCollection
    Implements IEnumerable(Of Task)

    Private ReadOnly _tasks As List(Of Task)

    Friend Sub New(ByVal tasks As List(Of Task))
        _tasks = tasks
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return _tasks.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal taskName As String) As Task
        Get
            Dim found As Task = _tasks.FirstOrDefault(Function(task) String.Equals(task.Name, taskName, StringComparison.OrdinalIgnoreCase))
            If found Is Nothing Then Throw New ArgumentException("There is no task " & taskName & ".")
            Return found
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator(Of Task) Implements IEnumerable(Of Task).GetEnumerator
        Return _tasks.GetEnumerator()
    End Function

    Private Function GetEnumeratorOfObjects() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _tasks.GetEnumerator()
    End Function

End Class

Public Class Task

    Private ReadOnly _file As String

    Friend Sub New(ByVal service As TaskService, ByVal file As String)
        TaskService = service
        _file = file
    End Sub

    Public ReadOnly Property TaskService As TaskService

    Public ReadOnly Property Name As String
        Get
            Dim fileName As String = Path.GetFileName(_file)
            Return fileName.Substring(0, fileName.Length - ".task.xml".Length)
        End Get
    End Property

    Private Function Load() As XElement
        Return XElement.Load(_file)
    End Function

    Friend Sub Save(ByVal definition As TaskDefinition)
        definition.ToXml().Save(_file)
    End Sub

    ''' <summary>
    ''' Read from the task file once; a change to it is kept by RegisterChanges or when it is
    ''' registered again.
    ''' </summary>
    Public ReadOnly Property Definition As TaskDefinition
        Get
            If _definition Is Nothing Then _definition = TaskDefinition.FromXml(Load())
            Return _definition
        End Get
    End Property
    Private _definition As TaskDefinition

    ''' <summary>
    ''' Writes the changed definition back to the task file; the record of its last run stays.
    ''' </summary>
    Public Sub RegisterChanges()
        Dim previous As XElement = Load()
        Dim task As XElement = Definition.ToXml()
        For Each kept As String In {"LastRunTime", "ProcessId"}
            If previous.Attribute(kept) IsNot Nothing Then task.SetAttributeValue(kept, previous.Attribute(kept).Value)
        Next
        task.Save(_file)
    End Sub

    Public Property Enabled As Boolean
        Get
            Return Boolean.Parse(Load().@Enabled)
        End Get
        Set(ByVal value As Boolean)
            Dim task As XElement = Load()
            task.@Enabled = value.ToString()
            task.Save(_file)
            If _definition IsNot Nothing Then _definition.Settings.Enabled = value
        End Set
    End Property

    Private Function RunningProcess() As Process
        Dim id As String = Load().@ProcessId
        If id Is Nothing Then Return Nothing
        Try
            Dim running As Process = Process.GetProcessById(Integer.Parse(id))
            If running.HasExited Then Return Nothing
            Return running
        Catch ex As ArgumentException
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Only Disabled, Running or Ready are given here; the library can also report Queued and
    ''' Unknown.
    ''' </summary>
    Public ReadOnly Property State As TaskState
        Get
            If Not Enabled Then Return TaskState.Disabled
            If RunningProcess() IsNot Nothing Then Return TaskState.Running
            Return TaskState.Ready
        End Get
    End Property

    Public ReadOnly Property LastRunTime As DateTime
        Get
            Dim last As String = Load().@LastRunTime
            If last Is Nothing Then Return DateTime.MinValue
            Return DateTime.Parse(last, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind)
        End Get
    End Property

    ''' <summary>
    ''' The soonest time one of its triggers fires; DateTime.MinValue when disabled or never.
    ''' </summary>
    Public ReadOnly Property NextRunTime As DateTime
        Get
            If Not Enabled Then Return DateTime.MinValue
            Dim now As DateTime = DateTime.Now
            Dim times = Definition.Triggers.Select(Function(trigger) trigger.NextRunAfter(now)).Where(Function(time) time <> DateTime.MinValue)
            Return If(times.Any(), times.Min(), DateTime.MinValue)
        End Get
    End Property

    ''' <summary>
    ''' Starts the program of each of its actions: the path is taken from the working directory when
    ''' it is not rooted; a .exe is run by Mono where Mono runs this program.
    ''' </summary>
    Public Function Run(ParamArray parameters As String()) As Process
        ' Starts each program itself as the current user, ignores the parameters and returns the
        ' last Process started, or Nothing when there is no exec action; the library asks the Task
        ' Scheduler service to run the task under its account, passes the parameters on and
        ' returns a RunningTask.
        Dim started As Process = Nothing
        For Each exec As ExecAction In Definition.Actions.OfType(Of ExecAction)()
            ' The paths are Windows paths: their backslashes are this machine's separators.
            Dim program As String = exec.Path.Replace("\"c, Path.DirectorySeparatorChar)
            Dim folder As String = If(exec.WorkingDirectory, "").Replace("\"c, Path.DirectorySeparatorChar)
            If Not Path.IsPathRooted(program) AndAlso folder <> "" Then program = Path.Combine(folder, program)
            Dim info As New ProcessStartInfo(program, exec.Arguments) With {.UseShellExecute = False, .WorkingDirectory = folder}
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso program.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then
                info.FileName = "mono"
                info.Arguments = """" & program & """ " & exec.Arguments
            End If
            started = Process.Start(info)
            Dim task As XElement = Load()
            task.SetAttributeValue("LastRunTime", DateTime.Now.ToString("o", Globalization.CultureInfo.InvariantCulture))
            task.SetAttributeValue("ProcessId", started.Id)
            task.Save(_file)
        Next
        Return started
    End Function

    Public Sub [Stop]()
        Dim running As Process = RunningProcess()
        If running IsNot Nothing Then running.Kill()
    End Sub

End Class

End Namespace
