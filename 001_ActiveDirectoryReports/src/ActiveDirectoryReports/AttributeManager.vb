Namespace ActiveDirectoryReports
''' <summary>
''' Holds the parameters chosen for a query, a name may come more than once.
''' </summary>
Public Class AttributeManager
    Inherits System.Windows.Forms.Form

    Public Parameters As New Collections.Specialized.NameValueCollection

End Class
End Namespace
