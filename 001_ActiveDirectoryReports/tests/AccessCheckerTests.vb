Imports DirectoryAccess

Public Class AccessCheckerTests

    <Fact>
    Public Sub CompareIdentitiesIsOrdinalAndTreatsNothingAsEmpty()
        Assert.Equal(0, AccessChecker.CompareIdentities("NT AUTHORITY\SYSTEM", "NT AUTHORITY\SYSTEM"))
        ' Ordinal: "b" (0x62) follows "B" (0x42), and the result is expected as exactly 1 or -1,
        ' not just any sign.
        Assert.Equal(1, AccessChecker.CompareIdentities("b", "B"))
        Assert.Equal(-1, AccessChecker.CompareIdentities("B", "b"))
        ' Nothing reads as "", so it equals "" and precedes any non-empty text.
        Assert.Equal(0, AccessChecker.CompareIdentities(Nothing, ""))
        Assert.Equal(-1, AccessChecker.CompareIdentities(Nothing, "x"))
        Assert.Equal(1, AccessChecker.CompareIdentities("x", Nothing))
        Assert.Equal(-1, AccessChecker.CompareIdentities("abc", "abd"))
    End Sub

End Class
