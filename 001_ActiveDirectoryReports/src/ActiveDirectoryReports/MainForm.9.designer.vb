Namespace ActiveDirectoryReports
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel7 As TableLayoutPanel
    Friend WithEvents Button14 As Button
    Friend WithEvents btnTarget As Button
    Friend WithEvents TableLayoutPanel9 As TableLayoutPanel
    Friend WithEvents ContextHistoryList As ContextMenuStrip
    Friend WithEvents Button22 As Button
    Friend WithEvents OneOUItm As ToolStripMenuItem
    Friend WithEvents MultiOUitm As ToolStripMenuItem
    Friend WithEvents EntDomainItm As ToolStripMenuItem
    Friend WithEvents EntForestItm As ToolStripMenuItem
    Friend WithEvents BtnRunRecent As Button
    Friend WithEvents ContextStartNewList As ContextMenuStrip
    Friend WithEvents ToolStripMenuUsers As ToolStripMenuItem
    Friend WithEvents ToolStripMenuComputers As ToolStripMenuItem
    Friend WithEvents ToolStripMenuGroups As ToolStripMenuItem
    Friend WithEvents ToolStripMenuPrinters As ToolStripMenuItem
    Friend WithEvents ToolStripMenuGPOs As ToolStripMenuItem
    Friend WithEvents ToolStripMenuContacts As ToolStripMenuItem
    Friend WithEvents ToolStripMenuOUsCns As ToolStripMenuItem
    Friend WithEvents BtnAddFav As Button
    Friend WithEvents TableLayoutPanel10 As TableLayoutPanel
    Friend WithEvents BtnAttribMan As Button
    Friend WithEvents BtnColProfiles As Button
    Friend WithEvents BtnAddFilter As Button
    Friend WithEvents BtnAddRemCol As Button
    Friend WithEvents BtnQueryLog As ToolStripButton
    Friend WithEvents Label18 As Label
    Friend WithEvents GposLabel2 As Label
    Friend WithEvents lblous As Label
    Friend WithEvents lblprinters As Label
    Friend WithEvents lblgroups As Label
    Friend WithEvents lblusers As Label
    Friend WithEvents lblComputers As Label
    Friend WithEvents lblcontacts As Label
    Friend WithEvents LblDomain As Label
    Friend WithEvents PicLoaderOUs As PictureBox
    Friend WithEvents PicLoaderPrinters As PictureBox
    Friend WithEvents PicLoaderGroups As PictureBox
    Friend WithEvents PicLoaderComputers As PictureBox
    Friend WithEvents PicLoaderUsers As PictureBox
    Friend WithEvents PicLoaderServers As PictureBox
    Friend WithEvents PicLoaderContacts As PictureBox
    Friend WithEvents PicLoaderGPOs As PictureBox
    Friend WithEvents PicLoaderDom As PictureBox
    Friend WithEvents WorkerUsers As System.ComponentModel.BackgroundWorker
    Friend WithEvents WorkerComputers As System.ComponentModel.BackgroundWorker
    Friend WithEvents WorkerGroups As System.ComponentModel.BackgroundWorker
    Friend WithEvents WorkerContacts As System.ComponentModel.BackgroundWorker
    Friend WithEvents WorkerGPOs As System.ComponentModel.BackgroundWorker
    Friend WithEvents WorkerPrinters As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnCancelUsers As Button
    Friend WithEvents BtnCancelOUs As Button
    Friend WithEvents BtnCancelPrinters As Button
    Friend WithEvents BtnCancelGroups As Button
End Class
End Namespace
