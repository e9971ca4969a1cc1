Imports System.Collections.Generic
Imports System.Text
Imports Microsoft.Win32.TaskScheduler
Imports System.Security
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Management
Imports System.Web.Services.Protocols
Imports Microsoft.Win32


Namespace AutomateScheduler
Partial Public Class AutoScheduler
    Inherits Form

    Private _configReader As New ConfigReader()
    Public DayOfWeek As New Dictionary(Of String, Integer)()
    Public WeekOccurrence As New Dictionary(Of String, Integer)()
    Public MonthsOfTheYear As New Dictionary(Of String, Integer)()
    Private _logBuilder As New StringBuilder()


    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose; a finalizer call (disposing
            ' False) must not touch managed objects.
            If disposing AndAlso (Me._components IsNot Nothing) Then
                Me._components.Dispose()
            End If
        Finally
            ' Runs in Finally so the form's own resources are released even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try

    End Sub
End Class
End Namespace
