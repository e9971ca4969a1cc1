''' <summary>
''' Checks that protected text differs from its input and unprotects back to it, and that empty or
''' non-Base64 input unprotects to an empty string.
''' </summary>
Public Class DataProtectionTests

    <Fact>
    Public Sub ProtectedTextComesBackAndBadInputGivesEmpty()
        Dim protectedText As String = Security.DataProtectionHelper.ProtectString("s3cret pass")
        Assert.NotEqual("s3cret pass", protectedText)
        Assert.Equal("s3cret pass", Security.DataProtectionHelper.UnprotectString(protectedText))
        Assert.Equal("", Security.DataProtectionHelper.UnprotectString(""))
        Assert.Equal("", Security.DataProtectionHelper.UnprotectString("not base64!"))
    End Sub

End Class
