Namespace AutomateScheduler
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewEditUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.checkBoxOneTimeOnlyActive = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.labelStartDate = New System.Windows.Forms.Label()
        Me.textBoxlabelOneTimeOnlyTag = New System.Windows.Forms.TextBox()
        Me.tabControlMode = New System.Windows.Forms.TabControl()
        Me.tabPageDaily = New System.Windows.Forms.TabPage()
        Me.numericUpDownDaily = New System.Windows.Forms.NumericUpDown()
        Me.labelDailyEvery = New System.Windows.Forms.Label()
        Me.labelDailyDay = New System.Windows.Forms.Label()
        Me.tabPageWeekly = New System.Windows.Forms.TabPage()
        Me.labelWeeklyDays = New System.Windows.Forms.Label()
        Me.checkedListBoxWeeklyDays = New System.Windows.Forms.CheckedListBox()
        Me.tabPageMonthly = New System.Windows.Forms.TabPage()
        Me.tabControlMonthlyMode = New System.Windows.Forms.TabControl()
        Me.tabPageMonthlyDayOfMonth = New System.Windows.Forms.TabPage()
        Me.checkedListBoxMonthlyDays = New System.Windows.Forms.CheckedListBox()
        Me.tabPageMonthlyWeekDay = New System.Windows.Forms.TabPage()
        Me.checkedListBoxMonthlyWeekNumber = New System.Windows.Forms.CheckedListBox()
        Me.checkedListBoxMonthlyWeekDay = New System.Windows.Forms.CheckedListBox()
        Me.checkedListBoxMonthlyMonths = New System.Windows.Forms.CheckedListBox()
        Me.labelOneTimeOnlyTag = New System.Windows.Forms.Label()
        Me.dateTimePickerStartDate = New System.Windows.Forms.DateTimePicker()
        Me.label1 = New System.Windows.Forms.Label()
        Me.dateTimePickerTriggerTime = New System.Windows.Forms.DateTimePicker()
        Me.dateTimePickerEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tabControlMode.SuspendLayout()
        Me.tabPageDaily.SuspendLayout()
        CType(Me.numericUpDownDaily, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageWeekly.SuspendLayout()
        Me.tabPageMonthly.SuspendLayout()
        Me.tabControlMonthlyMode.SuspendLayout()
        Me.tabPageMonthlyDayOfMonth.SuspendLayout()
        Me.tabPageMonthlyWeekDay.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Indefiniatly", "15 min", "30 min", "1 hour", "12 hours", "1 day"})
        Me.ComboBox2.Location = New System.Drawing.Point(455, 138)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 23)
        Me.ComboBox2.TabIndex = 107
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(333, 142)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(116, 19)
        Me.CheckBox3.TabIndex = 106
        Me.CheckBox3.Text = "For a duration of:"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"1 min", "5 min", "10 min", "15 min", "30 min", "45 min", "1 hour"})
        Me.ComboBox1.Location = New System.Drawing.Point(192, 138)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 23)
        Me.ComboBox1.TabIndex = 105
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(88, 142)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(98, 19)
        Me.CheckBox2.TabIndex = 104
        Me.CheckBox2.Text = "Repeat Every:"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'checkBoxOneTimeOnlyActive
        '
        Me.checkBoxOneTimeOnlyActive.AutoSize = True
        Me.checkBoxOneTimeOnlyActive.Location = New System.Drawing.Point(88, 114)
        Me.checkBoxOneTimeOnlyActive.Name = "checkBoxOneTimeOnlyActive"
        Me.checkBoxOneTimeOnlyActive.Size = New System.Drawing.Size(103, 19)
        Me.checkBoxOneTimeOnlyActive.TabIndex = 93
        Me.checkBoxOneTimeOnlyActive.Text = "One Time Only"
        Me.checkBoxOneTimeOnlyActive.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(90, 420)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(63, 19)
        Me.CheckBox1.TabIndex = 103
        Me.CheckBox1.Text = "Expire:"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(648, 402)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(133, 53)
        Me.Button3.TabIndex = 102
        Me.Button3.Text = "Update / Save"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'labelStartDate
        '
        Me.labelStartDate.AutoSize = True
        Me.labelStartDate.Location = New System.Drawing.Point(19, 48)
        Me.labelStartDate.Name = "labelStartDate"
        Me.labelStartDate.Size = New System.Drawing.Size(62, 15)
        Me.labelStartDate.TabIndex = 99
        Me.labelStartDate.Text = "Start Date:"
        '
        'textBoxlabelOneTimeOnlyTag
        '
        Me.textBoxlabelOneTimeOnlyTag.Location = New System.Drawing.Point(88, 17)
        Me.textBoxlabelOneTimeOnlyTag.Name = "textBoxlabelOneTimeOnlyTag"
        Me.textBoxlabelOneTimeOnlyTag.Size = New System.Drawing.Size(484, 22)
        Me.textBoxlabelOneTimeOnlyTag.TabIndex = 98
        Me.textBoxlabelOneTimeOnlyTag.Text = "New Item"
        '
        'tabControlMode
        '
        Me.tabControlMode.Controls.Add(Me.tabPageDaily)
        Me.tabControlMode.Controls.Add(Me.tabPageWeekly)
        Me.tabControlMode.Controls.Add(Me.tabPageMonthly)
        Me.tabControlMode.Location = New System.Drawing.Point(89, 174)
        Me.tabControlMode.Name = "tabControlMode"
        Me.tabControlMode.SelectedIndex = 0
        Me.tabControlMode.Size = New System.Drawing.Size(487, 228)
        Me.tabControlMode.TabIndex = 94
        '
        'tabPageDaily
        '
        Me.tabPageDaily.Controls.Add(Me.numericUpDownDaily)
        Me.tabPageDaily.Controls.Add(Me.labelDailyEvery)
        Me.tabPageDaily.Controls.Add(Me.labelDailyDay)
        Me.tabPageDaily.Location = New System.Drawing.Point(4, 24)
        Me.tabPageDaily.Name = "tabPageDaily"
        Me.tabPageDaily.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageDaily.Size = New System.Drawing.Size(479, 200)
        Me.tabPageDaily.TabIndex = 1
        Me.tabPageDaily.Tag = "2"
        Me.tabPageDaily.Text = "Daily"
        Me.tabPageDaily.UseVisualStyleBackColor = True
        '
        'numericUpDownDaily
        '
        Me.numericUpDownDaily.Location = New System.Drawing.Point(60, 18)
        Me.numericUpDownDaily.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numericUpDownDaily.Name = "numericUpDownDaily"
        Me.numericUpDownDaily.Size = New System.Drawing.Size(49, 22)
        Me.numericUpDownDaily.TabIndex = 0
        '
        'labelDailyEvery
        '
        Me.labelDailyEvery.AutoSize = True
        Me.labelDailyEvery.Location = New System.Drawing.Point(20, 20)
        Me.labelDailyEvery.Name = "labelDailyEvery"
        Me.labelDailyEvery.Size = New System.Drawing.Size(37, 15)
        Me.labelDailyEvery.TabIndex = 4
        Me.labelDailyEvery.Text = "Every"
        '
        'labelDailyDay
        '
        Me.labelDailyDay.AutoSize = True
        Me.labelDailyDay.Location = New System.Drawing.Point(115, 20)
        Me.labelDailyDay.Name = "labelDailyDay"
        Me.labelDailyDay.Size = New System.Drawing.Size(26, 15)
        Me.labelDailyDay.TabIndex = 5
        Me.labelDailyDay.Text = "day"
        '
        'tabPageWeekly
        '
        Me.tabPageWeekly.Controls.Add(Me.labelWeeklyDays)
        Me.tabPageWeekly.Controls.Add(Me.checkedListBoxWeeklyDays)
        Me.tabPageWeekly.Location = New System.Drawing.Point(4, 24)
        Me.tabPageWeekly.Name = "tabPageWeekly"
        Me.tabPageWeekly.Size = New System.Drawing.Size(479, 200)
        Me.tabPageWeekly.TabIndex = 3
        Me.tabPageWeekly.Tag = "3"
        Me.tabPageWeekly.Text = "Weekly"
        Me.tabPageWeekly.UseVisualStyleBackColor = True
        '
        'labelWeeklyDays
        '
        Me.labelWeeklyDays.AutoSize = True
        Me.labelWeeklyDays.Location = New System.Drawing.Point(20, 20)
        Me.labelWeeklyDays.Name = "labelWeeklyDays"
        Me.labelWeeklyDays.Size = New System.Drawing.Size(35, 15)
        Me.labelWeeklyDays.TabIndex = 28
        Me.labelWeeklyDays.Text = "Days:"
        '
        'checkedListBoxWeeklyDays
        '
        Me.checkedListBoxWeeklyDays.FormattingEnabled = True
        Me.checkedListBoxWeeklyDays.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.checkedListBoxWeeklyDays.Location = New System.Drawing.Point(60, 20)
        Me.checkedListBoxWeeklyDays.Name = "checkedListBoxWeeklyDays"
        Me.checkedListBoxWeeklyDays.Size = New System.Drawing.Size(104, 140)
        Me.checkedListBoxWeeklyDays.TabIndex = 0
        '
        'tabPageMonthly
        '
        Me.tabPageMonthly.Controls.Add(Me.tabControlMonthlyMode)
        Me.tabPageMonthly.Controls.Add(Me.checkedListBoxMonthlyMonths)
        Me.tabPageMonthly.Location = New System.Drawing.Point(4, 24)
        Me.tabPageMonthly.Name = "tabPageMonthly"
        Me.tabPageMonthly.Size = New System.Drawing.Size(479, 200)
        Me.tabPageMonthly.TabIndex = 2
        Me.tabPageMonthly.Text = "Monthly"
        Me.tabPageMonthly.UseVisualStyleBackColor = True
        '
        'tabControlMonthlyMode
        '
        Me.tabControlMonthlyMode.Controls.Add(Me.tabPageMonthlyDayOfMonth)
        Me.tabControlMonthlyMode.Controls.Add(Me.tabPageMonthlyWeekDay)
        Me.tabControlMonthlyMode.Location = New System.Drawing.Point(161, 16)
        Me.tabControlMonthlyMode.Name = "tabControlMonthlyMode"
        Me.tabControlMonthlyMode.SelectedIndex = 0
        Me.tabControlMonthlyMode.Size = New System.Drawing.Size(251, 173)
        Me.tabControlMonthlyMode.TabIndex = 1
        '
        'tabPageMonthlyDayOfMonth
        '
        Me.tabPageMonthlyDayOfMonth.Controls.Add(Me.checkedListBoxMonthlyDays)
        Me.tabPageMonthlyDayOfMonth.Location = New System.Drawing.Point(4, 24)
        Me.tabPageMonthlyDayOfMonth.Name = "tabPageMonthlyDayOfMonth"
        Me.tabPageMonthlyDayOfMonth.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageMonthlyDayOfMonth.Size = New System.Drawing.Size(243, 145)
        Me.tabPageMonthlyDayOfMonth.TabIndex = 0
        Me.tabPageMonthlyDayOfMonth.Text = "Day of Month"
        Me.tabPageMonthlyDayOfMonth.UseVisualStyleBackColor = True
        '
        'checkedListBoxMonthlyDays
        '
        Me.checkedListBoxMonthlyDays.FormattingEnabled = True
        Me.checkedListBoxMonthlyDays.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "Last Day"})
        Me.checkedListBoxMonthlyDays.Location = New System.Drawing.Point(8, 8)
        Me.checkedListBoxMonthlyDays.Name = "checkedListBoxMonthlyDays"
        Me.checkedListBoxMonthlyDays.Size = New System.Drawing.Size(229, 123)
        Me.checkedListBoxMonthlyDays.TabIndex = 29
        '
        'tabPageMonthlyWeekDay
        '
        Me.tabPageMonthlyWeekDay.Controls.Add(Me.checkedListBoxMonthlyWeekNumber)
        Me.tabPageMonthlyWeekDay.Controls.Add(Me.checkedListBoxMonthlyWeekDay)
        Me.tabPageMonthlyWeekDay.Location = New System.Drawing.Point(4, 24)
        Me.tabPageMonthlyWeekDay.Name = "tabPageMonthlyWeekDay"
        Me.tabPageMonthlyWeekDay.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageMonthlyWeekDay.Size = New System.Drawing.Size(243, 145)
        Me.tabPageMonthlyWeekDay.TabIndex = 1
        Me.tabPageMonthlyWeekDay.Text = "Weekday"
        Me.tabPageMonthlyWeekDay.UseVisualStyleBackColor = True
        '
        'checkedListBoxMonthlyWeekNumber
        '
        Me.checkedListBoxMonthlyWeekNumber.FormattingEnabled = True
        Me.checkedListBoxMonthlyWeekNumber.Items.AddRange(New Object() {"First", "Second", "Third", "Fourth", "Last"})
        Me.checkedListBoxMonthlyWeekNumber.Location = New System.Drawing.Point(6, 8)
        Me.checkedListBoxMonthlyWeekNumber.Name = "checkedListBoxMonthlyWeekNumber"
        Me.checkedListBoxMonthlyWeekNumber.Size = New System.Drawing.Size(120, 106)
        Me.checkedListBoxMonthlyWeekNumber.TabIndex = 33
        '
        'checkedListBoxMonthlyWeekDay
        '
        Me.checkedListBoxMonthlyWeekDay.FormattingEnabled = True
        Me.checkedListBoxMonthlyWeekDay.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.checkedListBoxMonthlyWeekDay.Location = New System.Drawing.Point(132, 8)
        Me.checkedListBoxMonthlyWeekDay.Name = "checkedListBoxMonthlyWeekDay"
        Me.checkedListBoxMonthlyWeekDay.Size = New System.Drawing.Size(104, 123)
        Me.checkedListBoxMonthlyWeekDay.TabIndex = 34
        '
        'checkedListBoxMonthlyMonths
        '
        Me.checkedListBoxMonthlyMonths.FormattingEnabled = True
        Me.checkedListBoxMonthlyMonths.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.checkedListBoxMonthlyMonths.Location = New System.Drawing.Point(24, 16)
        Me.checkedListBoxMonthlyMonths.Name = "checkedListBoxMonthlyMonths"
        Me.checkedListBoxMonthlyMonths.Size = New System.Drawing.Size(120, 174)
        Me.checkedListBoxMonthlyMonths.TabIndex = 0
        '
        'labelOneTimeOnlyTag
        '
        Me.labelOneTimeOnlyTag.AutoSize = True
        Me.labelOneTimeOnlyTag.Location = New System.Drawing.Point(16, 20)
        Me.labelOneTimeOnlyTag.Name = "labelOneTimeOnlyTag"
        Me.labelOneTimeOnlyTag.Size = New System.Drawing.Size(66, 15)
        Me.labelOneTimeOnlyTag.TabIndex = 101
        Me.labelOneTimeOnlyTag.Text = "Task Name:"
        '
        'dateTimePickerStartDate
        '
        Me.dateTimePickerStartDate.Location = New System.Drawing.Point(88, 45)
        Me.dateTimePickerStartDate.Name = "dateTimePickerStartDate"
        Me.dateTimePickerStartDate.Size = New System.Drawing.Size(200, 22)
        Me.dateTimePickerStartDate.TabIndex = 95
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(18, 75)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(64, 15)
        Me.label1.TabIndex = 100
        Me.label1.Text = "Start Time:"
        '
        'dateTimePickerTriggerTime
        '
        Me.dateTimePickerTriggerTime.CustomFormat = ""
        Me.dateTimePickerTriggerTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dateTimePickerTriggerTime.Location = New System.Drawing.Point(89, 75)
        Me.dateTimePickerTriggerTime.Name = "dateTimePickerTriggerTime"
        Me.dateTimePickerTriggerTime.ShowUpDown = True
        Me.dateTimePickerTriggerTime.Size = New System.Drawing.Size(86, 22)
        Me.dateTimePickerTriggerTime.TabIndex = 97
        '
        'dateTimePickerEndDate
        '
        Me.dateTimePickerEndDate.Location = New System.Drawing.Point(159, 417)
        Me.dateTimePickerEndDate.Name = "dateTimePickerEndDate"
        Me.dateTimePickerEndDate.Size = New System.Drawing.Size(200, 22)
        Me.dateTimePickerEndDate.TabIndex = 96
        Me.dateTimePickerEndDate.Value = New Date(2016, 4, 19, 0, 0, 0, 0)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.labelOneTimeOnlyTag)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.dateTimePickerEndDate)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.dateTimePickerTriggerTime)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.label1)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.dateTimePickerStartDate)
        Me.Panel1.Controls.Add(Me.checkBoxOneTimeOnlyActive)
        Me.Panel1.Controls.Add(Me.tabControlMode)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.textBoxlabelOneTimeOnlyTag)
        Me.Panel1.Controls.Add(Me.labelStartDate)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(794, 462)
        Me.Panel1.TabIndex = 108
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(648, 326)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 53)
        Me.Button1.TabIndex = 108
        Me.Button1.Text = "Update / Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ViewEditUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ClientSize = New System.Drawing.Size(818, 486)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ViewEditUpdate"
        Me.Text = "ViewEditUpdate"
        Me.tabControlMode.ResumeLayout(False)
        Me.tabPageDaily.ResumeLayout(False)
        Me.tabPageDaily.PerformLayout()
        CType(Me.numericUpDownDaily, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageWeekly.ResumeLayout(False)
        Me.tabPageWeekly.PerformLayout()
        Me.tabPageMonthly.ResumeLayout(False)
        Me.tabControlMonthlyMode.ResumeLayout(False)
        Me.tabPageMonthlyDayOfMonth.ResumeLayout(False)
        Me.tabPageMonthlyWeekDay.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Private WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Private WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Private WithEvents checkBoxOneTimeOnlyActive As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Private WithEvents labelStartDate As System.Windows.Forms.Label
    Private WithEvents textBoxlabelOneTimeOnlyTag As System.Windows.Forms.TextBox
    Private WithEvents tabControlMode As System.Windows.Forms.TabControl
    Private WithEvents tabPageDaily As System.Windows.Forms.TabPage
    Private WithEvents numericUpDownDaily As System.Windows.Forms.NumericUpDown
    Private WithEvents labelDailyEvery As System.Windows.Forms.Label
    Private WithEvents labelDailyDay As System.Windows.Forms.Label
    Private WithEvents tabPageWeekly As System.Windows.Forms.TabPage
    Private WithEvents labelWeeklyDays As System.Windows.Forms.Label
    Private WithEvents checkedListBoxWeeklyDays As System.Windows.Forms.CheckedListBox
    Private WithEvents tabPageMonthly As System.Windows.Forms.TabPage
    Private WithEvents tabControlMonthlyMode As System.Windows.Forms.TabControl
    Private WithEvents tabPageMonthlyDayOfMonth As System.Windows.Forms.TabPage
    Private WithEvents checkedListBoxMonthlyDays As System.Windows.Forms.CheckedListBox
    Private WithEvents tabPageMonthlyWeekDay As System.Windows.Forms.TabPage
    Private WithEvents checkedListBoxMonthlyWeekNumber As System.Windows.Forms.CheckedListBox
    Private WithEvents checkedListBoxMonthlyWeekDay As System.Windows.Forms.CheckedListBox
    Private WithEvents checkedListBoxMonthlyMonths As System.Windows.Forms.CheckedListBox
    Private WithEvents labelOneTimeOnlyTag As System.Windows.Forms.Label
    Private WithEvents dateTimePickerStartDate As System.Windows.Forms.DateTimePicker
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents dateTimePickerTriggerTime As System.Windows.Forms.DateTimePicker
    Private WithEvents dateTimePickerEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
