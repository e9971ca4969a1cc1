' Holds the state of a Windows Forms report window that works with directory search results,
' tables and text output. The designer fields hold the labels, buttons, panels, text boxes,
' progress bar and background worker, and WithEvents lets Handles clauses attach their events. The
' public and shared fields carry counters, flags, lists and dictionaries between members. None of
' them is initialized here, so each reference field stays Nothing until something assigns it.
' Dispose releases the designer's component container before the base form cleans up.
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports Microsoft.Win32
Imports System.Text

Namespace DirectorySearchReport
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainGridForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' e is True only on an explicit Dispose call, so managed components are released only
            ' then and not during finalization. The Nothing check covers a form whose container
            ' was never created.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Always runs, so the handle and child controls of the base Form are released whatever
            ' happened above.
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' BackgroundWorker raises DoWork on a thread-pool thread, while ProgressChanged and
    ''' RunWorkerCompleted are raised on the thread that started it.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnViewProg As System.Windows.Forms.Button
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Querypanel As System.Windows.Forms.Panel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblnow As System.Windows.Forms.Label
    Friend WithEvents lblsep As System.Windows.Forms.Label
    Friend WithEvents lbltot As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTimer As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

    Public _reportFilePath As String
    ''' <summary>
    ''' Shared, so every instance of this form sees the same list.
    ''' </summary>
    Public Shared ExportedRecords As List(Of String)
    Public _currentPage As Integer
    Public _totalPages As Integer
    Public _resultsListView As ListView
    Public _bytesProcessed As Long
    Public _domainName As String
    Public _userName As String
    Public _elapsedTicks As Long
    Public _filterText As String
    Public _sortColumn As String
    Public _ldapPath As String
    ''' <summary>
    ''' Shared flag, so it is one value for the whole application rather than one per open form.
    ''' </summary>
    Public Shared _isRunningQuery As Boolean
    Public _isCancelRequested As Boolean
    Public _outputFileName As String
    Public Shared ProcessedFiles As List(Of String)
    Public _reportHeader As String

#Region "Variables declaration"
    ''' <summary>
    ''' Each constant is a distinct power of two with one bit set, so values can be joined with Or
    ''' and tested with And, e.g. (x And FlagBit4) &lt;&gt; 0.
    ''' </summary>
    Const FlagBit0 As Integer = 1
    Const FlagBit1 As Integer = 2
    Const FlagBit3 As Integer = 8
    Const FlagBit4 As Integer = 16
    Const FlagBit5 As Integer = 32
    Const FlagBit6 As Integer = 64
    Const FlagBit7 As Integer = 128
    Const FlagBit8 As Integer = 256
    Const FlagBit9 As Integer = 512
    Const FlagBit11 As Integer = &H800
    Const FlagBit12 As Integer = &H1000
    Const FlagBit13 As Integer = &H2000
    Const FlagBit16 As Integer = &H10000
    Const FlagBit17 As Integer = &H20000
    Const FlagBit18 As Integer = &H40000
    Const FlagBit19 As Integer = &H80000
    Const FlagBit20 As Integer = &H100000
    Const FlagBit21 As Integer = &H200000
    Const FlagBit22 As Integer = &H400000
    Const FlagBit23 As Integer = &H800000
    Const FlagBit24 As Integer = &H1000000
    ''' <summary>
    ''' These reuse the values 2, 4 and 8. Two of them equal FlagBit1 and FlagBit3, so a value with
    ''' bit 8 set passes both the ExtraFlagBit3 test and the FlagBit3 test.
    ''' </summary>
    Const ExtraFlagBit1 As Integer = 2
    Const ExtraFlagBit2 As Integer = 4
    Const ExtraFlagBit3 As Integer = 8
    ''' <summary>
    ''' Declared UInt32 with the UI suffix because &amp;H80000000 as an Integer literal is
    ''' -2147483648. As UInt32 it keeps the positive value 2147483648.
    ''' </summary>
    Const FlagBit31 As UInt32 = &H80000000UI


    ''' <summary>
    ''' The Visual Basic Collection type is indexed from 1, not 0.
    ''' </summary>
    Public _pendingItems As Microsoft.VisualBasic.Collection
    Public _hasResults As Boolean
    Public _lastError As String
    Public _foundUsers As List(Of String)
    Private _pendingGroups As List(Of String)
    Public _skippedEntries As List(Of String)
    Private _errorLines As List(Of String)
    Private _countsByCode As Dictionary(Of Integer, Integer)
    Public _namesById As Dictionary(Of Integer, String)
    ''' <summary>
    ''' Shared DateTime fields default to DateTime.MinValue until they are assigned.
    ''' </summary>
    Public Shared StartTime As DateTime
    Public Shared EndTime As DateTime
    Public _isPaused As Boolean
    Public _resultTable As DataTable
    ''' <summary>
    ''' SearchResultCollection implements IDisposable and is not part of _components.
    ''' </summary>
    Private _directoryResults As SearchResultCollection
    Private _lastRefreshTime As Date
    Public _reportLines As List(Of String)
    Public _isExporting As Boolean
    Public _searchFilter As String
    Public _attributeValues As Dictionary(Of String, String)
    Public _sizeByFile As Dictionary(Of String, Long)
    Public _pathByName As Dictionary(Of String, String)
    Public _timesByFile As Dictionary(Of String, Long)
    Public _bytesByFolder As Dictionary(Of String, Long)
    Public _ticksByUser As Dictionary(Of String, Long)
    Public _namesByKey As Dictionary(Of String, String)
    Public _queuedPaths As List(Of String)
    Public _indexByName As Dictionary(Of String, Integer)
    Public _countByName As Dictionary(Of String, Integer)
    Public _durationsByKey As Dictionary(Of String, Long)
    Public _totalsByKey As Dictionary(Of String, Long)
    Public _valuesByColumn As Dictionary(Of String, String)
    Public _exportRows As List(Of String)
    Public _searchResults As SearchResultCollection
    Public _outputLines As List(Of String)
    Public _selectedItems As List(Of String)
    Public _headerNames As List(Of String)
    Public _logBuilder As StringBuilder
    Public _warnings As List(Of String)
    Public _reportBuilder As StringBuilder
    Public _isSorted As Boolean
    Public _isFiltered As Boolean
    ''' <summary>
    ''' A DataView sorts and filters the rows of its DataTable without copying them, so changes to
    ''' the table show up through the view.
    ''' </summary>
    Public _resultView As DataView
    Public Shared _isBusy As Boolean
    Public _isQueryActive As Boolean

#End Region
End Class
End Namespace
