' Holds the state of a Windows Forms window built around the managed Task Scheduler wrapper: a
' task reference, paths and arguments for a task's action, shared file locations, lookup
' dictionaries and a log buffer, plus the controls the form shows. The controls are declared
' WithEvents, so any handler that names one of them in a Handles clause is attached when the field
' is assigned and detached when it is reassigned. Constructing the form runs the field
' initializers first and then InitializeComponent. Disposing it releases the component container
' before the base form tears itself down.
Imports System.Security
Imports System.Text
Imports System.Management
Imports System.Windows.Forms

Imports Microsoft.Win32.TaskScheduler
Imports System.Xml.XPath
Imports System.Collections.Generic
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Web.Services.Protocols
Imports Microsoft.Win32

Namespace AutomateScheduler

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AutoScheduler

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level makes this field Private, and with no initializer it reads Nothing until
    ''' something assigns it.
    ''' </summary>
    Dim _storedFileName As String

    ''' <summary>
    ''' A Shared ReadOnly field can be assigned only in its declaration or in a Shared constructor,
    ''' so it stays Nothing unless a Shared constructor of this class sets it; code that formats
    ''' with it must allow for that.
    ''' </summary>
    Public Shared ReadOnly ExceptionFormatString As String

    ''' <summary>
    ''' Shared, so one value is seen by every instance of the form and outlives any single window;
    ''' setting it from one form changes it for all of them.
    ''' </summary>
    Public Shared Remotefileurl As String

    ''' <summary>
    ''' Follows the same sharing rule as Remotefileurl, so it holds one value for every instance of
    ''' the form.
    ''' </summary>
    Public Shared Localfileurl As String

    ''' <summary>
    ''' Task object from the Microsoft.Win32.TaskScheduler library; it starts as Nothing, so readers
    ''' must check it before touching its definition or triggers.
    ''' </summary>
    Public TaskToGet As Microsoft.Win32.TaskScheduler.Task

#Region " general variables for task attributes"

    ''' <summary>
    ''' These three strings are per instance and start as Nothing; they are Public, so other code
    ''' can set them before the form reads them.
    ''' </summary>
    Public ThisArgumentsFileNameToUpdate As String

    Public ThisWorkingDirectory As String

    Public ThisFilePathToUpdate As String

#End Region

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields are what Handles clauses bind to; assigning a new control to one of these
    ''' moves its handlers to the new instance, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents textBoxSharepoint As System.Windows.Forms.TextBox
    Friend WithEvents textBoxSpPath As System.Windows.Forms.TextBox
    Friend WithEvents buttonSetSp As System.Windows.Forms.Button
    Friend WithEvents textBoxRemotePath As System.Windows.Forms.TextBox
    Friend WithEvents buttonSetRemotePath As System.Windows.Forms.Button
    Friend WithEvents checkBoxSaveLocal As System.Windows.Forms.CheckBox
    Friend WithEvents checkBoxRemoteSave As System.Windows.Forms.CheckBox
    Friend WithEvents buttonRefresh As System.Windows.Forms.Button
    Friend WithEvents buttonEditSelectedTask As System.Windows.Forms.Button
    Friend WithEvents buttonRemoveTask As System.Windows.Forms.Button
    Friend WithEvents listViewTasks As System.Windows.Forms.ListView
    Friend WithEvents checkBoxEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents labelOneTimeOnlyTag2 As System.Windows.Forms.Label
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents startDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents tabControlMode2 As System.Windows.Forms.TabControl
    Friend WithEvents numericUpDownDaily2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents labelDailyEvery2 As System.Windows.Forms.Label
    Friend WithEvents labelDailyDay2 As System.Windows.Forms.Label
    Friend WithEvents tabPageWeekly2 As System.Windows.Forms.TabPage
    Friend WithEvents labelWeeklyDays2 As System.Windows.Forms.Label
    Friend WithEvents checkedListBoxWeeklyDays2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents tabPageMonthly2 As System.Windows.Forms.TabPage
    Friend WithEvents tabControlMonthlyMode2 As System.Windows.Forms.TabControl
    Friend WithEvents tabPageMonthlyDayOfMonth2 As System.Windows.Forms.TabPage
    Friend WithEvents checkedListBoxMonthlyDays2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents tabPageMonthlyWeekDay2 As System.Windows.Forms.TabPage
    Friend WithEvents checkedListBoxMonthlyWeekNumber2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents checkedListBoxMonthlyWeekDay2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents checkedListBoxMonthlyMonths2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents checkBoxExpire As System.Windows.Forms.CheckBox
    Friend WithEvents endDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents textBoxTaskName As System.Windows.Forms.TextBox
    Friend WithEvents labelStartDate2 As System.Windows.Forms.Label
    Friend WithEvents buttonScheduleTask As System.Windows.Forms.Button
    Friend WithEvents labelSmtpConfigured As System.Windows.Forms.Label
    Friend WithEvents textBoxFrom As System.Windows.Forms.TextBox
    Friend WithEvents textBoxTo As System.Windows.Forms.TextBox
    Friend WithEvents buttonCustTemp As System.Windows.Forms.Button
    Friend WithEvents checkBoxAttachment As System.Windows.Forms.CheckBox
    Friend WithEvents richTextBoxMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents textBoxSubject As System.Windows.Forms.TextBox
    Friend WithEvents checkBoxEmbedHtml As System.Windows.Forms.CheckBox
    Friend WithEvents checkBoxEnableEmail As System.Windows.Forms.CheckBox
    Friend WithEvents checkBoxSaveLocations As System.Windows.Forms.CheckBox
    Friend WithEvents labelReportName As System.Windows.Forms.Label
    Friend WithEvents flowTriggerPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents labelExpires As System.Windows.Forms.Label
    Friend WithEvents labelType As System.Windows.Forms.Label
    Friend WithEvents labelEnabled As System.Windows.Forms.Label
    Friend WithEvents flowLocationPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents labelSp As System.Windows.Forms.Label
    Friend WithEvents labelRemote As System.Windows.Forms.Label
    Friend WithEvents labelLocal As System.Windows.Forms.Label
    Friend WithEvents flowEmailPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents labelSmtp As System.Windows.Forms.Label
    Friend WithEvents labelEmbed As System.Windows.Forms.Label
    Friend WithEvents labelAttachment As System.Windows.Forms.Label
    Friend WithEvents labelExtName As System.Windows.Forms.Label
    ''' <summary>
    ''' Both context menus are WithEvents fields like the rest, so their item handlers follow the
    ''' same attach-on-assign rule.
    ''' </summary>
    Friend WithEvents contextMenuFileFormat As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents labelMimic As System.Windows.Forms.Label
    Friend WithEvents buttonInfo As System.Windows.Forms.Button
    Friend WithEvents panelRemoteSave As System.Windows.Forms.Panel
    Friend WithEvents panelSp As System.Windows.Forms.Panel
    Friend WithEvents buttonButton As System.Windows.Forms.Button
    Friend WithEvents contextMenuTask As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolStripMenuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents checkBoxNotifyLink As System.Windows.Forms.CheckBox
    Friend WithEvents buttonViewLog As System.Windows.Forms.Button
    Friend WithEvents buttonEnableTask As System.Windows.Forms.Button
    Friend WithEvents toolStripMenuRun As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuDisable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents buttonAddReportInfo As System.Windows.Forms.Button
    Friend WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents buttonAccount As System.Windows.Forms.Button
    Friend WithEvents columnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panel4 As System.Windows.Forms.Panel
    Friend WithEvents panel10 As System.Windows.Forms.Panel
    Friend WithEvents panel6 As System.Windows.Forms.Panel
    Friend WithEvents panel11 As System.Windows.Forms.Panel
    Friend WithEvents tableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents panel12 As System.Windows.Forms.Panel
    Friend WithEvents panel13 As System.Windows.Forms.Panel
    Friend WithEvents tableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panel5 As System.Windows.Forms.Panel
    Friend WithEvents panel14 As System.Windows.Forms.Panel
    Friend WithEvents panel15 As System.Windows.Forms.Panel
    Friend WithEvents panel16 As System.Windows.Forms.Panel
    Friend WithEvents panel3 As System.Windows.Forms.Panel
    Friend WithEvents buttonRestore As System.Windows.Forms.Button
    Friend WithEvents button1 As System.Windows.Forms.Button
    Friend WithEvents button4 As System.Windows.Forms.Button


    ''' <summary>
    ''' Instance field initializers run after the base Form constructor and before the body of Sub
    ''' New, so this reader already exists by the time InitializeComponent runs.
    ''' </summary>
    Private _configReader As New ConfigReader()
    ''' <summary>
    ''' Inside this class the bare name DayOfWeek resolves to this dictionary rather than the
    ''' System.DayOfWeek enumeration, so code here that needs the enum must write System.DayOfWeek
    ''' in full.
    ''' </summary>
    Public DayOfWeek As New Dictionary(Of String, Integer)()
    ''' <summary>
    ''' These dictionaries start empty and are Public and mutable, so any caller can fill them;
    ''' Dictionary.Add throws on a duplicate key, while assigning through the indexer overwrites the
    ''' old value.
    ''' </summary>
    Public WeekOccurrence As New Dictionary(Of String, Integer)()
    Public MonthsOfTheYear As New Dictionary(Of String, Integer)()
    ''' <summary>
    ''' Each form gets its own buffer, so text appended by one window does not mix with another's.
    ''' </summary>
    Private _logBuilder As New StringBuilder()


    ''' <summary>
    ''' The constructor body does nothing but call InitializeComponent, after the field initializers
    ''' above have already run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the container is disposed only on an explicit
            ' Dispose; the IsNot Nothing test covers a form whose container was never created.
            If disposing AndAlso (Me._components IsNot Nothing) Then
                Me._components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form still releases its handle and child controls even
            ' when disposing the container throws.
            MyBase.Dispose(disposing)
        End Try

    End Sub
End Class
End Namespace
