Namespace AutomateScheduler
Partial Class AutoScheduler
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabTaskTrigger = New System.Windows.Forms.TabPage()
        Me.PanelMainTask = New System.Windows.Forms.Panel()
        Me.tableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ChbEnabled = New System.Windows.Forms.CheckBox()
        Me.labelOneTimeOnlyTag = New System.Windows.Forms.Label()
        Me.txttaskname = New System.Windows.Forms.TextBox()
        Me.checkBoxOneTimeOnlyActive = New System.Windows.Forms.CheckBox()
        Me.dateTimePickerStartDate = New System.Windows.Forms.DateTimePicker()
        Me.labelStartDate = New System.Windows.Forms.Label()
        Me.dateTimePickerTriggerTime = New System.Windows.Forms.DateTimePicker()
        Me.tabControlMode = New System.Windows.Forms.TabControl()
        Me.tabPageDaily = New System.Windows.Forms.TabPage()
        Me.numericUpDownDaily = New System.Windows.Forms.NumericUpDown()
        Me.tabPageWeekly = New System.Windows.Forms.TabPage()
        Me.NumericweekUpDown = New System.Windows.Forms.NumericUpDown()
        Me.checkedListBoxWeeklyDays = New System.Windows.Forms.CheckedListBox()
        Me.tabPageMonthly = New System.Windows.Forms.TabPage()
        Me.checkedListBoxMonthlyMonths = New System.Windows.Forms.CheckedListBox()
        Me.tabControlMonthlyMode = New System.Windows.Forms.TabControl()
        Me.tabPageMonthlyDayOfMonth = New System.Windows.Forms.TabPage()
        Me.checkedListBoxMonthlyDays = New System.Windows.Forms.CheckedListBox()
        Me.tabPageMonthlyWeekDay = New System.Windows.Forms.TabPage()
        Me.checkedListBoxMonthlyWeekNumber = New System.Windows.Forms.CheckedListBox()
        Me.checkedListBoxMonthlyWeekDay = New System.Windows.Forms.CheckedListBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ChkExpire = New System.Windows.Forms.CheckBox()
        Me.dateTimePickerEndDate = New System.Windows.Forms.DateTimePicker()
        Me.button4 = New System.Windows.Forms.Button()
        Me.TabEmail = New System.Windows.Forms.TabPage()
        Me.PanelMainEmail = New System.Windows.Forms.Panel()
        Me.tableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.ChkEnableEmail = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblSMTPconfigured = New System.Windows.Forms.Label()
        Me.BtnCustTemp = New System.Windows.Forms.Button()
        Me.TxbFrom = New System.Windows.Forms.TextBox()
        Me.TxbTo = New System.Windows.Forms.TextBox()
        Me.TxbSubject = New System.Windows.Forms.TextBox()
        Me.RTxbMessage = New System.Windows.Forms.RichTextBox()
        Me.BtnAddReportINfo = New System.Windows.Forms.Button()
        Me.ChkAttachment = New System.Windows.Forms.CheckBox()
        Me.ChkNotifylink = New System.Windows.Forms.CheckBox()
        Me.ChkEmbedHtml = New System.Windows.Forms.CheckBox()
        Me.RadioClearTxt = New System.Windows.Forms.RadioButton()
        Me.RadioHtml = New System.Windows.Forms.RadioButton()
        Me.panel14 = New System.Windows.Forms.Panel()
        Me.PicBlue = New System.Windows.Forms.PictureBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.PicGrey = New System.Windows.Forms.PictureBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.lblmimic = New System.Windows.Forms.Label()
        Me.TabSaveLocation = New System.Windows.Forms.TabPage()
        Me.PanelMainLocation = New System.Windows.Forms.Panel()
        Me.tableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ChkSaveLocations = New System.Windows.Forms.CheckBox()
        Me.ChkSaveLocal = New System.Windows.Forms.CheckBox()
        Me.TxbLocalPath = New System.Windows.Forms.TextBox()
        Me.BtnLocalBrowse = New System.Windows.Forms.Button()
        Me.ChkRemoteSave = New System.Windows.Forms.CheckBox()
        Me.btninfo = New System.Windows.Forms.Button()
        Me.pnlremotesave = New System.Windows.Forms.Panel()
        Me.TxbRemotePath = New System.Windows.Forms.TextBox()
        Me.BtnSetRemotePath = New System.Windows.Forms.Button()
        Me.ChkSharePoint = New System.Windows.Forms.CheckBox()
        Me.pnlsp = New System.Windows.Forms.Panel()
        Me.TxbSharepoint = New System.Windows.Forms.TextBox()
        Me.TxbSpPath = New System.Windows.Forms.TextBox()
        Me.BtnSetSP = New System.Windows.Forms.Button()
        Me.BtnRestore = New System.Windows.Forms.Button()
        Me.TabTaskList = New System.Windows.Forms.TabPage()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.BtnEditSelectedTask = New System.Windows.Forms.Button()
        Me.BtnRunSelected = New System.Windows.Forms.Button()
        Me.BtnRemoveTask = New System.Windows.Forms.Button()
        Me.BtnEnableTask = New System.Windows.Forms.Button()
        Me.BtnDisable = New System.Windows.Forms.Button()
        Me.BtnButton = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.BtnAccount = New System.Windows.Forms.Button()
        Me.BtnViewLog = New System.Windows.Forms.Button()
        Me.StatusLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowTrigger = New System.Windows.Forms.FlowLayoutPanel()
        Me.LinkTrigger = New System.Windows.Forms.LinkLabel()
        Me.lbltype = New System.Windows.Forms.Label()
        Me.lblenabled = New System.Windows.Forms.Label()
        Me.lblexpires = New System.Windows.Forms.Label()
        Me.FlowEmail = New System.Windows.Forms.FlowLayoutPanel()
        Me.LinkEmail = New System.Windows.Forms.LinkLabel()
        Me.lblsmtp = New System.Windows.Forms.Label()
        Me.lblatt = New System.Windows.Forms.Label()
        Me.lblembed = New System.Windows.Forms.Label()
        Me.FlowLocation = New System.Windows.Forms.FlowLayoutPanel()
        Me.LinkFile = New System.Windows.Forms.LinkLabel()
        Me.lbllocal = New System.Windows.Forms.Label()
        Me.lblremote = New System.Windows.Forms.Label()
        Me.lblsp = New System.Windows.Forms.Label()
        Me.FileFormatPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.LinkFileFormat = New System.Windows.Forms.LinkLabel()
        Me.lblExtName = New System.Windows.Forms.Label()
        Me.LinkViewTargets = New System.Windows.Forms.LinkLabel()
        Me.LinkViewColumns = New System.Windows.Forms.LinkLabel()
        Me.LinkViewFilters = New System.Windows.Forms.LinkLabel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.pictureBox8 = New System.Windows.Forms.PictureBox()
        Me.LinkTaskList = New System.Windows.Forms.LinkLabel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblreportname = New System.Windows.Forms.Label()
        Me.BtnScheduleTask = New System.Windows.Forms.Button()
        Me.ContexFileFormat = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ToolStripMenuExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuCsv = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHtml = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ToolStripEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripRun = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDisable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(204, 36)
        Me.TabControl1.Size = New System.Drawing.Size(790, 560)
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabTaskTrigger, Me.TabEmail, Me.TabSaveLocation, Me.TabTaskList})
        '
        'TabTaskTrigger
        '
        Me.TabTaskTrigger.Text = "Trigger"
        Me.TabTaskTrigger.Name = "TabTaskTrigger"
        Me.TabTaskTrigger.Controls.AddRange(New System.Windows.Forms.Control() {Me.PanelMainTask})
        '
        'PanelMainTask
        '
        Me.PanelMainTask.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMainTask.AutoScroll = True
        Me.PanelMainTask.Name = "PanelMainTask"
        Me.PanelMainTask.Controls.AddRange(New System.Windows.Forms.Control() {Me.tableLayoutPanel1})
        '
        'tableLayoutPanel1
        '
        Me.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.tableLayoutPanel1.AutoSize = True
        Me.tableLayoutPanel1.ColumnCount = 1
        Me.tableLayoutPanel1.Name = "tableLayoutPanel1"
        Me.tableLayoutPanel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.ChbEnabled, Me.labelOneTimeOnlyTag, Me.txttaskname, Me.checkBoxOneTimeOnlyActive, Me.dateTimePickerStartDate, Me.labelStartDate, Me.dateTimePickerTriggerTime, Me.tabControlMode, Me.CheckBox2, Me.ComboBox1, Me.Label3, Me.ComboBox2, Me.ChkExpire, Me.dateTimePickerEndDate, Me.button4})
        '
        'ChbEnabled
        '
        Me.ChbEnabled.Text = "Enable Daily Task"
        Me.ChbEnabled.AutoSize = True
        Me.ChbEnabled.Name = "ChbEnabled"
        '
        'labelOneTimeOnlyTag
        '
        Me.labelOneTimeOnlyTag.Text = "Task Name:"
        Me.labelOneTimeOnlyTag.AutoSize = True
        Me.labelOneTimeOnlyTag.Name = "labelOneTimeOnlyTag"
        '
        'txttaskname
        '
        Me.txttaskname.Width = 300
        Me.txttaskname.Name = "txttaskname"
        '
        'checkBoxOneTimeOnlyActive
        '
        Me.checkBoxOneTimeOnlyActive.Text = "One time only"
        Me.checkBoxOneTimeOnlyActive.AutoSize = True
        Me.checkBoxOneTimeOnlyActive.Name = "checkBoxOneTimeOnlyActive"
        '
        'dateTimePickerStartDate
        '
        Me.dateTimePickerStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dateTimePickerStartDate.Name = "dateTimePickerStartDate"
        '
        'labelStartDate
        '
        Me.labelStartDate.Text = "Start time"
        Me.labelStartDate.AutoSize = True
        Me.labelStartDate.Name = "labelStartDate"
        '
        'dateTimePickerTriggerTime
        '
        Me.dateTimePickerTriggerTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dateTimePickerTriggerTime.ShowUpDown = True
        Me.dateTimePickerTriggerTime.Name = "dateTimePickerTriggerTime"
        '
        'tabControlMode
        '
        Me.tabControlMode.Size = New System.Drawing.Size(420, 260)
        Me.tabControlMode.Name = "tabControlMode"
        Me.tabControlMode.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabPageDaily, Me.tabPageWeekly, Me.tabPageMonthly})
        '
        'tabPageDaily
        '
        Me.tabPageDaily.Text = "Daily"
        Me.tabPageDaily.Name = "tabPageDaily"
        Me.tabPageDaily.Controls.AddRange(New System.Windows.Forms.Control() {Me.numericUpDownDaily})
        '
        'numericUpDownDaily
        '
        Me.numericUpDownDaily.Minimum = 1
        Me.numericUpDownDaily.Maximum = 365
        Me.numericUpDownDaily.Location = New System.Drawing.Point(12, 12)
        Me.numericUpDownDaily.Name = "numericUpDownDaily"
        '
        'tabPageWeekly
        '
        Me.tabPageWeekly.Text = "Weekly"
        Me.tabPageWeekly.Name = "tabPageWeekly"
        Me.tabPageWeekly.Controls.AddRange(New System.Windows.Forms.Control() {Me.NumericweekUpDown, Me.checkedListBoxWeeklyDays})
        '
        'NumericweekUpDown
        '
        Me.NumericweekUpDown.Minimum = 1
        Me.NumericweekUpDown.Maximum = 52
        Me.NumericweekUpDown.Location = New System.Drawing.Point(12, 12)
        Me.NumericweekUpDown.Name = "NumericweekUpDown"
        '
        'checkedListBoxWeeklyDays
        '
        Me.checkedListBoxWeeklyDays.CheckOnClick = True
        Me.checkedListBoxWeeklyDays.Location = New System.Drawing.Point(12, 44)
        Me.checkedListBoxWeeklyDays.Size = New System.Drawing.Size(160, 120)
        Me.checkedListBoxWeeklyDays.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.checkedListBoxWeeklyDays.Name = "checkedListBoxWeeklyDays"
        '
        'tabPageMonthly
        '
        Me.tabPageMonthly.Text = "Monthly"
        Me.tabPageMonthly.Name = "tabPageMonthly"
        Me.tabPageMonthly.Controls.AddRange(New System.Windows.Forms.Control() {Me.checkedListBoxMonthlyMonths, Me.tabControlMonthlyMode})
        '
        'checkedListBoxMonthlyMonths
        '
        Me.checkedListBoxMonthlyMonths.CheckOnClick = True
        Me.checkedListBoxMonthlyMonths.Location = New System.Drawing.Point(6, 6)
        Me.checkedListBoxMonthlyMonths.Size = New System.Drawing.Size(120, 200)
        Me.checkedListBoxMonthlyMonths.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.checkedListBoxMonthlyMonths.Name = "checkedListBoxMonthlyMonths"
        '
        'tabControlMonthlyMode
        '
        Me.tabControlMonthlyMode.Location = New System.Drawing.Point(132, 6)
        Me.tabControlMonthlyMode.Size = New System.Drawing.Size(270, 210)
        Me.tabControlMonthlyMode.Name = "tabControlMonthlyMode"
        Me.tabControlMonthlyMode.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabPageMonthlyDayOfMonth, Me.tabPageMonthlyWeekDay})
        '
        'tabPageMonthlyDayOfMonth
        '
        Me.tabPageMonthlyDayOfMonth.Text = "Days"
        Me.tabPageMonthlyDayOfMonth.Name = "tabPageMonthlyDayOfMonth"
        Me.tabPageMonthlyDayOfMonth.Controls.AddRange(New System.Windows.Forms.Control() {Me.checkedListBoxMonthlyDays})
        '
        'checkedListBoxMonthlyDays
        '
        Me.checkedListBoxMonthlyDays.CheckOnClick = True
        Me.checkedListBoxMonthlyDays.MultiColumn = True
        Me.checkedListBoxMonthlyDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.checkedListBoxMonthlyDays.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "Last Day"})
        Me.checkedListBoxMonthlyDays.Name = "checkedListBoxMonthlyDays"
        '
        'tabPageMonthlyWeekDay
        '
        Me.tabPageMonthlyWeekDay.Text = "On"
        Me.tabPageMonthlyWeekDay.Name = "tabPageMonthlyWeekDay"
        Me.tabPageMonthlyWeekDay.Controls.AddRange(New System.Windows.Forms.Control() {Me.checkedListBoxMonthlyWeekNumber, Me.checkedListBoxMonthlyWeekDay})
        '
        'checkedListBoxMonthlyWeekNumber
        '
        Me.checkedListBoxMonthlyWeekNumber.CheckOnClick = True
        Me.checkedListBoxMonthlyWeekNumber.Location = New System.Drawing.Point(6, 6)
        Me.checkedListBoxMonthlyWeekNumber.Size = New System.Drawing.Size(110, 160)
        Me.checkedListBoxMonthlyWeekNumber.Items.AddRange(New Object() {"First", "Second", "Third", "Fourth", "Last"})
        Me.checkedListBoxMonthlyWeekNumber.Name = "checkedListBoxMonthlyWeekNumber"
        '
        'checkedListBoxMonthlyWeekDay
        '
        Me.checkedListBoxMonthlyWeekDay.CheckOnClick = True
        Me.checkedListBoxMonthlyWeekDay.Location = New System.Drawing.Point(122, 6)
        Me.checkedListBoxMonthlyWeekDay.Size = New System.Drawing.Size(130, 160)
        Me.checkedListBoxMonthlyWeekDay.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.checkedListBoxMonthlyWeekDay.Name = "checkedListBoxMonthlyWeekDay"
        '
        'CheckBox2
        '
        Me.CheckBox2.Text = "Repeat task every"
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Name = "CheckBox2"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"1 min", "5 min", "10 min", "15 min", "30 min", "45 min", "1 hour"})
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label3
        '
        Me.Label3.Text = "For a duration of:"
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"Indefinitely", "15 min", "30 min", "45 min", "1 hour", "1 day"})
        Me.ComboBox2.Name = "ComboBox2"
        '
        'ChkExpire
        '
        Me.ChkExpire.Text = "Expire"
        Me.ChkExpire.AutoSize = True
        Me.ChkExpire.Name = "ChkExpire"
        '
        'dateTimePickerEndDate
        '
        Me.dateTimePickerEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dateTimePickerEndDate.Name = "dateTimePickerEndDate"
        '
        'button4
        '
        Me.button4.Text = "Reset"
        Me.button4.AutoSize = True
        Me.button4.Name = "button4"
        '
        'TabEmail
        '
        Me.TabEmail.Text = "E-mail"
        Me.TabEmail.Name = "TabEmail"
        Me.TabEmail.Controls.AddRange(New System.Windows.Forms.Control() {Me.PanelMainEmail})
        '
        'PanelMainEmail
        '
        Me.PanelMainEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMainEmail.AutoScroll = True
        Me.PanelMainEmail.Name = "PanelMainEmail"
        Me.PanelMainEmail.Controls.AddRange(New System.Windows.Forms.Control() {Me.tableLayoutPanel3, Me.ChkEnableEmail})
        '
        'tableLayoutPanel3
        '
        Me.tableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.tableLayoutPanel3.AutoSize = True
        Me.tableLayoutPanel3.ColumnCount = 1
        Me.tableLayoutPanel3.Enabled = False
        Me.tableLayoutPanel3.Name = "tableLayoutPanel3"
        Me.tableLayoutPanel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11, Me.lblSMTPconfigured, Me.BtnCustTemp, Me.TxbFrom, Me.TxbTo, Me.TxbSubject, Me.RTxbMessage, Me.BtnAddReportINfo, Me.ChkAttachment, Me.ChkNotifylink, Me.ChkEmbedHtml, Me.RadioClearTxt, Me.RadioHtml, Me.panel14, Me.lblmimic})
        '
        'ChkEnableEmail
        '
        Me.ChkEnableEmail.Text = "Send the report by e-mail"
        Me.ChkEnableEmail.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkEnableEmail.Name = "ChkEnableEmail"
        '
        'Label11
        '
        Me.Label11.Text = "SMTP configured"
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        '
        'lblSMTPconfigured
        '
        Me.lblSMTPconfigured.Text = "No"
        Me.lblSMTPconfigured.AutoSize = True
        Me.lblSMTPconfigured.Name = "lblSMTPconfigured"
        '
        'BtnCustTemp
        '
        Me.BtnCustTemp.Text = "SMTP settings"
        Me.BtnCustTemp.AutoSize = True
        Me.BtnCustTemp.Name = "BtnCustTemp"
        '
        'TxbFrom
        '
        Me.TxbFrom.Width = 300
        Me.TxbFrom.Name = "TxbFrom"
        '
        'TxbTo
        '
        Me.TxbTo.Width = 300
        Me.TxbTo.Name = "TxbTo"
        '
        'TxbSubject
        '
        Me.TxbSubject.Width = 300
        Me.TxbSubject.Name = "TxbSubject"
        '
        'RTxbMessage
        '
        Me.RTxbMessage.Size = New System.Drawing.Size(300, 90)
        Me.RTxbMessage.Name = "RTxbMessage"
        '
        'BtnAddReportINfo
        '
        Me.BtnAddReportINfo.Text = "Add report info"
        Me.BtnAddReportINfo.AutoSize = True
        Me.BtnAddReportINfo.Name = "BtnAddReportINfo"
        '
        'ChkAttachment
        '
        Me.ChkAttachment.Text = "Attach the report"
        Me.ChkAttachment.AutoSize = True
        Me.ChkAttachment.Name = "ChkAttachment"
        '
        'ChkNotifylink
        '
        Me.ChkNotifylink.Text = "Send the saved locations"
        Me.ChkNotifylink.AutoSize = True
        Me.ChkNotifylink.Name = "ChkNotifylink"
        '
        'ChkEmbedHtml
        '
        Me.ChkEmbedHtml.Text = "Embed the table in the message"
        Me.ChkEmbedHtml.AutoSize = True
        Me.ChkEmbedHtml.Name = "ChkEmbedHtml"
        '
        'RadioClearTxt
        '
        Me.RadioClearTxt.Text = "Clear text"
        Me.RadioClearTxt.AutoSize = True
        Me.RadioClearTxt.Name = "RadioClearTxt"
        '
        'RadioHtml
        '
        Me.RadioHtml.Text = "HTML"
        Me.RadioHtml.AutoSize = True
        Me.RadioHtml.Name = "RadioHtml"
        '
        'panel14
        '
        Me.panel14.Size = New System.Drawing.Size(300, 40)
        Me.panel14.Enabled = False
        Me.panel14.Name = "panel14"
        Me.panel14.Controls.AddRange(New System.Windows.Forms.Control() {Me.PicBlue, Me.RadioButton1, Me.PicGrey, Me.RadioButton2})
        '
        'PicBlue
        '
        Me.PicBlue.BackColor = System.Drawing.Color.SteelBlue
        Me.PicBlue.Location = New System.Drawing.Point(0, 8)
        Me.PicBlue.Size = New System.Drawing.Size(24, 24)
        Me.PicBlue.Name = "PicBlue"
        '
        'RadioButton1
        '
        Me.RadioButton1.Text = "Blue table"
        Me.RadioButton1.Location = New System.Drawing.Point(30, 10)
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Name = "RadioButton1"
        '
        'PicGrey
        '
        Me.PicGrey.BackColor = System.Drawing.Color.Gray
        Me.PicGrey.Location = New System.Drawing.Point(140, 8)
        Me.PicGrey.Size = New System.Drawing.Size(24, 24)
        Me.PicGrey.Name = "PicGrey"
        '
        'RadioButton2
        '
        Me.RadioButton2.Text = "Grey table"
        Me.RadioButton2.Location = New System.Drawing.Point(170, 10)
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Name = "RadioButton2"
        '
        'lblmimic
        '
        Me.lblmimic.Visible = False
        Me.lblmimic.AutoSize = True
        Me.lblmimic.Name = "lblmimic"
        '
        'TabSaveLocation
        '
        Me.TabSaveLocation.Text = "Save location"
        Me.TabSaveLocation.Name = "TabSaveLocation"
        Me.TabSaveLocation.Controls.AddRange(New System.Windows.Forms.Control() {Me.PanelMainLocation})
        '
        'PanelMainLocation
        '
        Me.PanelMainLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMainLocation.AutoScroll = True
        Me.PanelMainLocation.Name = "PanelMainLocation"
        Me.PanelMainLocation.Controls.AddRange(New System.Windows.Forms.Control() {Me.tableLayoutPanel2, Me.ChkSaveLocations})
        '
        'tableLayoutPanel2
        '
        Me.tableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.tableLayoutPanel2.AutoSize = True
        Me.tableLayoutPanel2.ColumnCount = 1
        Me.tableLayoutPanel2.Enabled = False
        Me.tableLayoutPanel2.Name = "tableLayoutPanel2"
        Me.tableLayoutPanel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.ChkSaveLocal, Me.TxbLocalPath, Me.BtnLocalBrowse, Me.ChkRemoteSave, Me.btninfo, Me.pnlremotesave, Me.ChkSharePoint, Me.pnlsp, Me.BtnRestore})
        '
        'ChkSaveLocations
        '
        Me.ChkSaveLocations.Text = "Save the report"
        Me.ChkSaveLocations.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkSaveLocations.Name = "ChkSaveLocations"
        '
        'ChkSaveLocal
        '
        Me.ChkSaveLocal.Text = "Local folder"
        Me.ChkSaveLocal.AutoSize = True
        Me.ChkSaveLocal.Name = "ChkSaveLocal"
        '
        'TxbLocalPath
        '
        Me.TxbLocalPath.Width = 300
        Me.TxbLocalPath.Name = "TxbLocalPath"
        '
        'BtnLocalBrowse
        '
        Me.BtnLocalBrowse.Text = "Browse"
        Me.BtnLocalBrowse.Enabled = False
        Me.BtnLocalBrowse.Name = "BtnLocalBrowse"
        '
        'ChkRemoteSave
        '
        Me.ChkRemoteSave.Text = "Network share"
        Me.ChkRemoteSave.AutoSize = True
        Me.ChkRemoteSave.Name = "ChkRemoteSave"
        '
        'btninfo
        '
        Me.btninfo.Text = "?"
        Me.btninfo.AutoSize = True
        Me.btninfo.Name = "btninfo"
        '
        'pnlremotesave
        '
        Me.pnlremotesave.Size = New System.Drawing.Size(400, 30)
        Me.pnlremotesave.Enabled = False
        Me.pnlremotesave.Name = "pnlremotesave"
        Me.pnlremotesave.Controls.AddRange(New System.Windows.Forms.Control() {Me.TxbRemotePath, Me.BtnSetRemotePath})
        '
        'TxbRemotePath
        '
        Me.TxbRemotePath.Width = 300
        Me.TxbRemotePath.Name = "TxbRemotePath"
        '
        'BtnSetRemotePath
        '
        Me.BtnSetRemotePath.Text = "Browse"
        Me.BtnSetRemotePath.Location = New System.Drawing.Point(306, 0)
        Me.BtnSetRemotePath.Name = "BtnSetRemotePath"
        '
        'ChkSharePoint
        '
        Me.ChkSharePoint.Text = "SharePoint"
        Me.ChkSharePoint.AutoSize = True
        Me.ChkSharePoint.Name = "ChkSharePoint"
        '
        'pnlsp
        '
        Me.pnlsp.Size = New System.Drawing.Size(400, 60)
        Me.pnlsp.Enabled = False
        Me.pnlsp.Name = "pnlsp"
        Me.pnlsp.Controls.AddRange(New System.Windows.Forms.Control() {Me.TxbSharepoint, Me.TxbSpPath, Me.BtnSetSP})
        '
        'TxbSharepoint
        '
        Me.TxbSharepoint.Width = 300
        Me.TxbSharepoint.Name = "TxbSharepoint"
        '
        'TxbSpPath
        '
        Me.TxbSpPath.Width = 300
        Me.TxbSpPath.Location = New System.Drawing.Point(0, 28)
        Me.TxbSpPath.Name = "TxbSpPath"
        '
        'BtnSetSP
        '
        Me.BtnSetSP.Text = "Set"
        Me.BtnSetSP.Location = New System.Drawing.Point(306, 0)
        Me.BtnSetSP.Name = "BtnSetSP"
        '
        'BtnRestore
        '
        Me.BtnRestore.Text = "Restore"
        Me.BtnRestore.AutoSize = True
        Me.BtnRestore.Name = "BtnRestore"
        '
        'TabTaskList
        '
        Me.TabTaskList.Text = "Scheduled tasks"
        Me.TabTaskList.Name = "TabTaskList"
        Me.TabTaskList.Controls.AddRange(New System.Windows.Forms.Control() {Me.ListView1, Me.FlowLayoutPanel8})
        '
        'ListView1
        '
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.FullRowSelect = True
        Me.ListView1.MultiSelect = False
        Me.ListView1.HideSelection = False
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader7, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader9, Me.columnHeader10})
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 120
        Me.ColumnHeader1.Name = "ColumnHeader1"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Status"
        Me.ColumnHeader7.Width = 120
        Me.ColumnHeader7.Name = "ColumnHeader7"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 120
        Me.ColumnHeader2.Name = "ColumnHeader2"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Trigger"
        Me.ColumnHeader3.Width = 120
        Me.ColumnHeader3.Name = "ColumnHeader3"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "E-mail"
        Me.ColumnHeader4.Width = 120
        Me.ColumnHeader4.Name = "ColumnHeader4"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Save location"
        Me.ColumnHeader5.Width = 120
        Me.ColumnHeader5.Name = "ColumnHeader5"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Upload SP"
        Me.ColumnHeader6.Width = 120
        Me.ColumnHeader6.Name = "ColumnHeader6"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Last run"
        Me.ColumnHeader8.Width = 120
        Me.ColumnHeader8.Name = "ColumnHeader8"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Next run"
        Me.ColumnHeader9.Width = 120
        Me.ColumnHeader9.Name = "ColumnHeader9"
        '
        'columnHeader10
        '
        Me.columnHeader10.Text = "Run as"
        Me.columnHeader10.Width = 120
        Me.columnHeader10.Name = "columnHeader10"
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel8.AutoSize = True
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Controls.AddRange(New System.Windows.Forms.Control() {Me.BtnRefresh, Me.BtnEditSelectedTask, Me.BtnRunSelected, Me.BtnRemoveTask, Me.BtnEnableTask, Me.BtnDisable, Me.BtnButton, Me.Button2, Me.BtnAccount, Me.BtnViewLog})
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Text = "Refresh"
        Me.BtnRefresh.AutoSize = True
        Me.BtnRefresh.Name = "BtnRefresh"
        '
        'BtnEditSelectedTask
        '
        Me.BtnEditSelectedTask.Text = "Edit"
        Me.BtnEditSelectedTask.AutoSize = True
        Me.BtnEditSelectedTask.Name = "BtnEditSelectedTask"
        '
        'BtnRunSelected
        '
        Me.BtnRunSelected.Text = "Run"
        Me.BtnRunSelected.AutoSize = True
        Me.BtnRunSelected.Name = "BtnRunSelected"
        '
        'BtnRemoveTask
        '
        Me.BtnRemoveTask.Text = "Remove"
        Me.BtnRemoveTask.AutoSize = True
        Me.BtnRemoveTask.Name = "BtnRemoveTask"
        '
        'BtnEnableTask
        '
        Me.BtnEnableTask.Text = "Enable"
        Me.BtnEnableTask.AutoSize = True
        Me.BtnEnableTask.Name = "BtnEnableTask"
        '
        'BtnDisable
        '
        Me.BtnDisable.Text = "Disable"
        Me.BtnDisable.AutoSize = True
        Me.BtnDisable.Name = "BtnDisable"
        '
        'BtnButton
        '
        Me.BtnButton.Text = "Stop"
        Me.BtnButton.AutoSize = True
        Me.BtnButton.Name = "BtnButton"
        '
        'Button2
        '
        Me.Button2.Text = "Task Scheduler"
        Me.Button2.AutoSize = True
        Me.Button2.Name = "Button2"
        '
        'BtnAccount
        '
        Me.BtnAccount.Text = "Run as account"
        Me.BtnAccount.AutoSize = True
        Me.BtnAccount.Name = "BtnAccount"
        '
        'BtnViewLog
        '
        Me.BtnViewLog.Text = "View log"
        Me.BtnViewLog.AutoSize = True
        Me.BtnViewLog.Name = "BtnViewLog"
        '
        'StatusLayoutPanel
        '
        Me.StatusLayoutPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.StatusLayoutPanel.Width = 200
        Me.StatusLayoutPanel.ColumnCount = 1
        Me.StatusLayoutPanel.Name = "StatusLayoutPanel"
        Me.StatusLayoutPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.FlowTrigger, Me.FlowEmail, Me.FlowLocation, Me.FileFormatPanel, Me.LinkViewTargets, Me.LinkViewColumns, Me.LinkViewFilters, Me.TableLayoutPanel4, Me.Button3, Me.button1})
        '
        'FlowTrigger
        '
        Me.FlowTrigger.AutoSize = True
        Me.FlowTrigger.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowTrigger.Name = "FlowTrigger"
        Me.FlowTrigger.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkTrigger, Me.lbltype, Me.lblenabled, Me.lblexpires})
        '
        'LinkTrigger
        '
        Me.LinkTrigger.Text = "Trigger"
        Me.LinkTrigger.AutoSize = True
        Me.LinkTrigger.Name = "LinkTrigger"
        '
        'lbltype
        '
        Me.lbltype.Text = "Daily"
        Me.lbltype.AutoSize = True
        Me.lbltype.Name = "lbltype"
        '
        'lblenabled
        '
        Me.lblenabled.Text = "No"
        Me.lblenabled.AutoSize = True
        Me.lblenabled.Name = "lblenabled"
        '
        'lblexpires
        '
        Me.lblexpires.Text = "No"
        Me.lblexpires.AutoSize = True
        Me.lblexpires.Name = "lblexpires"
        '
        'FlowEmail
        '
        Me.FlowEmail.AutoSize = True
        Me.FlowEmail.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowEmail.Name = "FlowEmail"
        Me.FlowEmail.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkEmail, Me.lblsmtp, Me.lblatt, Me.lblembed})
        '
        'LinkEmail
        '
        Me.LinkEmail.Text = "E-mail"
        Me.LinkEmail.AutoSize = True
        Me.LinkEmail.Name = "LinkEmail"
        '
        'lblsmtp
        '
        Me.lblsmtp.Text = "No"
        Me.lblsmtp.AutoSize = True
        Me.lblsmtp.Name = "lblsmtp"
        '
        'lblatt
        '
        Me.lblatt.Text = "No"
        Me.lblatt.AutoSize = True
        Me.lblatt.Name = "lblatt"
        '
        'lblembed
        '
        Me.lblembed.Text = "No"
        Me.lblembed.AutoSize = True
        Me.lblembed.Name = "lblembed"
        '
        'FlowLocation
        '
        Me.FlowLocation.AutoSize = True
        Me.FlowLocation.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLocation.Name = "FlowLocation"
        Me.FlowLocation.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkFile, Me.lbllocal, Me.lblremote, Me.lblsp})
        '
        'LinkFile
        '
        Me.LinkFile.Text = "Save location"
        Me.LinkFile.AutoSize = True
        Me.LinkFile.Name = "LinkFile"
        '
        'lbllocal
        '
        Me.lbllocal.Text = "No"
        Me.lbllocal.AutoSize = True
        Me.lbllocal.Name = "lbllocal"
        '
        'lblremote
        '
        Me.lblremote.Text = "No"
        Me.lblremote.AutoSize = True
        Me.lblremote.Name = "lblremote"
        '
        'lblsp
        '
        Me.lblsp.Text = "No"
        Me.lblsp.AutoSize = True
        Me.lblsp.Name = "lblsp"
        '
        'FileFormatPanel
        '
        Me.FileFormatPanel.AutoSize = True
        Me.FileFormatPanel.ColumnCount = 2
        Me.FileFormatPanel.Name = "FileFormatPanel"
        Me.FileFormatPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkFileFormat, Me.lblExtName})
        '
        'LinkFileFormat
        '
        Me.LinkFileFormat.Text = "File format"
        Me.LinkFileFormat.AutoSize = True
        Me.LinkFileFormat.Name = "LinkFileFormat"
        '
        'lblExtName
        '
        Me.lblExtName.Text = ".XLSX"
        Me.lblExtName.AutoSize = True
        Me.lblExtName.Name = "lblExtName"
        '
        'LinkViewTargets
        '
        Me.LinkViewTargets.Text = "Targets"
        Me.LinkViewTargets.AutoSize = True
        Me.LinkViewTargets.Name = "LinkViewTargets"
        '
        'LinkViewColumns
        '
        Me.LinkViewColumns.Text = "Columns"
        Me.LinkViewColumns.AutoSize = True
        Me.LinkViewColumns.Name = "LinkViewColumns"
        '
        'LinkViewFilters
        '
        Me.LinkViewFilters.Text = "Filters"
        Me.LinkViewFilters.AutoSize = True
        Me.LinkViewFilters.Name = "LinkViewFilters"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.Controls.AddRange(New System.Windows.Forms.Control() {Me.pictureBox8, Me.LinkTaskList})
        '
        'Button3
        '
        Me.Button3.Text = "Update / Save"
        Me.Button3.AutoSize = True
        Me.Button3.Name = "Button3"
        '
        'button1
        '
        Me.button1.Text = "Close"
        Me.button1.AutoSize = True
        Me.button1.Name = "button1"
        '
        'pictureBox8
        '
        Me.pictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.pictureBox8.Visible = False
        Me.pictureBox8.Name = "pictureBox8"
        '
        'LinkTaskList
        '
        Me.LinkTaskList.Text = "Task list"
        Me.LinkTaskList.AutoSize = True
        Me.LinkTaskList.Visible = False
        Me.LinkTaskList.Name = "LinkTaskList"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblreportname})
        '
        'lblreportname
        '
        Me.lblreportname.AutoSize = True
        Me.lblreportname.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblreportname.Name = "lblreportname"
        '
        'BtnScheduleTask
        '
        Me.BtnScheduleTask.Text = "Schedule Task"
        Me.BtnScheduleTask.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnScheduleTask.Height = 32
        Me.BtnScheduleTask.Name = "BtnScheduleTask"
        '
        'ContexFileFormat
        '
        Me.ContexFileFormat.Name = "ContexFileFormat"
        Me.ContexFileFormat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuExcel, Me.ToolStripMenuCsv, Me.ToolStripMenuHtml, Me.ToolStripMenuText})
        '
        'ToolStripMenuExcel
        '
        Me.ToolStripMenuExcel.Text = "Excel (.xlsx)"
        Me.ToolStripMenuExcel.Name = "ToolStripMenuExcel"
        '
        'ToolStripMenuCsv
        '
        Me.ToolStripMenuCsv.Text = "CSV (.csv)"
        Me.ToolStripMenuCsv.Name = "ToolStripMenuCsv"
        '
        'ToolStripMenuHtml
        '
        Me.ToolStripMenuHtml.Text = "HTML (.html)"
        Me.ToolStripMenuHtml.Name = "ToolStripMenuHtml"
        '
        'ToolStripMenuText
        '
        Me.ToolStripMenuText.Text = "Text (.txt)"
        Me.ToolStripMenuText.Name = "ToolStripMenuText"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripEdit, Me.ToolStripRefresh, Me.ToolStripRun, Me.ToolStripStop, Me.ToolStripEnable, Me.ToolStripDisable, Me.ToolStripDelete})
        '
        'ToolStripEdit
        '
        Me.ToolStripEdit.Text = "Edit"
        Me.ToolStripEdit.Name = "ToolStripEdit"
        '
        'ToolStripRefresh
        '
        Me.ToolStripRefresh.Text = "Refresh"
        Me.ToolStripRefresh.Name = "ToolStripRefresh"
        '
        'ToolStripRun
        '
        Me.ToolStripRun.Text = "Run"
        Me.ToolStripRun.Name = "ToolStripRun"
        '
        'ToolStripStop
        '
        Me.ToolStripStop.Text = "Stop"
        Me.ToolStripStop.Name = "ToolStripStop"
        '
        'ToolStripEnable
        '
        Me.ToolStripEnable.Text = "Enable"
        Me.ToolStripEnable.Name = "ToolStripEnable"
        '
        'ToolStripDisable
        '
        Me.ToolStripDisable.Text = "Disable"
        Me.ToolStripDisable.Name = "ToolStripDisable"
        '
        'ToolStripDelete
        '
        Me.ToolStripDelete.Text = "Delete"
        Me.ToolStripDelete.Name = "ToolStripDelete"
        '
        'AutoScheduler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabControl1, Me.StatusLayoutPanel, Me.FlowLayoutPanel1, Me.BtnScheduleTask})
        Me.Name = "AutoScheduler"
        Me.Text = "Automate Scheduler"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents TabSaveLocation As System.Windows.Forms.TabPage
    Friend WithEvents PanelMainLocation As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxbSharepoint As System.Windows.Forms.TextBox
    Friend WithEvents TxbSpPath As System.Windows.Forms.TextBox
    Friend WithEvents BtnSetSP As System.Windows.Forms.Button
    Friend WithEvents ChkSharePoint As System.Windows.Forms.CheckBox
    Friend WithEvents TxbRemotePath As System.Windows.Forms.TextBox
    Friend WithEvents BtnSetRemotePath As System.Windows.Forms.Button
    Friend WithEvents TxbLocalPath As System.Windows.Forms.TextBox
    Friend WithEvents ChkSaveLocal As System.Windows.Forms.CheckBox
    Friend WithEvents BtnLocalBrowse As System.Windows.Forms.Button
    Friend WithEvents ChkRemoteSave As System.Windows.Forms.CheckBox
    Friend WithEvents TabTaskList As System.Windows.Forms.TabPage
    Friend WithEvents BtnRunSelected As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents BtnEditSelectedTask As System.Windows.Forms.Button
    Friend WithEvents BtnRemoveTask As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabTaskTrigger As System.Windows.Forms.TabPage
    Friend WithEvents PanelMainTask As System.Windows.Forms.Panel
    Friend WithEvents ChbEnabled As System.Windows.Forms.CheckBox
    Private WithEvents labelOneTimeOnlyTag As System.Windows.Forms.Label
    Private WithEvents dateTimePickerTriggerTime As System.Windows.Forms.DateTimePicker
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents dateTimePickerStartDate As System.Windows.Forms.DateTimePicker
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents tabControlMode As System.Windows.Forms.TabControl
    Friend WithEvents tabPageDaily As System.Windows.Forms.TabPage
    Private WithEvents numericUpDownDaily As System.Windows.Forms.NumericUpDown
    Private WithEvents labelDailyEvery As System.Windows.Forms.Label
    Private WithEvents labelDailyDay As System.Windows.Forms.Label
    Friend WithEvents tabPageWeekly As System.Windows.Forms.TabPage
    Private WithEvents NumericweekUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents labelWeeklyDays As System.Windows.Forms.Label
    Private WithEvents checkedListBoxWeeklyDays As System.Windows.Forms.CheckedListBox
    Friend WithEvents tabPageMonthly As System.Windows.Forms.TabPage
    Private WithEvents tabControlMonthlyMode As System.Windows.Forms.TabControl
    Private WithEvents tabPageMonthlyDayOfMonth As System.Windows.Forms.TabPage
    Private WithEvents checkedListBoxMonthlyDays As System.Windows.Forms.CheckedListBox
    Private WithEvents tabPageMonthlyWeekDay As System.Windows.Forms.TabPage
    Private WithEvents checkedListBoxMonthlyWeekNumber As System.Windows.Forms.CheckedListBox
    Private WithEvents checkedListBoxMonthlyWeekDay As System.Windows.Forms.CheckedListBox
    Private WithEvents checkedListBoxMonthlyMonths As System.Windows.Forms.CheckedListBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkExpire As System.Windows.Forms.CheckBox
    Private WithEvents dateTimePickerEndDate As System.Windows.Forms.DateTimePicker
    Private WithEvents txttaskname As System.Windows.Forms.TextBox
    Friend WithEvents checkBoxOneTimeOnlyActive As System.Windows.Forms.CheckBox
    Private WithEvents labelStartDate As System.Windows.Forms.Label
    Friend WithEvents BtnScheduleTask As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabEmail As System.Windows.Forms.TabPage
    Friend WithEvents PanelMainEmail As System.Windows.Forms.Panel
    Friend WithEvents lblSMTPconfigured As System.Windows.Forms.Label
    Friend WithEvents TxbFrom As System.Windows.Forms.TextBox
    Friend WithEvents TxbTo As System.Windows.Forms.TextBox
    Friend WithEvents BtnCustTemp As System.Windows.Forms.Button
    Friend WithEvents ChkAttachment As System.Windows.Forms.CheckBox
    Friend WithEvents RTxbMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents TxbSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ChkEmbedHtml As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ChkEnableEmail As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSaveLocations As System.Windows.Forms.CheckBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents lblreportname As System.Windows.Forms.Label
    Friend WithEvents StatusLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowTrigger As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LinkTrigger As System.Windows.Forms.LinkLabel
    Friend WithEvents TriggerPanel As System.Windows.Forms.TableLayoutPanel
    Private WithEvents lblexpires As System.Windows.Forms.Label
    Private WithEvents lbltype As System.Windows.Forms.Label
    Private WithEvents lblenabled As System.Windows.Forms.Label
    Private WithEvents Label26 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents FlowLocation As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LinkFile As System.Windows.Forms.LinkLabel
    Friend WithEvents LocationPanel As System.Windows.Forms.TableLayoutPanel
    Private WithEvents lblsp As System.Windows.Forms.Label
    Private WithEvents lblremote As System.Windows.Forms.Label
    Private WithEvents lbllocal As System.Windows.Forms.Label
    Private WithEvents Label39 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents FlowEmail As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LinkEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents EmailPanel As System.Windows.Forms.TableLayoutPanel
    Private WithEvents lblsmtp As System.Windows.Forms.Label
    Private WithEvents lblembed As System.Windows.Forms.Label
    Private WithEvents lblatt As System.Windows.Forms.Label
    Private WithEvents Label42 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel8 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents lblExtName As System.Windows.Forms.Label
    Friend WithEvents LinkFileFormat As System.Windows.Forms.LinkLabel
    Friend WithEvents FileFormatPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LinkViewTargets As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkViewColumns As System.Windows.Forms.LinkLabel
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LinkViewFilters As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkTaskList As System.Windows.Forms.LinkLabel
    Friend WithEvents ContexFileFormat As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCsv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHtml As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents PicGrey As System.Windows.Forms.PictureBox
    Friend WithEvents PicBlue As System.Windows.Forms.PictureBox
    Friend WithEvents RadioHtml As System.Windows.Forms.RadioButton
    Friend WithEvents RadioClearTxt As System.Windows.Forms.RadioButton
    Friend WithEvents lblmimic As System.Windows.Forms.Label
    Friend WithEvents btninfo As System.Windows.Forms.Button
    Friend WithEvents pnlremotesave As System.Windows.Forms.Panel
    Friend WithEvents pnlsp As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDisable As System.Windows.Forms.Button
    Friend WithEvents BtnButton As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
End Class
End Namespace
