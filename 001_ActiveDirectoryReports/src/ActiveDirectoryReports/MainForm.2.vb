Imports System.Management
Imports Microsoft.VisualBasic.FileIO
Imports System.ComponentModel

Namespace ActiveDirectoryReports
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

End Class
End Namespace
