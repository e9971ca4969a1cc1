Namespace SmtpConfig
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SmtpConfigForm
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
        Me.PnlSMTPconfig = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChkSSL = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkAttach = New System.Windows.Forms.CheckBox()
        Me.txtto = New System.Windows.Forms.TextBox()
        Me.txtfrom = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.btnTestEmail = New System.Windows.Forms.Button()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtusername = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtport = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.BtnSaveSMTPConfig = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PnlSMTPconfig.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlSMTPconfig
        '
        Me.PnlSMTPconfig.AutoSize = True
        Me.PnlSMTPconfig.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.PnlSMTPconfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlSMTPconfig.Controls.Add(Me.Label2)
        Me.PnlSMTPconfig.Controls.Add(Me.ChkSSL)
        Me.PnlSMTPconfig.Controls.Add(Me.GroupBox1)
        Me.PnlSMTPconfig.Controls.Add(Me.txtHost)
        Me.PnlSMTPconfig.Controls.Add(Me.Label14)
        Me.PnlSMTPconfig.Controls.Add(Me.Label15)
        Me.PnlSMTPconfig.Controls.Add(Me.Label16)
        Me.PnlSMTPconfig.Controls.Add(Me.txtusername)
        Me.PnlSMTPconfig.Controls.Add(Me.Label17)
        Me.PnlSMTPconfig.Controls.Add(Me.txtport)
        Me.PnlSMTPconfig.Controls.Add(Me.Label18)
        Me.PnlSMTPconfig.Controls.Add(Me.PasswordTextBox)
        Me.PnlSMTPconfig.Font = New System.Drawing.Font(StringTable.LangProperty(28), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlSMTPconfig.Location = New System.Drawing.Point(14, 10)
        Me.PnlSMTPconfig.Name = StringTable.LangProperty(2700)
        Me.PnlSMTPconfig.Size = New System.Drawing.Size(602, 351)
        Me.PnlSMTPconfig.TabIndex = 199
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(StringTable.LangProperty(28), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(441, 22)
        Me.Label2.Name = StringTable.LangProperty(1412)
        Me.Label2.Size = New System.Drawing.Size(68, 14)
        Me.Label2.TabIndex = 198
        Me.Label2.Text = StringTable.LangProperty(2704)
        '
        'ChkSSL
        '
        Me.ChkSSL.AutoSize = True
        Me.ChkSSL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkSSL.Location = New System.Drawing.Point(328, 57)
        Me.ChkSSL.Name = StringTable.LangProperty(2708)
        Me.ChkSSL.Size = New System.Drawing.Size(63, 18)
        Me.ChkSSL.TabIndex = 174
        Me.ChkSSL.Text = StringTable.LangProperty(2712)
        Me.ChkSSL.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkAttach)
        Me.GroupBox1.Controls.Add(Me.txtto)
        Me.GroupBox1.Controls.Add(Me.txtfrom)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.btnTestEmail)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(22, 219)
        Me.GroupBox1.Name = StringTable.LangProperty(1404)
        Me.GroupBox1.Size = New System.Drawing.Size(568, 105)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = StringTable.LangProperty(2716)
        '
        'ChkAttach
        '
        Me.ChkAttach.AutoSize = True
        Me.ChkAttach.Checked = True
        Me.ChkAttach.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAttach.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkAttach.Location = New System.Drawing.Point(415, 66)
        Me.ChkAttach.Name = StringTable.LangProperty(2720)
        Me.ChkAttach.Size = New System.Drawing.Size(146, 18)
        Me.ChkAttach.TabIndex = 198
        Me.ChkAttach.Text = StringTable.LangProperty(2724)
        Me.ChkAttach.UseVisualStyleBackColor = True
        '
        'txtto
        '
        Me.txtto.Location = New System.Drawing.Point(68, 61)
        Me.txtto.Name = StringTable.LangProperty(2728)
        Me.txtto.Size = New System.Drawing.Size(341, 22)
        Me.txtto.TabIndex = 45
        '
        'txtfrom
        '
        Me.txtfrom.Location = New System.Drawing.Point(68, 31)
        Me.txtfrom.Name = StringTable.LangProperty(2732)
        Me.txtfrom.Size = New System.Drawing.Size(341, 22)
        Me.txtfrom.TabIndex = 44
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox3.Location = New System.Drawing.Point(15, 31)
        Me.TextBox3.Name = StringTable.LangProperty(2736)
        Me.TextBox3.Size = New System.Drawing.Size(60, 22)
        Me.TextBox3.TabIndex = 42
        Me.TextBox3.Text = StringTable.LangProperty(1400)
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox4.Location = New System.Drawing.Point(15, 61)
        Me.TextBox4.Name = StringTable.LangProperty(2740)
        Me.TextBox4.Size = New System.Drawing.Size(291, 22)
        Me.TextBox4.TabIndex = 43
        Me.TextBox4.Text = StringTable.LangProperty(1392)
        '
        'btnTestEmail
        '
        Me.btnTestEmail.BackColor = System.Drawing.Color.White
        Me.btnTestEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTestEmail.Location = New System.Drawing.Point(415, 31)
        Me.btnTestEmail.Name = StringTable.LangProperty(2744)
        Me.btnTestEmail.Size = New System.Drawing.Size(136, 31)
        Me.btnTestEmail.TabIndex = 22
        Me.btnTestEmail.Text = StringTable.LangProperty(2748)
        Me.btnTestEmail.UseVisualStyleBackColor = False
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(158, 19)
        Me.txtHost.Name = StringTable.LangProperty(2752)
        Me.txtHost.Size = New System.Drawing.Size(273, 22)
        Me.txtHost.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font(StringTable.LangProperty(28), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(28, 158)
        Me.Label14.Name = StringTable.LangProperty(1396)
        Me.Label14.Size = New System.Drawing.Size(516, 24)
        Me.Label14.TabIndex = 197
        Me.Label14.Text = StringTable.LangProperty(2756)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(28, 22)
        Me.Label15.Name = StringTable.LangProperty(1084)
        Me.Label15.Size = New System.Drawing.Size(131, 14)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = StringTable.LangProperty(2760)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(45, 61)
        Me.Label16.Name = StringTable.LangProperty(1092)
        Me.Label16.Size = New System.Drawing.Size(110, 14)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = StringTable.LangProperty(2764)
        '
        'txtusername
        '
        Me.txtusername.Location = New System.Drawing.Point(158, 94)
        Me.txtusername.Name = StringTable.LangProperty(2768)
        Me.txtusername.Size = New System.Drawing.Size(273, 22)
        Me.txtusername.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(87, 132)
        Me.Label17.Name = StringTable.LangProperty(1100)
        Me.Label17.Size = New System.Drawing.Size(68, 14)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = StringTable.LangProperty(2588)
        '
        'txtport
        '
        Me.txtport.Location = New System.Drawing.Point(158, 56)
        Me.txtport.Name = StringTable.LangProperty(2772)
        Me.txtport.Size = New System.Drawing.Size(87, 22)
        Me.txtport.TabIndex = 21
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(87, 101)
        Me.Label18.Name = StringTable.LangProperty(1388)
        Me.Label18.Size = New System.Drawing.Size(63, 14)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = StringTable.LangProperty(2776)
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Location = New System.Drawing.Point(158, 129)
        Me.PasswordTextBox.Name = StringTable.LangProperty(2780)
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(273, 22)
        Me.PasswordTextBox.TabIndex = 14
        '
        'BtnSaveSMTPConfig
        '
        Me.BtnSaveSMTPConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSaveSMTPConfig.Location = New System.Drawing.Point(468, 377)
        Me.BtnSaveSMTPConfig.Name = StringTable.LangProperty(2784)
        Me.BtnSaveSMTPConfig.Size = New System.Drawing.Size(148, 30)
        Me.BtnSaveSMTPConfig.TabIndex = 200
        Me.BtnSaveSMTPConfig.Text = StringTable.LangProperty(2788)
        Me.BtnSaveSMTPConfig.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(StringTable.LangProperty(28), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 377)
        Me.Label1.Name = StringTable.LangProperty(2616)
        Me.Label1.Size = New System.Drawing.Size(355, 28)
        Me.Label1.TabIndex = 201
        Me.Label1.Text = StringTable.LangProperty(2792)
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(380, 377)
        Me.Button1.Name = StringTable.LangProperty(344)
        Me.Button1.Size = New System.Drawing.Size(82, 30)
        Me.Button1.TabIndex = 202
        Me.Button1.Text = StringTable.LangProperty(2636)
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SmtpConfigForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(635, 436)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSaveSMTPConfig)
        Me.Controls.Add(Me.PnlSMTPconfig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = StringTable.LangProperty(2796)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.LangProperty(192)
        Me.PnlSMTPconfig.ResumeLayout(False)
        Me.PnlSMTPconfig.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlSMTPconfig As System.Windows.Forms.Panel
    Friend WithEvents ChkSSL As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtto As System.Windows.Forms.TextBox
    Friend WithEvents txtfrom As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents btnTestEmail As System.Windows.Forms.Button
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtusername As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtport As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BtnSaveSMTPConfig As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkAttach As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
