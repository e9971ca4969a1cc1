Imports System.DirectoryServices

Namespace AlriTro
''' <summary>
''' The domain of the run, its controller and the root entry that the search starts from.
''' </summary>
Public Class DomainState

    Public Shared MyDomain As ActiveDirectory.Domain
    Public Shared InitiateDomain As String
    Public Shared DomainRootElement As DirectoryEntry

    ''' <summary>
    ''' LDAP://server, or LDAP://server/path when a path is given.
    ''' </summary>
    Public Shared Function GetDomainRootEntry(ByVal server As String, ByVal path As String) As DirectoryEntry
        If path = "" Then Return New DirectoryEntry("LDAP://" & server)
        Return New DirectoryEntry("LDAP://" & server & "/" & path)
    End Function

End Class
End Namespace
