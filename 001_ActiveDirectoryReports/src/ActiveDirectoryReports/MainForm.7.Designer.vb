Namespace ActiveDirectoryReports
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button435 As System.Windows.Forms.Button
    Friend WithEvents Button436 As System.Windows.Forms.Button
    Friend WithEvents Button437 As System.Windows.Forms.Button
    Friend WithEvents Button438 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel116 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button439 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel117 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button440 As System.Windows.Forms.Button
    Friend WithEvents Button441 As System.Windows.Forms.Button
    Friend WithEvents Button444 As System.Windows.Forms.Button
    Friend WithEvents Button446 As System.Windows.Forms.Button
    Friend WithEvents Button449 As System.Windows.Forms.Button
    Friend WithEvents Button467 As System.Windows.Forms.Button
    Friend WithEvents Button400 As System.Windows.Forms.Button
    Friend WithEvents Button401 As System.Windows.Forms.Button
    Friend WithEvents Button406 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip6 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem49 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripShowAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripHorizontal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripVertical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripCopyCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ANDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents LblHelpInfo As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents OUListMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
End Class
End Namespace
