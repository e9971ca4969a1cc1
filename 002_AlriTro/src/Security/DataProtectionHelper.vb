' Encrypts and decrypts strings with Windows DPAPI at machine scope. Text is UTF-8 encoded,
' protected without extra entropy and returned as Base64, and the reverse path undoes each step.
' Unprotect failures are logged and give an empty string.
Imports System.Security.Cryptography
Imports System.Text
Namespace Security
Module DataProtectionHelper

    Public ProtectedPayload As String
    Public PlainPayload As String
    Public Function EncodeBytesToBase64(bytes As Byte()) As String
        Return Convert.ToBase64String(bytes)
    End Function

    Public Function ProtectString(text As String) As String
        Dim protectedBytes As Byte()

        Dim textBytes As Byte() = Encoding.UTF8.GetBytes(text)
        Dim textBase64 As String = Convert.ToBase64String(textBytes)

        Dim original As Byte() = Convert.FromBase64String(textBase64)

        ' With LocalMachine scope, any account on this machine can unprotect the result, but it
        ' cannot be unprotected on another machine.
        protectedBytes = ProtectedData.Protect(original, Nothing, DataProtectionScope.LocalMachine)

        Return Convert.ToBase64String(protectedBytes)
    End Function

    Public Function UnprotectString(protectedText As String) As String
        Try

            Dim protectedBytes As Byte() = Convert.FromBase64String(protectedText)
            ' Empty input decodes to zero bytes and returns "" without calling Unprotect.
            If protectedBytes.Count = 0 Then
                Return ""
            Else
                Dim unprotectedBytes As Byte() = ProtectedData.Unprotect(protectedBytes, Nothing, DataProtectionScope.LocalMachine)
                Dim unprotectedBase64 As String = Convert.ToBase64String(unprotectedBytes)


                Dim textBytes As Byte() = Convert.FromBase64String(unprotectedBase64)
                Return Encoding.UTF8.GetString(textBytes)
            End If
        Catch ex As Exception
            AlriTro.FlowLogger.FlowThis(ResourceHost.ColumnNameTable.GetString(21592) & ex.Message)
            Return ""
        End Try
    End Function

    Public Function GenerateRandomKey() As Byte()
        ' The upper bound is 15, so the key holds 16 bytes.
        Dim key(15) As Byte
        Dim generator As New RNGCryptoServiceProvider()
        generator.GetBytes(key)
        Return key
    End Function

End Module
End Namespace
