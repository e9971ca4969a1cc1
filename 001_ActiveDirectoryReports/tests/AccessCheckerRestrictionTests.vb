Imports System.DirectoryServices
Imports DirectoryAccess

Public Class AccessCheckerRestrictionTests

    <Fact>
    Public Sub IsEntryRestrictedNeedsTheEntrysSid()
        ' Mono's DirectoryServices gives no security descriptors, and an LDAP server other than a
        ' domain controller keeps no objectSid: the check fails before reading any rule.
        Using root As New DirectoryEntry("LDAP://127.0.0.1:" & LocalServers.LdapPort() & "/" & LocalServers.LdapBase)
            Using searcher As New DirectorySearcher(root, "(cn=Ada Lovelace)")
                Dim result As SearchResult = searcher.FindOne()
                Assert.NotNull(result)
                Assert.ThrowsAny(Of ArgumentException)(Function() AccessChecker.IsEntryRestricted(result))
            End Using
        End Using
    End Sub

End Class
