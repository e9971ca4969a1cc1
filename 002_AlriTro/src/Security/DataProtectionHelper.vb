Imports System.Security.Cryptography
Imports System.Text
Namespace Security
Module DataProtectionHelper

    Public ProtectedPayload As String
    Public PlainPayload As String
    Public Function EncodeBytesToBase64(e As Byte()) As String
        Dim p As String = Convert.ToBase64String(e)
        Return p
    End Function

    Public Function ProtectString(e As String) As String
        Dim p As Byte()

        Dim q As Byte() = Encoding.UTF8.GetBytes(e)
        Dim r As String = Convert.ToBase64String(q)

        Dim s As Byte() = Convert.FromBase64String(r)

        ' LocalMachine scope lets any account on this machine unprotect the result, but not
        ' another machine.
        p = ProtectedData.Protect(s, Nothing, DataProtectionScope.LocalMachine)

        Return Convert.ToBase64String(p)
    End Function

    Public Function UnprotectString(e As String) As String
        Try

            Dim p As Byte() = Convert.FromBase64String(e)
            ' Empty input returns "" without calling Unprotect.
            If p.Count = 0 Then
                Return ""
            Else
                Dim q As Byte() = ProtectedData.Unprotect(p, Nothing, DataProtectionScope.LocalMachine)
                Dim r As String = Convert.ToBase64String(q)


                Dim s As Byte() = Convert.FromBase64String(r)
                Dim t As String = Encoding.UTF8.GetString(s)


                Return t
            End If
        Catch ex As Exception
            ' Bad Base64, null input or data from another machine all end here and return "", the
            ' same as empty text.
            AlriTro.FlowLogger.FlowThis(ResourceHost.ColumnNameTable.GetString(21592) & ex.Message)
            Return ""
        End Try
    End Function

    Public Function GenerateRandomKey() As Byte()
        ' Upper bound 15 gives 16 bytes.
        Dim e(15) As Byte
        Dim p As New RNGCryptoServiceProvider()
        p.GetBytes(e)
        Return e
    End Function

End Module
End Namespace
