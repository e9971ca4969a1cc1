Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Win32.TaskScheduler


Namespace AutomateScheduler
Partial Public Class AutoScheduler
    Inherits System.Windows.Forms.Form


    Private Sub LoadTaskForEdit()
        'Edit Task
        If ListView1.Items.Count = 0 Then
            MsgBox("No Tasks. To schedule a report, exit this window and create a new report with the use of the report builders.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If ListView1.SelectedItems.Count <> 1 Then
            MsgBox("First select a task from the list", MsgBoxStyle.Information)
            Exit Sub
        Else
            BtnScheduleTask.Text = "Update Task"
            PictureBox8.Visible = True
            LinkTaskList.Visible = True
            ResetControls()
            SetControls()

            ''Validate for deleted report
            If System.IO.File.Exists(ThisFilePathToUpdate) = False Then
                Dim idx As Integer = ListView1.SelectedItems.Item(0).Index
                Dim report As String = ListView1.Items(idx).SubItems(2).Text
                MsgBox(report, MsgBoxStyle.Exclamation)
                TabControl1.SelectTab(TabTaskList)

                Exit Sub
            Else
                SetTheFileExtention(ThisFilePathToUpdate)

            End If

            txttaskname.Enabled = False
            Call LoadEmailSettings()
            Call LoadSaveLocationSettings()

            StatusLayoutPanel.Visible = True
            BtnScheduleTask.Visible = True
            FlowLayoutPanel1.Visible = True
            lblreportname.Visible = True
            If _configReader.GetSetting("QueryName", ThisFilePathToUpdate) IsNot Nothing Then
                lblreportname.Text = _configReader.GetSetting("QueryName", ThisFilePathToUpdate)
            End If
            TabControl1.SelectTab(TabTaskTrigger)
            HighlightActiveLink(LinkTrigger)

        End If
    End Sub


    Public Sub SetTheFileExtention(fileurl As String)
        If _configReader.GetSetting("ExportFileName", fileurl) IsNot Nothing Then
            Dim type As String = _configReader.GetSetting("ExportFileName", fileurl).ToLower

            If type = ".xlsx" Then
                lblExtName.Text = ".XLSX"

            ElseIf type = ".csv" Then
                lblExtName.Text = ".CSV"

            ElseIf type = ".html" Then
                lblExtName.Text = ".HTML"

            ElseIf type = ".txt" Then
                lblExtName.Text = ".TXT"
            Else
                lblExtName.Text = ".XLSX"

            End If

        End If

    End Sub
    Public Function ReportSetting(key As String) As Object
        Return _configReader.GetSetting(key, ReportFile())
    End Function

    Private Sub LoadEmailSettings()
        ''check email section and prime it. 
        If _configReader.GetSetting("Email", ThisFilePathToUpdate) IsNot Nothing Then
            If _configReader.GetSetting("Email", ThisFilePathToUpdate).ToLower = "true" Then

                ChkEnableEmail.Checked = True

                ChkAttachment.Checked = ReportSetting("attach")
                ChkNotifylink.Checked = ReportSetting("NotifyLink")
                TxbFrom.Text = ReportSetting("from")
                TxbTo.Text = ReportSetting("to")
                TxbSubject.Text = ReportSetting("subject")
                RadioClearTxt.Checked = ReportSetting("cleartxt")
                RadioHtml.Checked = ReportSetting("htmlmessage")
                ChkEmbedHtml.Checked = ReportSetting("embed")

                If ChkEmbedHtml.Checked = True Then
                    RadioButton1.Checked = ReportSetting("tableblue")
                    RadioButton2.Checked = ReportSetting("tablegrey")

                End If

                RTxbMessage.Text = ReportSetting("messagebody")
            Else
                ResetEmailSettings()
            End If
        Else
            ResetEmailSettings()
        End If

    End Sub
    Private Sub ResetEmailSettings()
        TableLayoutPanel3.Enabled = False
        ChkEnableEmail.Checked = False
        ChkAttachment.Checked = False
        ChkEmbedHtml.Checked = False

        TxbFrom.Text = Nothing
        TxbTo.Text = Nothing
        TxbSubject.Text = Nothing
        RadioClearTxt.Checked = False
        RadioHtml.Checked = False
        RTxbMessage.Text = Nothing
    End Sub

    Private Sub LoadSaveLocationSettings()
        If _configReader.GetSetting("SaveLocation", ThisFilePathToUpdate) IsNot Nothing Then ' settings for LocationToSaveFile setting is present.
            If _configReader.GetSetting("SaveLocation", ThisFilePathToUpdate).ToLower = "true" Then

                ChkSaveLocations.Checked = True

                ChkSaveLocal.Checked = ReportSetting("ChkSaveLocal")
                ChkSharePoint.Checked = ReportSetting("ChkSharePoint")
                ChkRemoteSave.Checked = ReportSetting("ChkRemoteSave")

                'Textboxes have to be populated only after boolean stated in above
                TxbLocalPath.Text = ReportSetting("TxbLocalPath")
                TxbRemotePath.Text = ReportSetting("TxbRemotePath")
                TxbRemotePath.Text = ReportSetting("TxbRemotePath")

            Else
                ResetSaveLocationSettings()
            End If
        Else
            ResetSaveLocationSettings()
        End If

    End Sub
    Private Sub ResetSaveLocationSettings()
        TableLayoutPanel2.Enabled = False
        ChkSaveLocations.Checked = False
        ChkSaveLocal.Checked = False
        ChkSharePoint.Checked = False
        ChkRemoteSave.Checked = False

        TxbLocalPath.Text = Nothing
        TxbRemotePath.Text = Nothing
        TxbRemotePath.Text = Nothing

    End Sub


    Private Sub BrowseLocalFolderClick(sender As System.Object, e As System.EventArgs) Handles BtnLocalBrowse.Click
        'Get local Computer path
        Dim fBrowse As New FolderBrowserDialog
        Dim rOk As DialogResult

        fBrowse.RootFolder = Environment.SpecialFolder.MyComputer
        fBrowse.Description = "Select Local Folder"
        rOk = fBrowse.ShowDialog

        If rOk = DialogResult.OK Then
            TxbLocalPath.Text = fBrowse.SelectedPath
        End If
        Dim TempSource As String = Nothing
        Try
            Dim FilPath As String = fBrowse.SelectedPath
            Dim Temp As String = IO.Path.Combine(FilPath, "t.tmp")

            TempSource = IO.Path.GetTempFileName()
            IO.File.Move(TempSource, Temp)

            If System.IO.File.Exists(Temp) Then
                System.IO.File.Delete(Temp)
            End If
        Catch ex As UnauthorizedAccessException
            MsgBox("Access is denied for the computer account: " + Environment.MachineName.ToUpper() + ". Assigning write access for the computer account to the specified location will fix this.", MsgBoxStyle.Exclamation)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            If TempSource IsNot Nothing AndAlso IO.File.Exists(TempSource) Then IO.File.Delete(TempSource)
        End Try

    End Sub

    Private Sub OpenSmtpSettingsClick(sender As System.Object, e As System.EventArgs) Handles BtnCustTemp.Click
        SMTP.ShowDialog()
    End Sub

    Private Sub RefreshSaveLocationSettings()
        If _configReader.GetSetting("SaveLocation", ReportFile()) IsNot Nothing Then ' settings for LocationToSaveFile setting is present.
            If _configReader.GetSetting("SaveLocation", ReportFile()).ToLower = "true" Then

                ChkSaveLocations.Checked = True

                ChkSaveLocal.Checked = ReportSetting("ChkSaveLocal")
                ChkSharePoint.Checked = ReportSetting("ChkSharePoint")
                ChkRemoteSave.Checked = ReportSetting("ChkRemoteSave")

                'Textboxes have to be populated only after boolean stated in above
                TxbLocalPath.Text = ReportSetting("TxbLocalPath")
                TxbRemotePath.Text = ReportSetting("TxbRemotePath")
                TxbRemotePath.Text = ReportSetting("TxbRemotePath")

            Else
                ResetSaveLocationSettings()
            End If
        Else
            ResetSaveLocationSettings()
        End If

    End Sub

    Private Sub EmailEnabledChanged(sender As System.Object, e As System.EventArgs) Handles ChkEnableEmail.CheckedChanged
        If ChkEnableEmail.Checked = True Then
            TableLayoutPanel3.Enabled = True
            PanelMainEmail.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.GradientInactiveCaption)
        Else
            TableLayoutPanel3.Enabled = False
            PanelMainEmail.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.InactiveBorder)
            ChkNotifylink.Checked = False
            ChkEmbedHtml.Checked = False
            ChkAttachment.Checked = False
        End If
    End Sub

    Private Sub SaveLocationsEnabledChanged(sender As System.Object, e As System.EventArgs) Handles ChkSaveLocations.CheckedChanged
        If ChkSaveLocations.Checked = True Then
            TableLayoutPanel2.Enabled = True
            PanelMainLocation.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.GradientInactiveCaption)
        Else
            TableLayoutPanel2.Enabled = False
            PanelMainLocation.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.InactiveBorder)
        End If

    End Sub

    Private Sub RunTaskClick(sender As System.Object, e As System.EventArgs) Handles BtnRunSelected.Click
        RunSelectedTask()

    End Sub

    Private Sub RunSelectedTask()
        If ListView1.Items.Count = 0 Then
            MsgBox("No Tasks in list", MsgBoxStyle.Information)
            Exit Sub
        End If

        Try
            If ListView1.SelectedItems.Count > 0 Then
                Dim selectedtask As String = ""
                Dim idx As Integer = ListView1.SelectedItems.Item(0).Index
                selectedtask = ListView1.Items(idx).Text
                Using ts As New TaskService
                    TaskToGet = ts.GetFolder("Elneren").Tasks(selectedtask)
                    Dim tf As TaskFolder = ts.GetFolder("Elneren")

                    Dim result As DialogResult = MessageBox.Show("Run this task?" & vbNewLine & vbNewLine & selectedtask, "Run task", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                    If result = Windows.Forms.DialogResult.Yes Then
                        TaskToGet.Run()
                    Else
                        Exit Sub
                    End If

                End Using
            Else
                MsgBox("Select a task to run", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        LoadAllTasks()
    End Sub


    Private Sub AttachmentChanged(sender As System.Object, e As System.EventArgs) Handles ChkAttachment.CheckedChanged
        If ChkAttachment.Checked = True Then
            lblatt.Text = "Yes"
        Else
            lblatt.Text = "No"
        End If

    End Sub
    Private Sub EmbedHtmlChanged(sender As System.Object, e As System.EventArgs) Handles ChkEmbedHtml.CheckedChanged
        If ChkEmbedHtml.Checked = True Then
            lblembed.Text = "Yes"
            RadioHtml.Checked = True
            RadioHtml.Enabled = False
            RadioClearTxt.Checked = False
            RadioClearTxt.Enabled = False
            Panel14.Enabled = True
            PicBlue.Enabled = True
            PicGrey.Enabled = True
        Else
            lblembed.Text = "No"
            If lblmimic.Text.ToLower <> ".html" Then
                Panel14.Enabled = False
                PicBlue.Enabled = False
                PicGrey.Enabled = False
            End If
            RadioHtml.Enabled = True
            RadioClearTxt.Enabled = True
        End If

    End Sub


    Private Sub SmtpConfiguredChanged(sender As System.Object, e As System.EventArgs) Handles lblSMTPconfigured.TextChanged
        lblsmtp.Text = lblSMTPconfigured.Text

    End Sub

    Private Sub LocalSaveChanged(sender As System.Object, e As System.EventArgs) Handles ChkSaveLocal.CheckedChanged
        If ChkSaveLocal.Checked = True Then
            lbllocal.Text = "Yes"
            BtnLocalBrowse.Enabled = True
        Else
            lbllocal.Text = "No"
            BtnLocalBrowse.Enabled = False
        End If
    End Sub

    Private Sub RemoteSaveChanged(sender As System.Object, e As System.EventArgs) Handles ChkRemoteSave.CheckedChanged
        If ChkRemoteSave.Checked = True Then
            lblremote.Text = "Yes"
            pnlremotesave.Enabled = True
        Else
            lblremote.Text = "No"
            pnlremotesave.Enabled = False
        End If
    End Sub
    Private Sub SharePointChanged(sender As System.Object, e As System.EventArgs) Handles ChkSharePoint.CheckedChanged
        If ChkSharePoint.Checked = True Then
            lblsp.Text = "Yes"
            pnlsp.Enabled = True
        Else
            lblsp.Text = "No"
            pnlsp.Enabled = False
        End If
    End Sub

    Private Sub TaskEnabledChanged(sender As System.Object, e As System.EventArgs) Handles ChbEnabled.CheckedChanged
        If ChbEnabled.Checked = True Then
            lblenabled.Text = "Yes"

            TableLayoutPanel1.Enabled = True
            PanelMainTask.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.GradientInactiveCaption)
        Else
            TableLayoutPanel1.Enabled = False
            lblenabled.Text = "No"
            PanelMainTask.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.InactiveBorder)

        End If
    End Sub


    Private Sub ExpireChanged(sender As System.Object, e As System.EventArgs) Handles ChkExpire.CheckedChanged
        If ChkExpire.Checked = True Then

            lblexpires.Text = "Yes"
        Else
            lblexpires.Text = "No"
        End If
    End Sub


    Private Sub ScheduleTypeChanged(sender As System.Object, e As System.EventArgs) Handles tabControlMode.SelectedIndexChanged
        If checkBoxOneTimeOnlyActive.Checked Then
            checkBoxOneTimeOnlyActive.Checked = False
        End If

        If tabControlMode.SelectedTab.Name = "tabPageDaily" Then
            lbltype.Text = "Daily"
            ChbEnabled.Text = "Enable Daily Task"
        ElseIf tabControlMode.SelectedTab.Name = "tabPageWeekly" Then
            lbltype.Text = "Weekly"
            ChbEnabled.Text = "Enable Weekly Task"
        ElseIf tabControlMode.SelectedTab.Name = "tabPageMonthly" Then
            lbltype.Text = "Monthly"
            ChbEnabled.Text = "Enable Monthly Task"
        End If
    End Sub

    Private Sub LinkEmailClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkEmail.LinkClicked
        HighlightActiveLink(sender)
        TabControl1.SelectTab(TabEmail)
    End Sub

    Private Sub LinkLocationClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkFile.LinkClicked
        HighlightActiveLink(sender)
        TabControl1.SelectTab(TabSaveLocation)
    End Sub

    Private Sub LinkTriggerClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkTrigger.LinkClicked
        HighlightActiveLink(sender)
        TabControl1.SelectTab(TabTaskTrigger)
    End Sub

    Private Sub LinkTaskListClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkTaskList.LinkClicked
        HighlightActiveLink(sender)
        StatusLayoutPanel.Visible = False
        FlowLayoutPanel1.Visible = False

        BtnScheduleTask.Visible = False
        lblreportname.Visible = False
        TabControl1.SelectTab(TabTaskList)
        MaximizeBox = True
    End Sub
    Private Sub HighlightActiveLink(sender As Object)
        FlowTrigger.BorderStyle = BorderStyle.None
        FlowEmail.BorderStyle = BorderStyle.None
        FlowLocation.BorderStyle = BorderStyle.None

        Select Case sender.Name
            Case "LinkEmail"
                FlowEmail.BorderStyle = BorderStyle.FixedSingle
            Case "LinkFile"
                FlowLocation.BorderStyle = BorderStyle.FixedSingle

            Case "LinkTrigger"
                FlowTrigger.BorderStyle = BorderStyle.FixedSingle
        End Select

    End Sub

    Private Sub LinkFileFormatClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkFileFormat.LinkClicked
        Dim pnt As New Point(LinkFileFormat.Width, LinkFileFormat.Height)
        ContexFileFormat.Show(LinkFileFormat, pnt)

    End Sub

    Private Sub ChangeRunAsAccount()
        If ListView1.Items.Count = 0 Then
            MsgBox("No Tasks in list", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            If ListView1.SelectedItems.Count > 0 Then
                Dim selectedtask As String = ""
                Dim idx As Integer = ListView1.SelectedItems.Item(0).Index
                selectedtask = ListView1.Items(idx).Text
                ServiceAccount.TaskName = selectedtask
                ServiceAccount.ShowDialog()

            Else
                MsgBox("Select a task to change ""Run As Account""", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        LoadAllTasks()
    End Sub


    Private Sub RemoveTaskClick(sender As System.Object, e As System.EventArgs) Handles BtnRemoveTask.Click
        RemoveSelectedTask()
    End Sub
    Private Sub RemoveSelectedTask()
        Try
            If ListView1.SelectedItems.Count > 0 Then
                Dim selectedtask As String = ""
                Dim idx As Integer = ListView1.SelectedItems.Item(0).Index
                selectedtask = ListView1.Items(idx).Text
                Using ts As New TaskService
                    TaskToGet = ts.GetFolder("Elneren").Tasks(selectedtask)
                    Dim tf As TaskFolder = ts.GetFolder("Elneren")
                    Dim result As DialogResult = MessageBox.Show("Are you sure you want to remove this task?" & vbNewLine & vbNewLine & selectedtask, "Remove task", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                    If result = Windows.Forms.DialogResult.Yes Then
                        tf.DeleteTask(TaskToGet.Name, True)
                        ListView1.Items(idx).Remove()
                    Else
                        Exit Sub
                    End If

                End Using
            Else
                MsgBox("Select a task to remove", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Function StripPictureObjects(data As String) As String
        Dim fieldData As String = "\{\\pict|\{\\object"
        'if the field is an image, remove it 
        Dim m As Match = Regex.Match(data, fieldData)

        While m.Success
            Dim openCurlyCount As Integer = 1
            For i As Integer = m.Index + 2 To data.Length
                If data(i) = "{"c Then
                    openCurlyCount += 1
                ElseIf data(i) = "}"c Then
                    openCurlyCount -= 1
                End If

                If openCurlyCount = 0 Then
                    data = data.Remove(m.Index, i - m.Index + 1)
                    Exit For
                End If
            Next

            m = Regex.Match(data, fieldData)
        End While

        Return data
    End Function

    Private Sub PasteClipboardKeyDown(sender As Object, e As KeyEventArgs) Handles RTxbMessage.KeyDown
        If (e.Control AndAlso e.KeyCode = Keys.V) OrElse (e.Shift AndAlso e.KeyCode = Keys.Insert) Then
            If Clipboard.ContainsImage() OrElse Clipboard.ContainsFileDropList() Then
                e.Handled = True
            ElseIf Clipboard.ContainsData(DataFormats.Rtf) Then
                Dim rtb As New RichTextBox()
                rtb.Rtf = Clipboard.GetData(DataFormats.Rtf)
                RTxbMessage.SelectedRtf = StripPictureObjects(rtb.Rtf)
                rtb.Dispose()
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub RefreshTasksClick(sender As System.Object, e As System.EventArgs) Handles BtnRefresh.Click, ToolStripRefresh.Click
        LoadAllTasks()

        If ListView1.Items.Count = 0 Then
            MsgBox("No tasks", MsgBoxStyle.Information)

        End If
    End Sub

    Private Sub XlsxSelected(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuExcel.Click
        lblExtName.Text = ".XLSX"
        If ChkEmbedHtml.Checked = False Then Panel14.Enabled = False
    End Sub

    Private Sub CsvSelected(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuCsv.Click
        lblExtName.Text = ".CSV"

        If ChkEmbedHtml.Checked = False Then Panel14.Enabled = False
    End Sub

    Private Sub HtmlSelected(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuHtml.Click
        lblExtName.Text = ".HTML"
        Panel14.Enabled = True

    End Sub

    Private Sub TxtSelected(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuText.Click
        lblExtName.Text = ".TXT"
        If ChkEmbedHtml.Checked = False Then Panel14.Enabled = False

    End Sub

End Class
End Namespace
