' Decides whether a directory search result carries a non-Allow rule for a configured object type.
' It reads the entry's access rules and checks each rule's identity against two fixed SIDs and
' against the entry's own objectSid. IsEntryRestricted depends on CompareIdentities, which orders
' two SID strings ordinally.
Namespace DirectoryAccess
Public Class AccessChecker

    ''' <summary>
    ''' Shared object type GUID that a rule must match before its identity is examined; rules with
    ''' any other ObjectType are skipped.
    ''' </summary>
    Private Shared objectTypeId As Guid

    Public Shared Function IsEntryRestricted(ByVal result As System.DirectoryServices.SearchResult) As Boolean
        Using entry As System.DirectoryServices.DirectoryEntry = result.GetDirectoryEntry()
            ' Starts as restricted, so an entry with no rule for objectTypeId reports True.
            IsEntryRestricted = True
            Dim rules As System.Security.AccessControl.AuthorizationRuleCollection
            Dim entrySid As New Security.Principal.SecurityIdentifier(CType(entry.Properties("objectSid").Value, Byte()), 0)
            ' Asking for SecurityIdentifier as the target type makes each IdentityReference.Value
            ' a SID string, which the string comparisons below rely on; both explicit and
            ' inherited rules are included.
            rules = entry.ObjectSecurity.GetAccessRules(True, True, entrySid.GetType)
            Try
                Dim rule As System.DirectoryServices.ActiveDirectoryAccessRule
                For Each rule In rules
                    If rule.ObjectType = objectTypeId Then
                        If CompareIdentities(rule.IdentityReference.Value, "S-1-5-18") = 0 Then
                            If rule.AccessControlType <> System.Security.AccessControl.AccessControlType.Allow Then
                                Return True
                            Else
                                GoTo Quit
                            End If
                        ElseIf CompareIdentities(rule.IdentityReference.Value, "S-1-5-32-548") = 0 Then
                            If rule.AccessControlType <> System.Security.AccessControl.AccessControlType.Allow Then
                                Return True
                            Else
                                GoTo Quit
                            End If
                        ElseIf CompareIdentities(rule.IdentityReference.Value, entrySid.ToString) = 0 AndAlso rule.AccessControlType <> System.Security.AccessControl.AccessControlType.Allow Then
                            Return True
                        End If
Quit:
                        ' Any matching rule that did not return True, including an Allow for
                        ' either fixed SID, clears the result; a later non-Allow match can still
                        ' return True.
                        IsEntryRestricted = False
                    End If
                Next
            Catch ex As Exception
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Ordinal comparison that returns only -1, 0 or 1, with Nothing equal to an empty string; for
    ''' example Nothing against "S-1-5-18" gives -1.
    ''' </summary>
    Public Shared Function CompareIdentities(ByVal first As String, ByVal second As String) As Integer

        If first = second Then Return 0
        If first Is Nothing Then
            If second.Length = 0 Then
                Return 0
            Else
                Return -1
            End If
        End If
        If second Is Nothing Then
            If first.Length = 0 Then
                Return 0
            Else
                Return 1
            End If
        End If

        Dim comparison As Int32 = String.CompareOrdinal(first, second)
        If comparison = 0 Then Return 0
        If comparison > 0 Then Return 1
        Return -1

    End Function

End Class
End Namespace
