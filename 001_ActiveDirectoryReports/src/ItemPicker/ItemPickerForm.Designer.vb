Namespace ItemPicker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ItemPickerForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {Global.Microsoft.VisualBasic.ChrW(46384) & Global.Microsoft.VisualBasic.ChrW(51008) & Global.Microsoft.VisualBasic.ChrW(53356) & Global.Microsoft.VisualBasic.ChrW(47100) & Global.Microsoft.VisualBasic.ChrW(51068) & Global.Microsoft.VisualBasic.ChrW(51088), Global.Microsoft.VisualBasic.ChrW(51008) & Global.Microsoft.VisualBasic.ChrW(53356) & Global.Microsoft.VisualBasic.ChrW(47100) & Global.Microsoft.VisualBasic.ChrW(51068) & Global.Microsoft.VisualBasic.ChrW(51088), Global.Microsoft.VisualBasic.ChrW(54592) & Global.Microsoft.VisualBasic.ChrW(51080) & Global.Microsoft.VisualBasic.ChrW(51208) & Global.Microsoft.VisualBasic.ChrW(51088)})
        Me.ComboBox1.Location = New System.Drawing.Point(197, 29)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(175, 22)
        Me.ComboBox1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select Action Result Filter:"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(358, 88)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = Global.My.Resources.Strings.OK
        Me.Button1.UseVisualStyleBackColor = True
        '
        'AuditLogOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ClientSize = New System.Drawing.Size(446, 123)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Font = New System.Drawing.Font(Global.My.Resources.Strings.MicrosoftSansSerif, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AuditLogOptions"
        Me.ShowInTaskbar = False
        Me.Text = Global.My.Resources.Strings.AuditLogOptions
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
End Class
End Namespace
