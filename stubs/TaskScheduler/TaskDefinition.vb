' Stand-in for the Windows Task Scheduler managed wrapper: what a task is made of, and how it is kept
' in its task file.
Imports System.Globalization
Imports System.Reflection

Namespace Microsoft.Win32.TaskScheduler

Public MustInherit Class Action
End Class

Public Class ExecAction
    Inherits Action

    Public Sub New()
    End Sub

    Public Sub New(ByVal path As String, ByVal arguments As String, ByVal workingDirectory As String)
        Me.Path = path
        Me.Arguments = arguments
        Me.WorkingDirectory = workingDirectory
    End Sub

    Public Property Path As String
    Public Property Arguments As String
    Public Property WorkingDirectory As String
End Class

Public Class RegistrationInfo
    Public Property Description As String
End Class

Public Class TaskPrincipal
    Public Property UserId As String
    Public Property LogonType As TaskLogonType
    Public Property RunLevel As TaskRunLevel
End Class

Public Class IdleSettings
    Public Property StopOnIdleEnd As Boolean = True
End Class

Public Class TaskSettings
    Public Property DisallowStartIfOnBatteries As Boolean = True
    Public Property StopIfGoingOnBatteries As Boolean = True
    Public Property Enabled As Boolean = True
    Public ReadOnly Property IdleSettings As New IdleSettings
End Class

Public Class TaskDefinition

    ''' <summary>
    ''' These are plain lists here; the library gives its own TriggerCollection and ActionCollection
    ''' types.
    ''' </summary>
    Public ReadOnly Property Triggers As New List(Of Trigger)
    Public ReadOnly Property Actions As New List(Of Action)
    Public ReadOnly Property RegistrationInfo As New RegistrationInfo
    Public ReadOnly Property Principal As New TaskPrincipal
    Public ReadOnly Property Settings As New TaskSettings

    Private Shared Function TriggerProperties(ByVal trigger As Trigger) As IEnumerable(Of PropertyInfo)
        Return trigger.GetType().GetProperties().Where(Function(member) member.CanWrite)
    End Function

    ''' <summary>
    ''' Writes a format of this stub's own that holds only exec actions and each trigger's writable
    ''' properties, whereas the library keeps a task in the Task Scheduler's XML schema; any other
    ''' kind of action is not saved.
    ''' </summary>
    Friend Function ToXml() As XElement
        Dim task As New XElement("Task",
            New XAttribute("Description", If(RegistrationInfo.Description, "")),
            New XAttribute("UserId", If(Principal.UserId, "")), New XAttribute("LogonType", Principal.LogonType),
            New XAttribute("RunLevel", Principal.RunLevel), New XAttribute("Enabled", Settings.Enabled))
        For Each exec As ExecAction In Actions.OfType(Of ExecAction)()
            task.Add(New XElement("Exec", New XAttribute("Path", exec.Path), New XAttribute("Arguments", If(exec.Arguments, "")), New XAttribute("WorkingDirectory", If(exec.WorkingDirectory, ""))))
        Next
        For Each trigger As Trigger In Triggers
            Dim element As New XElement(trigger.GetType().Name, New XAttribute("Interval", trigger.Repetition.Interval.ToString()), New XAttribute("Duration", trigger.Repetition.Duration.ToString()))
            For Each member As PropertyInfo In TriggerProperties(trigger)
                Dim value As Object = member.GetValue(trigger)
                If TypeOf value Is Integer() Then value = String.Join(",", CType(value, Integer()))
                If TypeOf value Is DateTime Then value = CDate(value).ToString("o", CultureInfo.InvariantCulture)
                element.Add(New XAttribute(member.Name, value))
            Next
            task.Add(element)
        Next
        Return task
    End Function

    Friend Shared Function FromXml(ByVal task As XElement) As TaskDefinition
        Dim definition As New TaskDefinition
        definition.RegistrationInfo.Description = task.@Description
        definition.Principal.UserId = task.@UserId
        definition.Principal.LogonType = [Enum].Parse(GetType(TaskLogonType), task.@LogonType)
        definition.Principal.RunLevel = [Enum].Parse(GetType(TaskRunLevel), task.@RunLevel)
        definition.Settings.Enabled = Boolean.Parse(task.@Enabled)
        For Each exec As XElement In task.Elements("Exec")
            definition.Actions.Add(New ExecAction(exec.@Path, exec.@Arguments, exec.@WorkingDirectory))
        Next
        For Each element As XElement In task.Elements().Where(Function(child) child.Name.LocalName.EndsWith("Trigger"))
            Dim trigger As Trigger = Activator.CreateInstance(Type.GetType(GetType(Trigger).Namespace & "." & element.Name.LocalName))
            trigger.Repetition.Interval = TimeSpan.Parse(element.@Interval)
            trigger.Repetition.Duration = TimeSpan.Parse(element.@Duration)
            For Each member As PropertyInfo In TriggerProperties(trigger)
                Dim text As String = element.Attribute(member.Name).Value
                If member.PropertyType Is GetType(Integer()) Then
                    member.SetValue(trigger, text.Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(part) Integer.Parse(part)).ToArray())
                ElseIf member.PropertyType.IsEnum Then
                    member.SetValue(trigger, [Enum].Parse(member.PropertyType, text))
                ElseIf member.PropertyType Is GetType(DateTime) Then
                    member.SetValue(trigger, DateTime.Parse(text, CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind))
                Else
                    member.SetValue(trigger, Convert.ChangeType(text, member.PropertyType, CultureInfo.InvariantCulture))
                End If
            Next
            definition.Triggers.Add(trigger)
        Next
        Return definition
    End Function

End Class

End Namespace
