Namespace ActiveDirectoryReports
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' The form's Timers are Windows Forms timers. Tick is raised on the UI thread through the
    ''' message loop, so a handler runs between other UI events and never overlaps itself, and a
    ''' slow handler delays both the next tick and the whole UI. Interval must be at least 1, and a
    ''' new timer stays disabled until Enabled is set or Start is called.
    ''' </summary>
    Friend WithEvents PollTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' RefreshTimer is a separate Timer from PollTimer, with its own Interval and Enabled, so
    ''' stopping one leaves the other running. Both raise Tick on the UI thread, so their handlers
    ''' never run at the same moment, but a long handler on one delays the other's tick.
    ''' </summary>
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Tooltip text is stored per control in each ToolTip instance. A control given text in both
    ''' this provider and ToolTip2 gets a tooltip from each.
    ''' </summary>
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' ShowDialog blocks the UI thread until the dialog closes. OpenFileDialog has CheckFileExists
    ''' set to True by default, so the dialog itself refuses a typed name that does not exist.
    ''' FileNames holds more than one path only when Multiselect is True.
    ''' </summary>
    Friend WithEvents OpenReportDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing until an item is chosen. A handler that
    ''' reads the selection must allow for that.
    ''' </summary>
    Friend WithEvents ObjectTypeComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' With the default DropDownStyle of DropDown, the user can type text that is not in Items.
    ''' Text can then hold a value while SelectedIndex stays -1. Only DropDownList limits the box to
    ''' the listed items.
    ''' </summary>
    Friend WithEvents FilterOperatorComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' TextChanged is raised for each keystroke and also when code assigns Text. A handler that
    ''' reruns work on every change therefore also runs when code fills the box.
    ''' </summary>
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Setting SelectedIndex or SelectedItem from code raises SelectedIndexChanged just as a user's
    ''' choice does. A handler wired to this box therefore also runs while code fills or presets it.
    ''' </summary>
    Friend WithEvents AttributeComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' CheckedChanged is raised only when the value actually changes, whether by a click or by
    ''' code. If ThreeState is turned on, Checked reads True for the Indeterminate state as well as
    ''' for Checked.
    ''' </summary>
    Friend WithEvents IncludeDisabledCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TextBox's Text is never Nothing when read. Assigning Nothing leaves it as an empty string,
    ''' so a later read is "" rather than Nothing.
    ''' </summary>
    Friend WithEvents FilterValueTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Removing a control from a panel's Controls, including through Controls.Clear, does not
    ''' dispose it, so its handle and handlers stay alive until Dispose is called on it. Disposing
    ''' the panel itself disposes every child still in its Controls.
    ''' </summary>
    Friend WithEvents FilterPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' FileName is only meaningful when ShowDialog returns DialogResult.OK. After Cancel it still
    ''' holds whatever was there before. OpenReportDialog and ImportListDialog follow the same rule.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' This is a separate instance from OpenReportDialog, so each keeps its own FileName, Filter
    ''' and InitialDirectory between uses. Unless RestoreDirectory is True, a successful pick in
    ''' either dialog can change the process's current directory.
    ''' </summary>
    Friend WithEvents ImportListDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' AutoCheck toggles Checked on each click before Click handlers run, so a Click handler
    ''' already reads the new state.
    ''' </summary>
    Friend WithEvents IncludeNestedCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DoWork runs on a thread-pool thread and must not touch any control. ProgressChanged and
    ''' RunWorkerCompleted come back on the UI thread when RunWorkerAsync was called from it.
    ''' Calling RunWorkerAsync while IsBusy is True throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents LoadWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A field with this name hides the inherited Form.MainMenuStrip property, so inside this class
    ''' the name refers to the field. The form's own property is reached as MyBase.MainMenuStrip,
    ''' and assigning the field does not set it.
    ''' </summary>
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' SplitterDistance must stay between Panel1MinSize and the container size minus Panel2MinSize.
    ''' Setting it outside that range, for example while the form is still very small, throws.
    ''' </summary>
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' A Button raises Click for a mouse click and also for Space or Enter while it has focus.
    ''' PerformClick raises Click only while the button is both Enabled and Visible.
    ''' </summary>
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents CopyButton As System.Windows.Forms.Button
    Friend WithEvents ClearFilterButton As System.Windows.Forms.Button
    Friend WithEvents RunQueryButton As System.Windows.Forms.Button
    Friend WithEvents SaveQueryButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Calling the form's Close raises FormClosing, where a handler can set e.Cancel to keep the
    ''' form open. A form shown with Show is disposed after closing, while one shown with ShowDialog
    ''' is only hidden.
    ''' </summary>
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    ''' <summary>
    ''' With CheckOnClick set, a click toggles Checked before Click handlers run. When the item has
    ''' DropDownItems, clicking it opens the submenu.
    ''' </summary>
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddFilterButton As System.Windows.Forms.Button
    ''' <summary>
    ''' A FlowLayoutPanel places its children in the order of its Controls collection along
    ''' FlowDirection, wrapping to a new row or column when WrapContents is True.
    ''' Controls.SetChildIndex changes that order. SuspendLayout and ResumeLayout around many
    ''' additions give a single layout pass.
    ''' </summary>
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents SelectAllButton As System.Windows.Forms.Button
    Friend WithEvents ClearSelectionButton As System.Windows.Forms.Button
    Friend WithEvents MoveUpButton As System.Windows.Forms.Button
    Friend WithEvents MoveDownButton As System.Windows.Forms.Button
    Friend WithEvents ApplyColumnsButton As System.Windows.Forms.Button
    Friend WithEvents ResetColumnsButton As System.Windows.Forms.Button
    Friend WithEvents ShowHiddenButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Children that are hidden with Visible set to False take no space in the flow, and the
    ''' controls after them move up into the gap.
    ''' </summary>
    Friend WithEvents ColumnsFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ToolbarFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ExportCsvButton As System.Windows.Forms.Button
    Friend WithEvents AttributeListFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents OperatorFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BrowseFileButton As System.Windows.Forms.Button
    Friend WithEvents ValueFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents AddValueButton As System.Windows.Forms.Button
    Friend WithEvents RemoveValueButton As System.Windows.Forms.Button
    Friend WithEvents ValidateButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Enabled to False blocks Click from every source, including PerformClick and the
    ''' keyboard. The same holds for each Button field on this form.
    ''' </summary>
    Friend WithEvents SchedulePageButton As System.Windows.Forms.Button
    Friend WithEvents GroupByButton As System.Windows.Forms.Button
    Friend WithEvents SortByButton As System.Windows.Forms.Button
    Friend WithEvents SortFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ReverseSortButton As System.Windows.Forms.Button
    Friend WithEvents GroupFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ExpandAllButton As System.Windows.Forms.Button
    Friend WithEvents CollapseAllButton As System.Windows.Forms.Button
    ''' <summary>
    ''' The four paging buttons are separate controls. Enabling or disabling one has no effect on
    ''' the others, so each has to be set on its own.
    ''' </summary>
    Friend WithEvents FirstPageButton As System.Windows.Forms.Button
    Friend WithEvents PreviousPageButton As System.Windows.Forms.Button
    Friend WithEvents NextPageButton As System.Windows.Forms.Button
    Friend WithEvents LastPageButton As System.Windows.Forms.Button
    Friend WithEvents PagingFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GoToPageButton As System.Windows.Forms.Button
    ''' <summary>
    ''' With AutoSize on, a FlowLayoutPanel grows and shrinks with its contents, and the controls
    ''' placed after it in a parent flow move with it.
    ''' </summary>
    Friend WithEvents StatusFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents RefreshStatusButton As System.Windows.Forms.Button
    Friend WithEvents CancelQueryButton As System.Windows.Forms.Button
    Friend WithEvents RetryButton As System.Windows.Forms.Button
    Friend WithEvents OpenLogButton As System.Windows.Forms.Button
    Friend WithEvents ViewDetailsButton As System.Windows.Forms.Button
    Friend WithEvents DetailsFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents CopyDetailsButton As System.Windows.Forms.Button
    Friend WithEvents ActionsFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents EditAccountButton As System.Windows.Forms.Button
    Friend WithEvents DisableAccountButton As System.Windows.Forms.Button
    Friend WithEvents EnableAccountButton As System.Windows.Forms.Button
    Friend WithEvents ResetPasswordButton As System.Windows.Forms.Button
    Friend WithEvents AddToGroupButton As System.Windows.Forms.Button
    Friend WithEvents RemoveFromGroupButton As System.Windows.Forms.Button
    Friend WithEvents MoveObjectButton As System.Windows.Forms.Button
    Friend WithEvents MembershipFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ApplyMembershipButton As System.Windows.Forms.Button
    Friend WithEvents HistoryFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents HistoryPreviousButton As System.Windows.Forms.Button
    Friend WithEvents HistoryNextButton As System.Windows.Forms.Button
    Friend WithEvents HistoryClearButton As System.Windows.Forms.Button
    Friend WithEvents ExportHistoryButton As System.Windows.Forms.Button
    Friend WithEvents ImportHistoryButton As System.Windows.Forms.Button
    Friend WithEvents SaveHistoryButton As System.Windows.Forms.Button
    Friend WithEvents LoadHistoryButton As System.Windows.Forms.Button
    Friend WithEvents ShowHistoryButton As System.Windows.Forms.Button
    Friend WithEvents TemplateFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ApplyTemplateButton As System.Windows.Forms.Button
    Friend WithEvents ReportFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GenerateReportButton As System.Windows.Forms.Button
    Friend WithEvents PreviewReportButton As System.Windows.Forms.Button
    Friend WithEvents PrintReportButton As System.Windows.Forms.Button
    Friend WithEvents ScheduleFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ScheduleRunButton As System.Windows.Forms.Button
    Friend WithEvents ScheduleListFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents EmailFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents SendEmailButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Each Controls.Add into this panel triggers a layout pass unless SuspendLayout is called
    ''' first. Adding many items one by one can be slow without that.
    ''' </summary>
    Friend WithEvents AttachmentFlowPanel As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' A ContextMenuStrip closes when a plain menu item is clicked. Text typed into its
    ''' ToolStripTextBox items stays in those items, so it is still there the next time the menu
    ''' opens.
    ''' </summary>
    Friend WithEvents FilterContextMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' A menu item keeps its Enabled and Checked values between openings of the context menu. A
    ''' value set in one use is still there the next time unless code resets it, for example in the
    ''' menu's Opening event.
    ''' </summary>
    Friend WithEvents EndsWithMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The hosted TextBox is reached through the TextBox property, and reading Text on the
    ''' ToolStripTextBox gives the same string. KeyDown on it reports Keys.Enter when the user
    ''' presses Enter.
    ''' </summary>
    Friend WithEvents EndsWithTextBox As System.Windows.Forms.ToolStripTextBox
    ''' <summary>
    ''' Separators are entries in the menu's Items collection. A loop that casts every entry to
    ''' ToolStripMenuItem throws InvalidCastException when it reaches one, while TryCast returns
    ''' Nothing for it instead.
    ''' </summary>
    Friend WithEvents FilterMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Checked does not clear on sibling items. When only one item in a group should be checked,
    ''' code has to uncheck the others.
    ''' </summary>
    Friend WithEvents Item5MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' In a menu item's Text, an ampersand marks the next letter as the access key. A literal
    ''' ampersand needs "&amp;&amp;", so "A&amp;&amp;B" shows as "A&amp;B".
    ''' </summary>
    Friend WithEvents StartsWithMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item4MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartsWithTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Item6MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContainsTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Item7MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Several menu items in this menu each keep their own Checked value. Nothing in the menu
    ''' itself keeps those values consistent with one another.
    ''' </summary>
    Friend WithEvents IsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValueExistsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item9MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IsTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Item10MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item11MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotEqualTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FilterMenuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item12MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item13MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreaterThanTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Item14MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LessThanTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Item8MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A disabled menu item is drawn grayed and raises no Click. Hiding it with Visible set to
    ''' False removes it from the drawn menu but leaves it in Items.
    ''' </summary>
    Friend WithEvents IsNotExactlyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BetweenTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FilterMenuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item15MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item16MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip assigned to a control opens on right-click. SourceControl tells which
    ''' control opened it, so one menu can serve several controls. Setting e.Cancel to True in the
    ''' Opening event stops the menu from showing.
    ''' </summary>
    Friend WithEvents SortContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Item20MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item21MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item22MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item23MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortMenuSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item24MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Text here is only a string. Integer.TryParse rejects "7 days" and " " but accepts " 7 ",
    ''' because surrounding white space is allowed by its default number style.
    ''' </summary>
    Friend WithEvents DaysTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Item25MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Menu items in different context menus are independent objects, even when their Text matches.
    ''' Checking one leaves the others as they were.
    ''' </summary>
    Friend WithEvents OnThisDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PressEnterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item27MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item28MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item29MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateMenuSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item30MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Date text is only a string here. DateTime.TryParse reads it with the current culture, so the
    ''' order of day and month in a numeric date depends on the machine's regional settings.
    ''' </summary>
    Friend WithEvents DateRangeTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Item31MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BetweenDatesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnyTimeMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A button placed on a form opened with ShowDialog closes that form when its DialogResult
    ''' property is set to anything but None.
    ''' </summary>
    Friend WithEvents ApplyDateButton As System.Windows.Forms.Button
    Friend WithEvents ApplyNumberButton As System.Windows.Forms.Button
    ''' <summary>
    ''' A ToolStripComboBox also reports SelectedIndex -1 and SelectedItem Nothing when nothing is
    ''' chosen. ComparisonComboBox2 below behaves the same way.
    ''' </summary>
    Friend WithEvents ComparisonComboBox As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' A ToolStripSeparator counts toward Items.Count and takes an index, so the position of an
    ''' item after it is one higher than the number of real entries before it.
    ''' </summary>
    Friend WithEvents ComparisonSeparator10 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Because each of these fields is WithEvents, assigning it a new control moves every handler
    ''' named in a Handles clause from the old control to the new one. Assigning Nothing detaches
    ''' them.
    ''' </summary>
    Friend WithEvents Button132 As System.Windows.Forms.Button
    Friend WithEvents Button1510 As System.Windows.Forms.Button
    Friend WithEvents Button2010 As System.Windows.Forms.Button
    Friend WithEvents Button4210 As System.Windows.Forms.Button
    Friend WithEvents Button212 As System.Windows.Forms.Button
    Friend WithEvents Button262 As System.Windows.Forms.Button
    Friend WithEvents Button2810 As System.Windows.Forms.Button
    Friend WithEvents Button295 As System.Windows.Forms.Button
    Friend WithEvents Button3310 As System.Windows.Forms.Button
    Friend WithEvents Button3710 As System.Windows.Forms.Button
    Friend WithEvents Button4310 As System.Windows.Forms.Button
    Friend WithEvents Button412 As System.Windows.Forms.Button
    Friend WithEvents Button389 As System.Windows.Forms.Button
    Friend WithEvents Button395 As System.Windows.Forms.Button
    Friend WithEvents Button402 As System.Windows.Forms.Button
    Friend WithEvents ComparisonSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ComboBox.Items accepts duplicate entries. FindStringExact returns the first match, or -1
    ''' when there is none.
    ''' </summary>
    Friend WithEvents ComparisonComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Button442 As System.Windows.Forms.Button
    ''' <summary>
    ''' A menu item's ShortcutKeys raise Click without opening the menu. The key combination is
    ''' shown next to the item only when ShowShortcutKeys is True, which is the default.
    ''' </summary>
    Friend WithEvents Item17MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item32MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each picker has its own Value and its own limits, so nothing stops this date from falling
    ''' before StartDatePicker's date.
    ''' </summary>
    Friend WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' With UseMnemonic left at its default of True, a single ampersand in a Label's Text is not
    ''' shown. "R&amp;D" appears as "RD" with the D underlined, and only "R&amp;&amp;D" shows the
    ''' ampersand.
    ''' </summary>
    Friend WithEvents EndDateLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Value always includes a time of day, even when the display format hides it. Setting Value
    ''' outside MinDate or MaxDate throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Text is always a String. Integer.TryParse returns False for blank or non-numeric text
    ''' instead of throwing, which CInt does.
    ''' </summary>
    Friend WithEvents NumberTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Buttons set as a form's AcceptButton or CancelButton are clicked by Enter or Escape even
    ''' when they do not have focus.
    ''' </summary>
    Friend WithEvents Button45 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ContextMenuStrip can also be shown from code with Show(control, point), where the point is
    ''' in the given control's client coordinates.
    ''' </summary>
    Friend WithEvents OptionsContextMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' The ComboBox property exposes the hosted ComboBox. Its SelectedIndex, Items and events are
    ''' the same ones the ToolStripComboBox passes through.
    ''' </summary>
    Friend WithEvents ToolStripComboBox3 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Item33MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3210 As System.Windows.Forms.Button
    Friend WithEvents Item34MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item38MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like the other ToolStripTextBox items, this one accepts multi-line text only when Multiline
    ''' is True. Otherwise a pasted line break is dropped from the single line.
    ''' </summary>
    Friend WithEvents ValueTextBox11 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Item39MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item40MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Closing a ContextMenuStrip raises Closing with a CloseReason, which tells an item click
    ''' apart from a click elsewhere or the Escape key.
    ''' </summary>
    Friend WithEvents ColumnsContextMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Nested FlowLayoutPanels each lay out only their own children. A size change in an inner
    ''' panel reaches the outer panel only through the inner panel's own size.
    ''' </summary>
    Friend WithEvents ColumnsPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button2452 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel8 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button462 As System.Windows.Forms.Button
    Friend WithEvents Button482 As System.Windows.Forms.Button
    Friend WithEvents Button492 As System.Windows.Forms.Button
    Friend WithEvents Button502 As System.Windows.Forms.Button
    Friend WithEvents Button532 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel10 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button572 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel11 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button582 As System.Windows.Forms.Button
    Friend WithEvents Button602 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents Button802 As System.Windows.Forms.Button
    Friend WithEvents Button81 As System.Windows.Forms.Button
    Friend WithEvents Button822 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel33 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button992 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel34 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnsPanel35 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1062 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel36 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1072 As System.Windows.Forms.Button
    Friend WithEvents Button1082 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel37 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1122 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel38 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1142 As System.Windows.Forms.Button
    Friend WithEvents Button1152 As System.Windows.Forms.Button
    Friend WithEvents Button1162 As System.Windows.Forms.Button
    Friend WithEvents Button1172 As System.Windows.Forms.Button
    Friend WithEvents Button1182 As System.Windows.Forms.Button
    Friend WithEvents Button1192 As System.Windows.Forms.Button
    Friend WithEvents Button1202 As System.Windows.Forms.Button
    Friend WithEvents Button1212 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel41 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1392 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel42 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1422 As System.Windows.Forms.Button
    Friend WithEvents Button1462 As System.Windows.Forms.Button
    Friend WithEvents Button1492 As System.Windows.Forms.Button
    Friend WithEvents Button1512 As System.Windows.Forms.Button
    Friend WithEvents Button1522 As System.Windows.Forms.Button
    Friend WithEvents Button1672 As System.Windows.Forms.Button
    Friend WithEvents Button1682 As System.Windows.Forms.Button
    Friend WithEvents Button1692 As System.Windows.Forms.Button
    Friend WithEvents Button552 As System.Windows.Forms.Button
    Friend WithEvents Button562 As System.Windows.Forms.Button
    Friend WithEvents Button622 As System.Windows.Forms.Button
    Friend WithEvents Button632 As System.Windows.Forms.Button
    Friend WithEvents Button642 As System.Windows.Forms.Button
    Friend WithEvents Button652 As System.Windows.Forms.Button
    Friend WithEvents Button662 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel49 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button672 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel50 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button832 As System.Windows.Forms.Button
    Friend WithEvents Button842 As System.Windows.Forms.Button
    Friend WithEvents Button852 As System.Windows.Forms.Button
    Friend WithEvents Button862 As System.Windows.Forms.Button
    Friend WithEvents Button882 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel51 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button892 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel52 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button932 As System.Windows.Forms.Button
    Friend WithEvents Button942 As System.Windows.Forms.Button
    Friend WithEvents Button962 As System.Windows.Forms.Button
    Friend WithEvents Button972 As System.Windows.Forms.Button
    Friend WithEvents Button982 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel55 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1012 As System.Windows.Forms.Button
    Friend WithEvents Button1022 As System.Windows.Forms.Button
    Friend WithEvents Button1032 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel56 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1042 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel57 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnsPanel58 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button2432 As System.Windows.Forms.Button
    Friend WithEvents Button2442 As System.Windows.Forms.Button
    Friend WithEvents Button2462 As System.Windows.Forms.Button
    Friend WithEvents Button2472 As System.Windows.Forms.Button
    Friend WithEvents Button2482 As System.Windows.Forms.Button
    Friend WithEvents Button1872 As System.Windows.Forms.Button
    Friend WithEvents Button1892 As System.Windows.Forms.Button
    Friend WithEvents Button1902 As System.Windows.Forms.Button
    Friend WithEvents Button1912 As System.Windows.Forms.Button
    Friend WithEvents Button1922 As System.Windows.Forms.Button
    ''' <summary>
    ''' A Label never takes focus. A mnemonic in its Text moves focus to the next control in tab
    ''' order instead.
    ''' </summary>
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents ColumnsPanel61 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' A Panel with AutoScroll set to True shows scroll bars once its children extend past its
    ''' client area. AutoScrollPosition then reads back as negative offsets, for example -40 after
    ''' scrolling down 40 pixels.
    ''' </summary>
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Button810 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ToolStripPanel arranges the ToolStrips it holds in rows. Its Orientation follows its Dock,
    ''' so a panel docked Left or Right stacks them vertically.
    ''' </summary>
    Friend WithEvents BottomToolStripPanel2 As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel2 As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel2 As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel2 As System.Windows.Forms.ToolStripPanel
    ''' <summary>
    ''' A ToolStripContentPanel has a Load event of its own, raised when its handle is created
    ''' rather than with the form's Load.
    ''' </summary>
    Friend WithEvents ContentToolStripPanel As System.Windows.Forms.ToolStripContentPanel
    ''' <summary>
    ''' The same SplitterDistance limits apply here as for SplitContainer2.
    ''' </summary>
    Friend WithEvents MainSplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' A disabled Button still shows its text, drawn grayed, and is skipped by Tab.
    ''' </summary>
    Friend WithEvents Button2012 As System.Windows.Forms.Button
    Friend WithEvents Button752 As System.Windows.Forms.Button
    Friend WithEvents Button2022 As System.Windows.Forms.Button
    Friend WithEvents Button2532 As System.Windows.Forms.Button
    Friend WithEvents Button2542 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel12 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button2552 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel69 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button2052 As System.Windows.Forms.Button
    Friend WithEvents Button2062 As System.Windows.Forms.Button
    Friend WithEvents Button2072 As System.Windows.Forms.Button
    Friend WithEvents Button2082 As System.Windows.Forms.Button
    Friend WithEvents Button2092 As System.Windows.Forms.Button
    Friend WithEvents Button2102 As System.Windows.Forms.Button
    Friend WithEvents Button2632 As System.Windows.Forms.Button
    Friend WithEvents Button2642 As System.Windows.Forms.Button
    ''' <summary>
    ''' VB identifiers are not case-sensitive, so no other field here can be named Btn1772 with
    ''' different capitals.
    ''' </summary>
    Friend WithEvents Btn1772 As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox.MaxLength defaults to 32,767 characters. Typing beyond it is blocked, and pasted
    ''' text is cut at that length.
    ''' </summary>
    Friend WithEvents FilterTextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ColumnsPanel48 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button512 As System.Windows.Forms.Button
    Friend WithEvents Button692 As System.Windows.Forms.Button
    Friend WithEvents Button872 As System.Windows.Forms.Button
    Friend WithEvents Button1702 As System.Windows.Forms.Button
    Friend WithEvents Button2152 As System.Windows.Forms.Button
    Friend WithEvents Button2192 As System.Windows.Forms.Button
    Friend WithEvents Button2202 As System.Windows.Forms.Button
    Friend WithEvents Button2212 As System.Windows.Forms.Button
    Friend WithEvents Button2222 As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing when no row is selected. BeginUpdate and
    ''' EndUpdate batch a large fill into a single repaint.
    ''' </summary>
    Friend WithEvents ResultListBox As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A Button's Text also uses an ampersand for its access key. Alt with the underlined letter
    ''' raises Click as if the button were pressed.
    ''' </summary>
    Friend WithEvents Button2232 As System.Windows.Forms.Button
    Friend WithEvents Button2242 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ToolStripLabel is a ToolStripItem, not a Control, so it has no Invoke of its own. From
    ''' another thread its Text is set by invoking through the owning ToolStrip or through the form.
    ''' </summary>
    Friend WithEvents StatusLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StatusLabel2 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A ToolStripSeparator in a horizontal strip draws a vertical line, and in a vertical strip a
    ''' horizontal one.
    ''' </summary>
    Friend WithEvents ToolbarSeparator13 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A ToolStripLabel with IsLink set to True draws its text as a link and raises Click when the
    ''' link is clicked. LinkVisited is not set automatically.
    ''' </summary>
    Friend WithEvents StatusLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StatusLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolbarSeparator15 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The move buttons, the position box and the count label all act through the BindingSource
    ''' assigned to this navigator. With none assigned, they have nothing to move.
    ''' </summary>
    Friend WithEvents BindingNavigator As System.Windows.Forms.BindingNavigator
    ''' <summary>
    ''' The label text comes from CountItemFormat, which defaults to "of {0}". With 25 rows it reads
    ''' "of 25".
    ''' </summary>
    Friend WithEvents BindingCountLabel As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' If this button is the navigator's MoveFirstItem, the navigator itself enables it only while
    ''' Position is above 0 and overwrites any Enabled set by code whenever it refreshes.
    ''' </summary>
    Friend WithEvents BindingMoveFirstButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingMovePreviousButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingSeparator As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The box shows a position that counts from 1, while BindingSource.Position counts from 0.
    ''' Position 0 is displayed as "1".
    ''' </summary>
    Friend WithEvents BindingPositionTextBox As System.Windows.Forms.ToolStripTextBox
    ''' <summary>
    ''' If this button is the navigator's MoveNextItem, it is enabled only while Position is below
    ''' Count minus 1. With 25 rows it turns off at position 24.
    ''' </summary>
    Friend WithEvents BindingMoveNextButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Moving last sets Position to Count minus 1, so 25 rows end at position 24, shown as 25 in
    ''' the position box.
    ''' </summary>
    Friend WithEvents BindingMoveLastButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The navigator's own items and separators live in its Items collection like any ToolStrip
    ''' item, so a loop over Items meets them as well.
    ''' </summary>
    Friend WithEvents BindingSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparator16 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' With CheckOnClick set, a ToolStripButton toggles Checked and raises CheckedChanged before
    ''' Click. Without it, Checked changes only from code.
    ''' </summary>
    Friend WithEvents ToolbarButton1 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripMenuItem added to a ToolStrip's Items is drawn as a top-level menu heading. Its
    ''' DropDownItems open below it when clicked.
    ''' </summary>
    Friend WithEvents Item2MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item3MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripTextBox on a toolbar keeps its Width unless AutoSize is on. Text longer than the
    ''' box scrolls inside it rather than widening it.
    ''' </summary>
    Friend WithEvents ToolbarTextBox13 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Item18MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Changing a Button's Text does not resize it unless AutoSize is True. Longer text is then cut
    ''' off or wrapped inside the fixed bounds.
    ''' </summary>
    Friend WithEvents Button252 As System.Windows.Forms.Button
    Friend WithEvents Button105 As System.Windows.Forms.Button
    Friend WithEvents Button109 As System.Windows.Forms.Button
    Friend WithEvents Button111 As System.Windows.Forms.Button
    Friend WithEvents Button227 As System.Windows.Forms.Button
    Friend WithEvents Button228 As System.Windows.Forms.Button
    ''' <summary>
    ''' Anchor and Dock act differently inside a FlowLayoutPanel: a child is stretched only against
    ''' the largest sibling in its own row or column, not against the panel.
    ''' </summary>
    Friend WithEvents ColumnsPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button229 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel13 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button233 As System.Windows.Forms.Button
    Friend WithEvents Button230 As System.Windows.Forms.Button
    Friend WithEvents Button231 As System.Windows.Forms.Button
    Friend WithEvents Button232 As System.Windows.Forms.Button
    Friend WithEvents Button234 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel43 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button235 As System.Windows.Forms.Button
    ''' <summary>
    ''' A FlowLayoutPanel does not scroll by default. Children that flow past its edge are clipped
    ''' unless AutoScroll is True.
    ''' </summary>
    Friend WithEvents FlowLayoutPanel44 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button239 As System.Windows.Forms.Button
    Friend WithEvents Button236 As System.Windows.Forms.Button
    Friend WithEvents Button237 As System.Windows.Forms.Button
    Friend WithEvents Button238 As System.Windows.Forms.Button
    Friend WithEvents Button240 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel45 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button241 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel46 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button251 As System.Windows.Forms.Button
    Friend WithEvents Button242 As System.Windows.Forms.Button
    Friend WithEvents Button249 As System.Windows.Forms.Button
    Friend WithEvents Button250 As System.Windows.Forms.Button
    Friend WithEvents Button265 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel47 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button266 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel53 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button270 As System.Windows.Forms.Button
    Friend WithEvents Button267 As System.Windows.Forms.Button
    Friend WithEvents Button268 As System.Windows.Forms.Button
    Friend WithEvents Button269 As System.Windows.Forms.Button
    Friend WithEvents Button271 As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting a Button's Image together with Text places them by ImageAlign, TextAlign and
    ''' TextImageRelation. With both left at MiddleCenter they overlap.
    ''' </summary>
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel60 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel62 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button188 As System.Windows.Forms.Button
    Friend WithEvents Button272 As System.Windows.Forms.Button
    Friend WithEvents Button273 As System.Windows.Forms.Button
    Friend WithEvents Button274 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel64 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button275 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel66 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button276 As System.Windows.Forms.Button
    Friend WithEvents Button277 As System.Windows.Forms.Button
    Friend WithEvents Button278 As System.Windows.Forms.Button
    Friend WithEvents Button282 As System.Windows.Forms.Button
    Friend WithEvents Button283 As System.Windows.Forms.Button
    Friend WithEvents Button284 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel68 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button279 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel73 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button285 As System.Windows.Forms.Button
    Friend WithEvents Button286 As System.Windows.Forms.Button
    Friend WithEvents Button287 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel74 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button293 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel75 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button299 As System.Windows.Forms.Button
    Friend WithEvents Button300 As System.Windows.Forms.Button
    Friend WithEvents Button280 As System.Windows.Forms.Button
    Friend WithEvents Button288 As System.Windows.Forms.Button
    Friend WithEvents Button289 As System.Windows.Forms.Button
    Friend WithEvents Button290 As System.Windows.Forms.Button
    Friend WithEvents Button291 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel77 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button281 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel79 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button292 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel81 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button294 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel83 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnsPanel84 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button296 As System.Windows.Forms.Button
    ''' <summary>
    ''' Margin on each child adds space in the flow. Two neighbours with a 3-pixel margin each stand
    ''' 6 pixels apart.
    ''' </summary>
    Friend WithEvents FlowLayoutPanel85 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel86 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button302 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel87 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnsPanel88 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button304 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel89 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button305 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel90 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button306 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel91 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnsPanel92 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button308 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel93 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnsPanel94 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button310 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel95 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button312 As System.Windows.Forms.Button
    Friend WithEvents Button313 As System.Windows.Forms.Button
    Friend WithEvents Button315 As System.Windows.Forms.Button
    Friend WithEvents Button319 As System.Windows.Forms.Button
    Friend WithEvents Button320 As System.Windows.Forms.Button
    Friend WithEvents Button321 As System.Windows.Forms.Button
    Friend WithEvents Button322 As System.Windows.Forms.Button
    Friend WithEvents Button326 As System.Windows.Forms.Button
    Friend WithEvents Button316 As System.Windows.Forms.Button
    Friend WithEvents Button317 As System.Windows.Forms.Button
    Friend WithEvents Button318 As System.Windows.Forms.Button
    Friend WithEvents Button323 As System.Windows.Forms.Button
    Friend WithEvents Button324 As System.Windows.Forms.Button
    Friend WithEvents Button325 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel67 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button303 As System.Windows.Forms.Button
    Friend WithEvents Button314 As System.Windows.Forms.Button
    Friend WithEvents Button329 As System.Windows.Forms.Button
    Friend WithEvents Button307 As System.Windows.Forms.Button
    Friend WithEvents Button330 As System.Windows.Forms.Button
    Friend WithEvents Button331 As System.Windows.Forms.Button
    Friend WithEvents Button309 As System.Windows.Forms.Button
    Friend WithEvents Button332 As System.Windows.Forms.Button
    Friend WithEvents Button334 As System.Windows.Forms.Button
    Friend WithEvents Button311 As System.Windows.Forms.Button
    Friend WithEvents Button333 As System.Windows.Forms.Button
    Friend WithEvents Button327 As System.Windows.Forms.Button
    Friend WithEvents Button328 As System.Windows.Forms.Button
    Friend WithEvents Button3372 As System.Windows.Forms.Button
    Friend WithEvents Button3382 As System.Windows.Forms.Button
    Friend WithEvents Button3392 As System.Windows.Forms.Button
    Friend WithEvents Button3402 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel96 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button3412 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel97 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button3422 As System.Windows.Forms.Button
    Friend WithEvents Button3452 As System.Windows.Forms.Button
    Friend WithEvents Button3462 As System.Windows.Forms.Button
    Friend WithEvents Button3472 As System.Windows.Forms.Button
    Friend WithEvents Button3482 As System.Windows.Forms.Button
    Friend WithEvents Button3492 As System.Windows.Forms.Button
    Friend WithEvents Button3502 As System.Windows.Forms.Button
    Friend WithEvents Button3512 As System.Windows.Forms.Button
    Friend WithEvents Button3522 As System.Windows.Forms.Button
    Friend WithEvents Button3532 As System.Windows.Forms.Button
    Friend WithEvents Button3542 As System.Windows.Forms.Button
    Friend WithEvents Button3552 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel98 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button3562 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel99 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button3572 As System.Windows.Forms.Button
    Friend WithEvents Button3582 As System.Windows.Forms.Button
    Friend WithEvents Button3592 As System.Windows.Forms.Button
    Friend WithEvents Button3602 As System.Windows.Forms.Button
    Friend WithEvents Button3612 As System.Windows.Forms.Button
    Friend WithEvents Button3622 As System.Windows.Forms.Button
    Friend WithEvents Button3632 As System.Windows.Forms.Button
    Friend WithEvents Button3642 As System.Windows.Forms.Button
    Friend WithEvents Button3652 As System.Windows.Forms.Button
    Friend WithEvents Button3662 As System.Windows.Forms.Button
    Friend WithEvents Button3672 As System.Windows.Forms.Button
    Friend WithEvents Button3682 As System.Windows.Forms.Button
    Friend WithEvents Button3692 As System.Windows.Forms.Button
    Friend WithEvents Button3702 As System.Windows.Forms.Button
    Friend WithEvents Button3712 As System.Windows.Forms.Button
    Friend WithEvents Button3722 As System.Windows.Forms.Button
    Friend WithEvents Button3732 As System.Windows.Forms.Button
    Friend WithEvents Button3742 As System.Windows.Forms.Button
    Friend WithEvents Button3752 As System.Windows.Forms.Button
    Friend WithEvents Button3762 As System.Windows.Forms.Button
    Friend WithEvents Button3772 As System.Windows.Forms.Button
    Friend WithEvents Button3782 As System.Windows.Forms.Button
    Friend WithEvents Button3792 As System.Windows.Forms.Button
    Friend WithEvents Button3802 As System.Windows.Forms.Button
    Friend WithEvents Button3812 As System.Windows.Forms.Button
    Friend WithEvents Button3832 As System.Windows.Forms.Button
    Friend WithEvents Button3842 As System.Windows.Forms.Button
    Friend WithEvents Button3852 As System.Windows.Forms.Button
    Friend WithEvents Button3862 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel100 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel132 As System.Windows.Forms.Panel
    ''' <summary>
    ''' With Sorted set to True, a ListBox inserts each new item at its sorted place. Items.Add then
    ''' returns that place, not Count minus 1.
    ''' </summary>
    Friend WithEvents ListBox22 As System.Windows.Forms.ListBox
    Friend WithEvents Panel162 As System.Windows.Forms.Panel
    ''' <summary>
    ''' LinkLabel raises LinkClicked for a click on the linked part of its text, apart from Click.
    ''' Link.Visited is never set by the control and must be set by code.
    ''' </summary>
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel172 As System.Windows.Forms.Panel
    Friend WithEvents ColumnsPanel101 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnsPanel102 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' Panel.BorderStyle None draws no edge, so an empty panel with the same BackColor as its
    ''' parent cannot be seen at run time.
    ''' </summary>
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Button336 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel103 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Button344 As System.Windows.Forms.Button
    Friend WithEvents Button343 As System.Windows.Forms.Button
    ''' <summary>
    ''' A Label with AutoSize off clips text that does not fit. AutoEllipsis set to True shows "..."
    ''' at the cut point instead.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each ContextMenuStrip is a Component. Disposing the form disposes it only when it is in the
    ''' form's components container.
    ''' </summary>
    Friend WithEvents ContextMenu5 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Items in a context menu can also carry DropDownItems, which open as a submenu on hover.
    ''' </summary>
    Friend WithEvents Item36MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button388 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel104 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button387 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel105 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button390 As System.Windows.Forms.Button
    Friend WithEvents Button391 As System.Windows.Forms.Button
    Friend WithEvents Button392 As System.Windows.Forms.Button
    Friend WithEvents Button393 As System.Windows.Forms.Button
    Friend WithEvents Button394 As System.Windows.Forms.Button
    ''' <summary>
    ''' Button395A and Button395 are separate fields with separate controls. Because VB ignores
    ''' case, Button395a would name this same field.
    ''' </summary>
    Friend WithEvents Button395A As System.Windows.Forms.Button
    Friend WithEvents Button396 As System.Windows.Forms.Button
    Friend WithEvents Button397 As System.Windows.Forms.Button
    Friend WithEvents Button398 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel106 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnsPanel108 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button407 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel109 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button408 As System.Windows.Forms.Button
    Friend WithEvents Button409 As System.Windows.Forms.Button
    Friend WithEvents Button410 As System.Windows.Forms.Button
    Friend WithEvents Button411 As System.Windows.Forms.Button
    ''' <summary>
    ''' Button412A and Button412 are separate fields with separate controls, independent of each
    ''' other.
    ''' </summary>
    Friend WithEvents Button412A As System.Windows.Forms.Button
    Friend WithEvents Button413 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel110 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button414 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel111 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button415 As System.Windows.Forms.Button
    Friend WithEvents Button416 As System.Windows.Forms.Button
    Friend WithEvents Button417 As System.Windows.Forms.Button
    Friend WithEvents Button418 As System.Windows.Forms.Button
    Friend WithEvents Button419 As System.Windows.Forms.Button
    Friend WithEvents Button420 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel112 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button421 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel113 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button422 As System.Windows.Forms.Button
    Friend WithEvents Button423 As System.Windows.Forms.Button
    Friend WithEvents Button424 As System.Windows.Forms.Button
    Friend WithEvents Button425 As System.Windows.Forms.Button
    Friend WithEvents Button426 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel114 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button427 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel115 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button428 As System.Windows.Forms.Button
    Friend WithEvents Button429 As System.Windows.Forms.Button
    Friend WithEvents Button430 As System.Windows.Forms.Button
    Friend WithEvents Button431 As System.Windows.Forms.Button
    Friend WithEvents Button432 As System.Windows.Forms.Button
    Friend WithEvents Button433 As System.Windows.Forms.Button
    Friend WithEvents Button434 As System.Windows.Forms.Button
    Friend WithEvents Button4352 As System.Windows.Forms.Button
    Friend WithEvents Button4362 As System.Windows.Forms.Button
    Friend WithEvents Button4372 As System.Windows.Forms.Button
    Friend WithEvents Button4382 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel116 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button4392 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel117 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button4402 As System.Windows.Forms.Button
    Friend WithEvents Button4412 As System.Windows.Forms.Button
    Friend WithEvents Button4442 As System.Windows.Forms.Button
    Friend WithEvents Button4462 As System.Windows.Forms.Button
    Friend WithEvents Button4492 As System.Windows.Forms.Button
    Friend WithEvents Button4672 As System.Windows.Forms.Button
    Friend WithEvents Button4002 As System.Windows.Forms.Button
    Friend WithEvents Button4012 As System.Windows.Forms.Button
    Friend WithEvents Button4062 As System.Windows.Forms.Button
    Friend WithEvents ContextMenu6 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Item41MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Checking one of these view items does not uncheck the others. Code keeps them mutually
    ''' exclusive if needed.
    ''' </summary>
    Friend WithEvents ShowAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorizontalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerticalMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A menu item's Enabled value can be set in the Opening event of its menu, so it reflects the
    ''' state at the moment the menu opens.
    ''' </summary>
    Friend WithEvents CopyCellMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' SetError with an empty message clears the icon for that control, and SetError only marks the
    ''' control; it does not stop the user from moving on.
    ''' </summary>
    Friend WithEvents ErrorProvider12 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Panel242 As System.Windows.Forms.Panel
    Friend WithEvents Label232 As System.Windows.Forms.Label
    ''' <summary>
    ''' Clicking the button part raises ButtonClick, and the arrow part opens DropDownItems. The two
    ''' need separate handling.
    ''' </summary>
    Friend WithEvents SplitButton1 As System.Windows.Forms.ToolStripSplitButton
    ''' <summary>
    ''' A click on an item in a ToolStripSplitButton's drop-down raises that item's Click and the
    ''' split button's DropDownItemClicked, but not ButtonClick.
    ''' </summary>
    Friend WithEvents AndMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Checked on this item and on AndMenuItem are separate values. Choosing one leaves the other
    ''' as it was unless code clears it.
    ''' </summary>
    Friend WithEvents OrMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel52 As System.Windows.Forms.Panel
    Friend WithEvents Panel110 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    ''' <summary>
    ''' With AutoGenerateColumns at its default of True, setting DataSource rebuilds the columns
    ''' from the source. Once DataSource is set, calling Rows.Add throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents ResultsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Button3110 As System.Windows.Forms.Button
    Friend WithEvents HelpInfoLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Each cell of a TableLayoutPanel holds one control. With the default GrowStyle of AddRows,
    ''' adding more controls than there are cells adds rows, while GrowStyle FixedSize makes the
    ''' extra Add throw ArgumentException.
    ''' </summary>
    Friend WithEvents MainTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolbarButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel92 As System.Windows.Forms.Panel
    Friend WithEvents ToolbarButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents OneMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' With Multiline off, Enter in a TextBox adds no line break. The key still reaches KeyDown,
    ''' and it presses the form's AcceptButton if one is set.
    ''' </summary>
    Friend WithEvents FilterTextBox7 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Text set on a ToolStripLabel is measured again each time, and with AutoSize on the label
    ''' widens or narrows, shifting the items after it.
    ''' </summary>
    Friend WithEvents StatusLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StatusLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolbarSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolbarSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label662 As System.Windows.Forms.Label
    Friend WithEvents Panel112 As System.Windows.Forms.Panel
    Friend WithEvents Button68 As System.Windows.Forms.Button
    Friend WithEvents Button92 As System.Windows.Forms.Button
    Friend WithEvents Button3352 As System.Windows.Forms.Button
    Friend WithEvents Item50MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item51MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item52MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item53MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item54MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item55MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item56MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item57MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button399 As System.Windows.Forms.Button
    Friend WithEvents Button195 As System.Windows.Forms.Button
    Friend WithEvents Button1992 As System.Windows.Forms.Button
    Friend WithEvents Button2002 As System.Windows.Forms.Button
    Friend WithEvents Button122 As System.Windows.Forms.Button
    Friend WithEvents Button1942 As System.Windows.Forms.Button
    ''' <summary>
    ''' Interval is in milliseconds, so 1000 ticks about once a second. Calling Stop and then Start
    ''' begins a full new interval rather than resuming the old one.
    ''' </summary>
    Friend WithEvents Timer32 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Buttons placed in a FlowLayoutPanel move when a sibling before them changes size or
    ''' visibility, so their Location is decided by the panel, not by a fixed value.
    ''' </summary>
    Friend WithEvents FilterButton As System.Windows.Forms.Button
    Friend WithEvents MultiConditionButton As System.Windows.Forms.Button
    Friend WithEvents IntegerButton As System.Windows.Forms.Button
    Friend WithEvents DateButton As System.Windows.Forms.Button
    Friend WithEvents Button2132 As System.Windows.Forms.Button
    Friend WithEvents Button2142 As System.Windows.Forms.Button
    Friend WithEvents Button2262 As System.Windows.Forms.Button
    Friend WithEvents ToolbarSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusLabel9 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StatusLabel10 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A ToolStripButton that does not fit on its strip moves into the overflow menu when
    ''' CanOverflow is True. It is then hidden from the strip but still raises Click from there.
    ''' </summary>
    Friend WithEvents ToolbarButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel352 As System.Windows.Forms.Panel
    Friend WithEvents Panel122 As System.Windows.Forms.Panel
    Friend WithEvents ColumnsPanel23 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LinkLabel182 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Once DataSource is set, Items can no longer be changed directly. Items.Add or Items.Clear
    ''' then throws ArgumentException, and changes have to go through the source.
    ''' </summary>
    Friend WithEvents ComboBox62 As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnsPanel24 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label472 As System.Windows.Forms.Label
    Friend WithEvents Label452 As System.Windows.Forms.Label
    Friend WithEvents ColumnsPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel452 As System.Windows.Forms.Panel
    ''' <summary>
    ''' ColumnStyles and RowStyles set the sizes. A Percent column shares only the space left after
    ''' Absolute and AutoSize columns have taken theirs.
    ''' </summary>
    Friend WithEvents TableLayoutPanel22 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PdcEmulationLabel As System.Windows.Forms.Label
    Friend WithEvents LockoutThresholdLabel As System.Windows.Forms.Label
    Friend WithEvents LockoutTimeLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Like all controls, these labels must be updated on the UI thread. A value produced inside a
    ''' BackgroundWorker's DoWork has to reach them through e.Result or ReportProgress.
    ''' </summary>
    Friend WithEvents MaxPasswordLabel As System.Windows.Forms.Label
    Friend WithEvents Label442 As System.Windows.Forms.Label
    Friend WithEvents Label352 As System.Windows.Forms.Label
    Friend WithEvents Label372 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel122 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label412 As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the previous one. An image loaded
    ''' with Image.FromFile keeps its file locked until that image is disposed.
    ''' </summary>
    Friend WithEvents PictureBox142 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolbarSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CellModeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RowModeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnModeMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem.Checked draws a check mark at the left of the item, and CheckState also
    ''' allows an Indeterminate mark.
    ''' </summary>
    Friend WithEvents WithHeaderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparator26 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Setting Checked on this item from code raises CheckedChanged, just as CheckOnClick does on a
    ''' click.
    ''' </summary>
    Friend WithEvents NoneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel62 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1410 As System.Windows.Forms.Button
    Friend WithEvents TargetButton As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel92 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' A context menu shown with Show at a point near a screen edge is moved so it stays fully on
    ''' screen.
    ''' </summary>
    Friend WithEvents HistoryContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Button225 As System.Windows.Forms.Button
    Friend WithEvents MultiOuItemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntDomainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntForestMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Show(control, point) takes the point in that control's client coordinates. Show(point) alone
    ''' takes screen coordinates.
    ''' </summary>
    Friend WithEvents StartNewContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UsersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComputersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GposMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OusCnsMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Buttons inside a TableLayoutPanel take their position from the cell set with SetRow and
    ''' SetColumn. Changing Location from code has no lasting effect.
    ''' </summary>
    Friend WithEvents AddFavoriteButton As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel102 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AttribManButton As System.Windows.Forms.Button
    Friend WithEvents ColProfilesButton As System.Windows.Forms.Button
    Friend WithEvents AddFilterButton2 As System.Windows.Forms.Button
    Friend WithEvents AddRemoveColumnButton As System.Windows.Forms.Button
    ''' <summary>
    ''' ToolStripButton.ToolTipText is shown by the strip itself when ShowItemToolTips is True,
    ''' separate from any ToolTip component on the form.
    ''' </summary>
    Friend WithEvents QueryLogButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GposLabel As System.Windows.Forms.Label
    Friend WithEvents OusLabel As System.Windows.Forms.Label
    Friend WithEvents PrintersLabel As System.Windows.Forms.Label
    Friend WithEvents UsersLabel As System.Windows.Forms.Label
    Friend WithEvents ComputersLabel As System.Windows.Forms.Label
    Friend WithEvents ContactsLabel As System.Windows.Forms.Label
    Friend WithEvents DomainLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A PictureBox animates a GIF through messages on the UI thread. While that thread is blocked,
    ''' the animation freezes, and it resumes only once the thread is free again.
    ''' </summary>
    Friend WithEvents OusPictureLoader As System.Windows.Forms.PictureBox
    Friend WithEvents PrintersPictureLoader As System.Windows.Forms.PictureBox
    Friend WithEvents GroupsPictureLoader As System.Windows.Forms.PictureBox
    Friend WithEvents ComputersPictureLoader As System.Windows.Forms.PictureBox
    Friend WithEvents UsersPictureLoader As System.Windows.Forms.PictureBox
    Friend WithEvents ServersPictureLoader As System.Windows.Forms.PictureBox
    Friend WithEvents ContactsPictureLoader As System.Windows.Forms.PictureBox
    Friend WithEvents GposPictureLoader As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Setting Visible to False stops drawing but keeps the Image loaded, so memory held by it is
    ''' released only through Dispose.
    ''' </summary>
    Friend WithEvents DomainPictureLoader As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These six workers are independent instances and can run at the same time, so each needs its
    ''' own IsBusy check before starting. Calling CancelAsync on a worker whose
    ''' WorkerSupportsCancellation is False throws InvalidOperationException. Cancellation only
    ''' takes effect when DoWork polls CancellationPending and sets e.Cancel.
    ''' </summary>
    Friend WithEvents UsersWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' ReportProgress throws InvalidOperationException when WorkerReportsProgress is False.
    ''' e.UserState can carry any object back to the UI thread along with the percentage.
    ''' </summary>
    Friend WithEvents ComputersWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents GroupsWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ContactsWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' After RunWorkerCompleted is raised, IsBusy is False again, so the same worker can be started
    ''' again with a new RunWorkerAsync call.
    ''' </summary>
    Friend WithEvents GposWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents PrintersWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' After CancelAsync, IsBusy stays True until DoWork returns, so starting the same worker again
    ''' straight away still runs into the IsBusy rule.
    ''' </summary>
    Friend WithEvents CancelUsersButton As System.Windows.Forms.Button
    Friend WithEvents CancelOusButton As System.Windows.Forms.Button
    Friend WithEvents CancelGroupsButton As System.Windows.Forms.Button
    Friend WithEvents CancelComputersButton As System.Windows.Forms.Button
    Friend WithEvents CancelGposButton As System.Windows.Forms.Button
    Friend WithEvents CancelContactsButton As System.Windows.Forms.Button
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    ''' <summary>
    ''' On a worker that supports cancellation but is not running, CancelAsync only sets
    ''' CancellationPending and does not throw. The flag is cleared when the next RunWorkerAsync
    ''' starts.
    ''' </summary>
    Friend WithEvents StopAllButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting BackColor on a panel is inherited by children that have not set their own BackColor,
    ''' so one change can recolor a whole group.
    ''' </summary>
    Friend WithEvents ColumnsPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label332 As System.Windows.Forms.Label
    Friend WithEvents MinPasswordAgeLabel As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents DomainCreationLabel As System.Windows.Forms.Label
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents PasswordHistoryLabel As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents DomainDistinguishedNameLabel As System.Windows.Forms.Label
    Friend WithEvents Label402 As System.Windows.Forms.Label
    Friend WithEvents EnforcePasswordComplexityLabel As System.Windows.Forms.Label
    Friend WithEvents EnforcePasswordLabel As System.Windows.Forms.Label
    Friend WithEvents Win2016Button As System.Windows.Forms.Button
    Friend WithEvents ScheduleButton As System.Windows.Forms.Button
    ''' <summary>
    ''' PictureBox.SizeMode Normal draws the image at its own size from the top-left corner and
    ''' clips the rest. Zoom scales it to fit and keeps its aspect ratio.
    ''' </summary>
    Friend WithEvents PictureBox42 As System.Windows.Forms.PictureBox
    Friend WithEvents DashboardMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button16 As System.Windows.Forms.Button
    ''' <summary>
    ''' An exception thrown in DoWork is not raised on the UI thread. It arrives as e.Error in
    ''' RunWorkerCompleted, and reading e.Result there rethrows it, as it also does when the run was
    ''' cancelled. Check e.Error and e.Cancelled before e.Result.
    ''' </summary>
    Friend WithEvents FindDomainWorker2 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Each theme item is a separate ToolStripMenuItem. Marking one as current means unchecking the
    ''' rest in code.
    ''' </summary>
    Friend WithEvents ThemeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DarkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LightMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StandardMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewOrDashboardButton As System.Windows.Forms.Button
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Button710 As System.Windows.Forms.Button
    Friend WithEvents ColumnsPanel39 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LinkLabel22 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel302 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel62 As System.Windows.Forms.LinkLabel
    Friend WithEvents NightMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item19MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label642 As System.Windows.Forms.Label
    Friend WithEvents Button2410 As System.Windows.Forms.Button
    ''' <summary>
    ''' Ticks of a Windows Forms timer are not queued one per interval. If the UI thread stays busy
    ''' for several intervals, only one tick follows when it is free.
    ''' </summary>
    Friend WithEvents Timer42 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Each Timer keeps its own Interval. Changing this one does not affect Timer42 or Timer32.
    ''' </summary>
    Friend WithEvents Timer52 As System.Windows.Forms.Timer
    Friend WithEvents ColumnsPanel40 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' If a count shown here is formatted with ToString("N0"), the separator follows the current
    ''' culture: 1234567 reads "1,234,567" in English (United States) and "1.234.567" in German
    ''' (Germany).
    ''' </summary>
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents HideScrollerPanel As System.Windows.Forms.Panel
    Friend WithEvents ColumnsPanel65 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label542 As System.Windows.Forms.Label
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel62 As System.Windows.Forms.Panel
    Friend WithEvents Label682 As System.Windows.Forms.Label
    Friend WithEvents Panel72 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel82 As System.Windows.Forms.Panel
    Friend WithEvents Label702 As System.Windows.Forms.Label
    Friend WithEvents Panel142 As System.Windows.Forms.Panel
    Friend WithEvents Label712 As System.Windows.Forms.Label
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnsPanel76 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnsPanel78 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel262 As System.Windows.Forms.Panel
    Friend WithEvents Label272 As System.Windows.Forms.Label
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents PictureBox72 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel232 As System.Windows.Forms.Panel
    Friend WithEvents Panel252 As System.Windows.Forms.Panel
    Friend WithEvents Label252 As System.Windows.Forms.Label
    Friend WithEvents PictureBox52 As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnsPanel71 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents ColumnsPanel121 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Panel41 As System.Windows.Forms.Panel
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnsPanel120 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnsPanel119 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel118 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnsPanel82 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel122 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel47 As System.Windows.Forms.Panel
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Panel48 As System.Windows.Forms.Panel
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents ColumnsPanel123 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel49 As System.Windows.Forms.Panel
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents ColumnsPanel124 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DarkGrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScheduledMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RequestQuoteButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Same rules as the other workers: DoWork must leave controls alone, and RunWorkerAsync must
    ''' not be called again while IsBusy is True.
    ''' </summary>
    Friend WithEvents FavoritesWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents PhoneWorkButton As System.Windows.Forms.Button
    Friend WithEvents Item1MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Power Packs shapes are not controls. A shape is only drawn and hit-tested while it belongs
    ''' to a ShapeContainer such as this one.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' Drawn by ShapeContainer1, not as a separate window, so it has no handle and no place in the
    ''' Controls collection.
    ''' </summary>
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ChangeDomainButton As System.Windows.Forms.Button

    ''' <summary>
    ''' Nothing until assigned, and IO.File.Exists returns False for Nothing instead of throwing. A
    ''' relative path is resolved against the current directory, which a file dialog can change when
    ''' RestoreDirectory is False.
    ''' </summary>
    Private _configFilePath As String
    ''' <summary>
    ''' Private String fields start as Nothing. VB's = treats Nothing as "", so _userName = "" is
    ''' True while the field is still Nothing, yet _userName.Length throws NullReferenceException.
    ''' </summary>
    Private _userName As String
    ''' <summary>
    ''' String.IsNullOrEmpty covers both Nothing and "" in one test.
    ''' </summary>
    Private _domainName As String
    ''' <summary>
    ''' A Public field can be set from any code that holds the form. With VB's default Option
    ''' Compare Binary, = compares it case-sensitively, so "User" does not equal "user".
    ''' </summary>
    Public SelectedObjectType As String
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can name this field. Its events must be
    ''' attached with AddHandler. For large loads, BeginUpdate and EndUpdate avoid a repaint for
    ''' every added item.
    ''' </summary>
    Public ResultsListView As System.Windows.Forms.ListView
    ''' <summary>
    ''' SaveFileDialog has OverwritePrompt set to True by default, so it asks before an existing
    ''' file is picked. A write made straight to a path held here, without the dialog, replaces the
    ''' file without asking.
    ''' </summary>
    Public ResultFilePath As String
    Public SearchFilter As String
    ''' <summary>
    ''' As a Double this keeps fractions, for example 1.5 for 1,500 ms. CInt rounds half to even, so
    ''' CInt(2.5) is 2 and CInt(3.5) is 4.
    ''' </summary>
    Public ElapsedSeconds As Double
    ''' <summary>
    ''' Converting this value with CInt, for example to set an Integer property, throws
    ''' OverflowException above 2,147,483,647.
    ''' </summary>
    Public TotalRecords As Long
    Public LastQuery As String
    ''' <summary>
    ''' Shared, so every MainForm instance and every worker thread updates this one counter. A plain
    ''' += from several threads can lose counts; Interlocked.Increment avoids that. Above
    ''' 9,223,372,036,854,775,807 VB throws OverflowException unless integer overflow checks are
    ''' turned off for the project.
    ''' </summary>
    Public Shared ProcessedCount As Long
    Public DomainControllerName As String
    Public ServerName As String
    ''' <summary>
    ''' Per instance: each MainForm has its own copy, unlike the Shared flags further down that
    ''' every form sees.
    ''' </summary>
    Public IsLoading As Boolean
    Public IsConnected As Boolean
    Public StatusMessage As String
    ''' <summary>
    ''' Concatenating with &amp; treats Nothing as "", so "v" &amp; ApplicationVersion yields "v"
    ''' while this field is still unassigned, whereas ApplicationVersion.Length throws.
    ''' </summary>
    Public Shared ApplicationVersion As String
    Public Shared SharedInfoText As String
    ''' <summary>
    ''' CurrentDomain and ActiveDomain are two separate Shared fields. Assigning one leaves the
    ''' other unchanged.
    ''' </summary>
    Public Shared CurrentDomain As String
    ''' <summary>
    ''' Code running on this thread must reach controls through Invoke or BeginInvoke. With
    ''' cross-thread checks on, touching a control directly from here throws
    ''' InvalidOperationException.
    ''' </summary>
    Public WorkerThread As System.Threading.Thread
    ''' <summary>
    ''' Images hold GDI+ resources. Removing one from this list does not free it; Dispose does.
    ''' </summary>
    Private ImageCache As List(Of Image)
    ''' <summary>
    ''' Shared Boolean fields like this one start as False, hold one value for every MainForm
    ''' instance, and keep it for the life of the process, even after the form that set it closes.
    ''' </summary>
    Public Shared SharedFlagA As Boolean
    ''' <summary>
    ''' List(Of T) is not thread-safe, and being Shared, this list is reachable from every form and
    ''' worker. It also accepts duplicate entries, and it stays Nothing until assigned.
    ''' </summary>
    Public Shared RecentQueries As List(Of String)
    Public IsFilterActive As Boolean
    ''' <summary>
    ''' Unlike the plain fields around it, this one is WithEvents, so Handles clauses can name it.
    ''' Assigning a new instance moves those handlers off the old one and onto the new one.
    ''' </summary>
    Friend WithEvents CustomCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Shared, so one image can be handed to several forms. Disposing it when one form closes would
    ''' break the others. Without a comparer given at creation, String keys are case-sensitive, so
    ''' "User" and "user" are different entries.
    ''' </summary>
    Public Shared ObjectTypeIcons As Dictionary(Of String, Image)
    ''' <summary>
    ''' Like ObjectTypeIcons, these Shared dictionaries stay Nothing until created. Dictionary
    ''' allows many readers at once but not a write at the same time as any other access.
    ''' </summary>
    Public Shared StatusIcons As Dictionary(Of String, Image)
    Public Shared GroupIcons As Dictionary(Of String, Image)
    ''' <summary>
    ''' Shared across all instances. Checking this flag and then setting it are two separate steps,
    ''' so two threads can both see False and both proceed unless the check and the set happen under
    ''' one lock.
    ''' </summary>
    Public Shared IsExporting As Boolean
    ''' <summary>
    ''' One StringBuilder is shared by every MainForm instance, and StringBuilder is not
    ''' thread-safe. Two exports writing at once would interleave their text in it.
    ''' </summary>
    Public Shared ExportBuilder As System.Text.StringBuilder
    Public Shared LastExportPath As String
    ''' <summary>
    ''' List(Of String).Remove deletes only the first match: {"a","b","a"} becomes {"b","a"}.
    ''' IndexOf also finds only the first copy of a duplicate name.
    ''' </summary>
    Public SelectedColumns As List(Of String)
    Public Shared IsInitialized As Boolean
    Public IsSorted As Boolean
    ''' <summary>
    ''' Starts at 0 until assigned, so a test such as count &gt;= MaxResults is already True before
    ''' any result arrives.
    ''' </summary>
    Public MaxResults As Integer
    ''' <summary>
    ''' The order in which a Dictionary enumerates is not part of its contract. After removals, new
    ''' entries can take freed slots, so enumeration need not follow insertion order.
    ''' </summary>
    Public ColumnAliases As Dictionary(Of String, String)
    ''' <summary>
    ''' Reading a missing key through the indexer throws KeyNotFoundException, while assigning
    ''' through the indexer adds or overwrites without throwing.
    ''' </summary>
    Public AttributeLabels As Dictionary(Of String, String)
    ''' <summary>
    ''' Reading a missing index through the indexer throws KeyNotFoundException, and Add with an
    ''' index that is already present throws ArgumentException. TryGetValue avoids both.
    ''' </summary>
    Public Shared ColumnIndexNames As Dictionary(Of Integer, String)
    Private _currentPage As Integer
    ''' <summary>
    ''' Private does not make this per-form: being Shared, it holds one value for every MainForm in
    ''' the process.
    ''' </summary>
    Private Shared _isPrinting As Boolean
    Public ScheduleName As String
    Public Shared AutoRefresh As Boolean
    ''' <summary>
    ''' A field with this name hides the inherited Form.CancelButton property, so inside this class
    ''' CancelButton means this field. Assigning it does not make Escape press the button;
    ''' MyBase.CancelButton reaches the form's property.
    ''' </summary>
    Private CancelButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Being a plain field without WithEvents, it cannot appear in a Handles clause. It also does
    ''' not set the form's AcceptButton, so Enter does not press it by default.
    ''' </summary>
    Private OkButton As System.Windows.Forms.Button
    Public Shared ShowWarnings As Boolean
    ''' <summary>
    ''' When a string like this is given to BindingSource.Filter or DataView.RowFilter, text values
    ''' go in single quotes and an inner quote is doubled, so O'Brien is written 'O''Brien'.
    ''' </summary>
    Public FilterExpression As String
    ''' <summary>
    ''' BindingSource.Sort and DataView.Sort take a form such as "Name ASC, Created DESC". A column
    ''' name missing from the source makes them throw.
    ''' </summary>
    Public SortExpression As String
    ''' <summary>
    ''' Nothing until assigned. For Each over Nothing, or reading Length on it, throws
    ''' NullReferenceException.
    ''' </summary>
    Public SelectedAttributes As String()
    ''' <summary>
    ''' The day count of the custom relative-date comparisons in BuildFilterText.
    ''' </summary>
    Public Shared CustomDayCount As Object
    ''' <summary>
    ''' Clipboard.SetText throws ArgumentNullException for Nothing or an empty string. The clipboard
    ''' also needs an STA thread such as the UI thread, so it cannot be set from DoWork.
    ''' </summary>
    Public ClipboardText As String
    ''' <summary>
    ''' This field keeps pointing at the item even after the item is disposed, so check IsDisposed
    ''' before using it. The same applies to FocusedControl below.
    ''' </summary>
    Public LastClickedItem As System.Windows.Forms.ToolStripItem
    Public IsDragging As Boolean
    Public FocusedControl As System.Windows.Forms.Control
    ''' <summary>
    ''' IsModified, HasChanges and IsDirty are three separate fields. Setting one leaves the other
    ''' two as they were.
    ''' </summary>
    Public IsModified As Boolean
    ''' <summary>
    ''' Arrays have a fixed length. Adding an entry with ReDim Preserve allocates a new array and
    ''' copies the old one, so growing 10 entries to 11 copies all 10.
    ''' </summary>
    Public RecentFiles As String()
    Public TemplateName As String
    Public Shared IsLoaded As Boolean
    Public DefaultFilter As String
    Public ErrorText As String
    Public PreviousQuery As String
    Public HasChanges As Boolean
    ''' <summary>
    ''' Kept as a String, not a DateTime. DateTime.TryParseExact with a fixed pattern such as
    ''' "HH:mm" reads "14:30" the same way on every culture.
    ''' </summary>
    Public ScheduleTime As String
    Public ReportTitle As String
    Public IncludeDeleted As Boolean
    Public ShowGridLines As Boolean
    Public ConfirmActions As Boolean
    Public SearchScope As String
    ''' <summary>
    ''' Keyed by panel reference. An entry keeps its panel alive after the panel is disposed, until
    ''' the entry is removed.
    ''' </summary>
    Private PanelVisibility As Dictionary(Of System.Windows.Forms.FlowLayoutPanel, Boolean)
    ''' <summary>
    ''' Holding controls in this list keeps them referenced. Removing them from the list neither
    ''' disposes them nor detaches their handlers.
    ''' </summary>
    Private PendingControls As List(Of System.Windows.Forms.Control)
    ''' <summary>
    ''' A private field with this name is unrelated to BackgroundWorker.IsBusy. Each worker's own
    ''' IsBusy still has to be checked before RunWorkerAsync.
    ''' </summary>
    Private IsBusy As Boolean
    Public UserFilter As String
    Public GroupFilter As String
    Private IsRunning As Boolean
    ''' <summary>
    ''' TryGetValue returns False as the value for a missing key, so "never set" and "set to False"
    ''' look the same unless ContainsKey is checked first.
    ''' </summary>
    Public AttributeEnabled As Dictionary(Of String, Boolean)
    Public EmailAddress As String
    Public Shared IsAdministrator As Boolean
    Public IsVisibleOnly As Boolean
    ''' <summary>
    ''' TryGetValue gives 0 for a missing key, which is also a valid width value.
    ''' </summary>
    Public ColumnWidths As Dictionary(Of String, Integer)
    ''' <summary>
    ''' Starts at 0, which is a valid first index, unlike ListBox.SelectedIndex, where -1 means
    ''' nothing is selected.
    ''' </summary>
    Private _selectedIndex As Integer
    Public ConnectionString As String
    Public ObjectAttributes As Dictionary(Of String, String)
    Private _lastError As String
    ''' <summary>
    ''' Integer starting at 0. A test such as RetryCount &lt; 3 allows three tries: 0, 1 and 2.
    ''' </summary>
    Public RetryCount As Integer
    ''' <summary>
    ''' These three Public Const values are copied into every assembly that references them when
    ''' that assembly is built, so changing one means rebuilding those assemblies as well.
    ''' </summary>
    Public Const PollIntervalMs As Integer = 159
    Public Const WarningThreshold As Integer = 181
    ''' <summary>
    ''' A Const Integer mixed with a Long widens to Long. With TotalRecords at 1,026, TotalRecords \
    ''' MaxBatchSize gives 2, and with 1,027 it gives 2 with TotalRecords Mod MaxBatchSize leaving
    ''' 1.
    ''' </summary>
    Public Const MaxBatchSize As Integer = 513
    ''' <summary>
    ''' System.Drawing.Image does not override Equals, so keys match by reference. The same picture
    ''' loaded twice gives two different keys.
    ''' </summary>
    Public ImageNames As Dictionary(Of Image, String)
    Private IsSearching As Boolean
    ''' <summary>
    ''' Starts at 0 until it is assigned. Integer division by it with \ or Mod throws
    ''' DivideByZeroException while it is still 0.
    ''' </summary>
    Public PageSize As Integer
    Private IsSorting As Boolean
    Public InstanceFlag As Boolean
    Private IsCanceled As Boolean
    Private IsPaused As Boolean
    ''' <summary>
    ''' If used as a DataGridViewColumn.Width, a value below that column's MinimumWidth (5 by
    ''' default) throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Column1Width As Integer
    Private Column2Width As Integer
    Private Column3Width As Integer
    Private Column4Width As Integer
    Public IsSelectionMode As Boolean
    ''' <summary>
    ''' Compared with =, theme names are case-sensitive under the default Option Compare Binary, so
    ''' "Dark" and "dark" differ.
    ''' </summary>
    Public CurrentTheme As String
    ''' <summary>
    ''' Shared, so menu items stored here by one form stay reachable after that form is closed and
    ''' disposed. Add with a key that is already present throws ArgumentException, while assigning
    ''' through the indexer overwrites the entry.
    ''' </summary>
    Public Shared MenuItemsByKey As Dictionary(Of String, System.Windows.Forms.ToolStripMenuItem)
    ''' <summary>
    ''' Shared and not thread-safe. The list allows duplicate IDs, and Contains checks items one by
    ''' one.
    ''' </summary>
    Public Shared SelectedIds As List(Of Long)
    Private IsExpanded As Boolean
    Public Shared ShowHidden As Boolean
    Public SelectedSettings As SelectionSettings
    Public IsDirty As Boolean
    Public Shared ActiveDomain As String
    Public Shared SharedFlagB As Boolean
    Public Shared UseGlobalCatalog As Boolean
    Private CurrentState As ScanState
    ''' <summary>
    ''' Seven separate Strings, each Nothing until assigned. There is no collection over them, so
    ''' code that treats them together must name each one.
    ''' </summary>
    Private FilterOne As String
    Private FilterTwo As String
    Private FilterThree As String
    Private FilterFour As String
    Private FilterFive As String
    Private FilterSix As String
    Private FilterSeven As String
    ''' <summary>
    ''' String.Equals with StringComparison.Ordinal compares case-sensitively, and with
    ''' OrdinalIgnoreCase it treats "Admin" and "admin" as equal.
    ''' </summary>
    Public IsCaseSensitive As Boolean
    ''' <summary>
    ''' DateTime.AddDays takes a Double, so this Integer widens. AddDays(-RetentionDays) with 30
    ''' goes back 30 days, with 0 it returns the same moment, and a result before DateTime.MinValue
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Shared RetentionDays As Integer
    ''' <summary>
    ''' The stored values are arrays, which are held by reference. Code that reads an array out and
    ''' changes its elements changes the mapping for every other reader.
    ''' </summary>
    Public Shared ColumnMappings As Dictionary(Of String, String())
    Private IsLocked As Boolean
    Public ShowDetails As Boolean
    ''' <summary>
    ''' SharedFlagA, SharedFlagB and SharedFlagC are separate Shared fields, and setting one leaves
    ''' the others unchanged.
    ''' </summary>
    Public Shared SharedFlagC As Boolean
    ''' <summary>
    ''' Integer arithmetic is overflow-checked by default in VB. Adding 1 to 2,147,483,647 throws
    ''' OverflowException instead of wrapping to a negative number.
    ''' </summary>
    Public Shared ExecutionCount As Integer

End Class
End Namespace
