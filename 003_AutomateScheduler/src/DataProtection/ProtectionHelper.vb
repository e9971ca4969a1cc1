' Wraps Windows DPAPI (ProtectedData) with LocalMachine scope to turn text into Base64 ciphertext
' and back. Because of that scope, any process on the same machine can unprotect the result.
' ProtectText encodes the string as UTF-8, protects the bytes and Base64-encodes them, and
' UnprotectText runs those steps in reverse.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Linq

Namespace DataProtection

Module ProtectionHelper
    Public PrimaryText As String
    Public SecondaryText As String

    Function EncodeBase64(ByVal bytes As Byte()) As String

        'Convert the byte to a string
        Dim sReturnValue As String
        sReturnValue = System.Convert.ToBase64String(bytes)

        Return sReturnValue
    End Function

    Function ProtectText(ByVal valueToEncrypt As String) As String

        Dim valueBytes As Byte() = Encoding.UTF8.GetBytes(valueToEncrypt)
        Dim valueBase64 As String = Convert.ToBase64String(valueBytes)
        ' The Base64 round trip returns the same bytes as valueBytes, so DPAPI protects the UTF-8
        ' bytes unchanged.
        Dim original As Byte() = Convert.FromBase64String(valueBase64)
        Dim encrypted As Byte() = Security.Cryptography.ProtectedData.Protect(original, Nothing, Security.Cryptography.DataProtectionScope.LocalMachine)
        Dim EncryptedValue As String = Convert.ToBase64String(encrypted)

        Return EncryptedValue
    End Function

    Function UnprotectText(ByVal EncrypedValue As String) As String

        ' Input that is not valid Base64 throws a FormatException here.
        Dim protectedByte As Byte() = Convert.FromBase64String(EncrypedValue)

        ' Empty input decodes to zero bytes and returns "" without calling DPAPI.
        If protectedByte.Count <> 0 Then
            Dim UnprotectedByte As Byte() = Security.Cryptography.ProtectedData.Unprotect(protectedByte, Nothing, Security.Cryptography.DataProtectionScope.LocalMachine)
            Dim base64ValueData As String = Convert.ToBase64String(UnprotectedByte)


            Dim valueBytes As Byte() = Convert.FromBase64String(base64ValueData)
            Dim DecryptedValue As String = Encoding.UTF8.GetString(valueBytes)


            Return DecryptedValue

        End If

        Return ""

    End Function


    Function GenerateRandomBytes() As Byte()
        Dim prng As New Security.Cryptography.RNGCryptoServiceProvider

        ' The upper bound 15 gives a 16-byte array, filled by the cryptographic random generator.
        Dim crypto_bytes(15) As Byte
        prng.GetBytes(crypto_bytes)

        Return crypto_bytes
    End Function

End Module

End Namespace
