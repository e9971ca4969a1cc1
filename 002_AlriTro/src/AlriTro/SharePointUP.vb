' Uploads a local file to a SharePoint site through the client object model, and looks up folders
' by server-relative URL. UploadFile opens a context for the given site, loads its web, then
' streams the file and logs the result through FlowLogger. GetFolderByServerRelativeUrl instead
' queries a site whose URL comes from the resource table.
Imports Microsoft.SharePoint.Client
Imports System.IO


Namespace AlriTro
    Public Class SharePointUP

        Sub New()
        End Sub

        Public Sub UploadFile(ByVal SiteName As String, ByVal SourceFile As String, ByVal TargetUrl As String, ByVal Cfilename As String)
            Try
                Using Cx As New Microsoft.SharePoint.Client.ClientContext(SiteName)
                    Dim MyWeb As Microsoft.SharePoint.Client.Web = Cx.Web
                    ' Plain concatenation, so TargetUrl needs a trailing slash: "/Docs/" + "a.txt"
                    ' gives "/Docs/a.txt".
                    Dim TargetFileUrl As String = TargetUrl + Cfilename
                    Cx.Load(MyWeb)
                    ' Running the query first makes a bad site URL fail here, before the source
                    ' file is opened.
                    Cx.ExecuteQuery()
                    Using fss As New System.IO.FileStream(SourceFile, FileMode.Open, FileAccess.Read)
                        ' True overwrites any file already at that URL.
                        Microsoft.SharePoint.Client.File.SaveBinaryDirect(Cx, TargetFileUrl, fss, True)
                    End Using
                    FlowLogger.FlowThis(ResourceHost.ColumnNameTable.GetString(34196) & TargetFileUrl)
                End Using
            Catch ex As Exception
                ' Failures are logged and rethrown, so the caller knows the upload did not happen.
                FlowLogger.FlowThis(ResourceHost.ColumnNameTable.GetString(34236) & ex.Message)
                Throw
            End Try
        End Sub

        Public Function GetFolderByServerRelativeUrl(serverRelativeUrl As String) As Microsoft.SharePoint.Client.Folder
            Dim Cx As New Microsoft.SharePoint.Client.ClientContext(ResourceHost.ColumnNameTable.GetString(34276))
            Dim MyWeb As Microsoft.SharePoint.Client.Web = Cx.Web
            Dim FolderTest = MyWeb.GetFolderByServerRelativeUrl(serverRelativeUrl)
            Cx.Load(FolderTest)
            Cx.ExecuteQuery()
            ' Nothing is returned only when the query left ServerObjectIsNull unset.
            If Not FolderTest.ServerObjectIsNull.HasValue Then
                Return Nothing
            End If
            Return FolderTest
        End Function


    End Class
End Namespace
