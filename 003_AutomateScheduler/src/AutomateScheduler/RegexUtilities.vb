' Checks whether a string has a valid e-mail address format. Before matching, the domain part is
' converted to ASCII through IdnMapping inside a Regex.Replace callback. A conversion failure is
' recorded in _hasDomainError, and a regex timeout in either step makes the check return False.
Imports System
Imports System.Text.RegularExpressions
Imports System.Globalization

Namespace AutomateScheduler
Partial Public Class AutoScheduler
    Inherits System.Windows.Forms.Form

Partial Public Class RegexUtilities
    ''' <summary>
    ''' Reset at the start of each IsValidEmail call and set by ConvertDomainToAscii when IdnMapping
    ''' rejects the domain.
    ''' </summary>
    Private _hasDomainError As Boolean

    ' Return true if strIn is in valid e-mail format.
    Public Function IsValidEmail(ByVal strIn As String) As Boolean
        _hasDomainError = False
        If String.IsNullOrEmpty(strIn) Then
            Return False
        End If

        ' Use IdnMapping class to convert Unicode domain names.
        Try
            ' The first "@" and everything after it are matched, so a Unicode domain such as
            ' "bücher.example" is replaced by its xn-- ASCII form.
            strIn = Regex.Replace(strIn, "(@)(.+)$", _
                 AddressOf Me.ConvertDomainToAscii, _
                System.Text.RegularExpressions.RegexOptions.None, _
                TimeSpan.FromMilliseconds(200))
        Catch ex As RegexMatchTimeoutException
            Return False
        End Try

        If _hasDomainError Then
            Return False
        End If

        Try
            ' The local part is either a quoted string or starts and ends alphanumeric with no
            ' double dots. The domain is either a bracketed IPv4 literal or dotted labels whose
            ' last label is 2 to 24 characters long.
            Return Regex.IsMatch(strIn, _
                   "^(?("")("".+?(?<!\\)""@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" & _
                   "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9][\-a-z0-9]{0,22}[a-z0-9]))$" _
                   , RegexOptions.IgnoreCase, TimeSpan.FromMilliseconds(250))

        Catch ex As RegexMatchTimeoutException
            Return False
        End Try

    End Function 'IsValidEmail

    Private Function ConvertDomainToAscii(ByVal match As Match) As String
        ' IdnMapping class with default property values.
        Dim idn As New IdnMapping()

        Dim domainName As String = match.Groups(2).Value
        Try
            domainName = idn.GetAscii(domainName)
        Catch e As ArgumentException
            _hasDomainError = True
        End Try
        Return match.Groups(1).Value + domainName
    End Function 'ConvertDomainToAscii
End Class 'RegexUtilities

End Class

End Namespace
