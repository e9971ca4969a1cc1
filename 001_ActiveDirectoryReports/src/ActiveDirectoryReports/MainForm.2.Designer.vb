Namespace ActiveDirectoryReports
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button147 As System.Windows.Forms.Button
    Friend WithEvents Button148 As System.Windows.Forms.Button
    Friend WithEvents Button150 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel21 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button153 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel22 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button154 As System.Windows.Forms.Button
    Friend WithEvents Button155 As System.Windows.Forms.Button
    Friend WithEvents Button156 As System.Windows.Forms.Button
    Friend WithEvents Button157 As System.Windows.Forms.Button
    Friend WithEvents Button158 As System.Windows.Forms.Button
    Friend WithEvents Button159 As System.Windows.Forms.Button
    Friend WithEvents Button160 As System.Windows.Forms.Button
    Friend WithEvents Button161 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel25 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button173 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel26 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button174 As System.Windows.Forms.Button
    Friend WithEvents Button175 As System.Windows.Forms.Button
    Friend WithEvents Button176 As System.Windows.Forms.Button
    Friend WithEvents Button178 As System.Windows.Forms.Button
    Friend WithEvents Button179 As System.Windows.Forms.Button
    Friend WithEvents Button180 As System.Windows.Forms.Button
    Friend WithEvents Button181 As System.Windows.Forms.Button
    Friend WithEvents Button182 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel27 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button183 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel28 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button184 As System.Windows.Forms.Button
    Friend WithEvents Button185 As System.Windows.Forms.Button
    Friend WithEvents Button186 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel29 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button193 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel30 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel31 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button203 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel32 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EndsWithToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartsWithToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValueExistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox5 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox6 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
