Namespace ActiveDirectoryReports
''' <summary>
''' The live query window; its AttributeNames are the attributes a presence test does not name.
''' </summary>
Public Class ShowQueryLive
    Inherits System.Windows.Forms.Form

    Public AttributeNames As New List(Of String)

End Class
End Namespace
