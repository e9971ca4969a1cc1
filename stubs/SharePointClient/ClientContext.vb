' Stand-in for the SharePoint client object model (not served here). The site is a folder on this
' machine that the site URL names (file:///srv/site or a plain path); a server-relative URL is a
' path inside it, so an upload writes the file there.
Imports System.IO

Namespace Microsoft.SharePoint.Client

Public Class ClientContext
    Implements IDisposable

    Private ReadOnly _siteFolder As String
    Private ReadOnly _loaded As New List(Of ClientObject)

    Public Sub New(ByVal webFullUrl As String)
        _siteFolder = New Uri(webFullUrl, UriKind.RelativeOrAbsolute).LocalPath
        Web = New Web(Me)
    End Sub

    Public ReadOnly Property Web As Web

    Friend ReadOnly Property SiteFolder As String
        Get
            Return _siteFolder
        End Get
    End Property

    Public Sub Load(Of T As ClientObject)(ByVal clientObject As T)
        _loaded.Add(clientObject)
    End Sub

    ''' <summary>
    ''' Fails as a real site would when the site cannot be reached: here, when its folder is missing.
    ''' </summary>
    Public Sub ExecuteQuery()
        If Not Directory.Exists(_siteFolder) Then Throw New IOException("The site " & _siteFolder & " could not be reached.")
        For Each loaded As ClientObject In _loaded
            loaded.Retrieve()
        Next
        _loaded.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Friend Function LocalPath(ByVal serverRelativeUrl As String) As String
        Return Path.Combine(_siteFolder, serverRelativeUrl.TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
    End Function

End Class

Public MustInherit Class ClientObject

    Protected ReadOnly Context As ClientContext

    Protected Sub New(ByVal context As ClientContext)
        Me.Context = context
    End Sub

    ''' <summary>
    ''' Nothing until the object is loaded, then whether the server has no such object.
    ''' </summary>
    Public Property ServerObjectIsNull As Boolean?

    Friend Overridable Sub Retrieve()
        ServerObjectIsNull = False
    End Sub

End Class

Public Class Web
    Inherits ClientObject

    Friend Sub New(ByVal context As ClientContext)
        MyBase.New(context)
    End Sub

    Public Function GetFolderByServerRelativeUrl(ByVal serverRelativeUrl As String) As Folder
        Return New Folder(Context, serverRelativeUrl)
    End Function

End Class

Public Class Folder
    Inherits ClientObject

    Private ReadOnly _serverRelativeUrl As String

    Friend Sub New(ByVal context As ClientContext, ByVal serverRelativeUrl As String)
        MyBase.New(context)
        _serverRelativeUrl = serverRelativeUrl
    End Sub

    Friend Overrides Sub Retrieve()
        ServerObjectIsNull = Not Directory.Exists(Context.LocalPath(_serverRelativeUrl))
    End Sub

End Class

Public Class File

    Public Shared Sub SaveBinaryDirect(ByVal context As ClientContext, ByVal serverRelativeUrl As String, ByVal stream As Stream, ByVal overwriteIfExists As Boolean)
        Dim target As String = context.LocalPath(serverRelativeUrl)
        Using output As New FileStream(target, If(overwriteIfExists, FileMode.Create, FileMode.CreateNew))
            stream.CopyTo(output)
        End Using
    End Sub

End Class

End Namespace
