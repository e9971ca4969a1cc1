Namespace ActiveDirectoryReports
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox4
        '
        Me.ComboBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {Resources2.StringTable.GetString(11008), Resources2.StringTable.GetString(11020), Resources2.StringTable.GetString(11032), Resources2.StringTable.GetString(12468), Resources2.StringTable.GetString(12476), Resources2.StringTable.GetString(12484), Resources2.StringTable.GetString(11264), Resources2.StringTable.GetString(11296), Resources2.StringTable.GetString(12500), Resources2.StringTable.GetString(12504), Resources2.StringTable.GetString(12508), Resources2.StringTable.GetString(12512), Resources2.StringTable.GetString(12516), Resources2.StringTable.GetString(12520), Resources2.StringTable.GetString(12524), Resources2.StringTable.GetString(12560), Resources2.StringTable.GetString(12592), Resources2.StringTable.GetString(12596), Resources2.StringTable.GetString(12608), Resources2.StringTable.GetString(12624), Resources2.StringTable.GetString(12628), Resources2.StringTable.GetString(12632), Resources2.StringTable.GetString(12636), Resources2.StringTable.GetString(12640), Resources2.StringTable.GetString(12644), Resources2.StringTable.GetString(12648), Resources2.StringTable.GetString(12652), Resources2.StringTable.GetString(12656), Resources2.StringTable.GetString(12660), Resources2.StringTable.GetString(12664), Resources2.StringTable.GetString(12668), Resources2.StringTable.GetString(12672), Resources2.StringTable.GetString(11476), Resources2.StringTable.GetString(12676), Resources2.StringTable.GetString(12680), Resources2.StringTable.GetString(11488), Resources2.StringTable.GetString(12684), Resources2.StringTable.GetString(12688), Resources2.StringTable.GetString(11500), Resources2.StringTable.GetString(12692), Resources2.StringTable.GetString(12696), Resources2.StringTable.GetString(11512), Resources2.StringTable.GetString(12712), Resources2.StringTable.GetString(12716)})
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.TabIndex = 1
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ComboBox4)
        Me.Name = "MainForm"
        Me.Text = "ADReportBuilder"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox

End Class
End Namespace
