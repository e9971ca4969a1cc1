Namespace ActiveDirectoryReports

''' <summary>
''' The choices a report was started with; MainForm only holds it.
''' </summary>
Public Class SelectionSettings
End Class

''' <summary>
''' Where a running scan stands; MainForm only holds it.
''' </summary>
Public Class ScanState
End Class

End Namespace
