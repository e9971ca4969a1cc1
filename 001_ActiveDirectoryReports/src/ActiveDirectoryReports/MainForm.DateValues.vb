Imports System.Management
Imports Microsoft.VisualBasic.FileIO
Imports System.ComponentModel

Namespace ActiveDirectoryReports
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set when the program meets an unhandled error, so that running work stops.
    ''' </summary>
    Public Shared abortAll As Boolean

    ''' <summary>
    ''' Attributes the directory keeps as a 100-ns file-time integer rather than as generalized time.
    ''' </summary>
    Private Shared ReadOnly FileTimeAttributes As String() = {"accountExpires", "badPasswordTime", "lastLogoff", "lastLogon", "lastLogonTimestamp", "lockoutTime", "pwdLastSet"}

    Function UsesAlternateDateFormat(ByVal attribute As String) As Boolean
        Return FileTimeAttributes.Contains(attribute, StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Generalized time, as in whenCreated: 20261215000000.0Z.
    ''' </summary>
    Function FormatDateValue(ByVal value As DateTime) As String
        Return value.ToUniversalTime.ToString("yyyyMMddHHmmss", Globalization.CultureInfo.InvariantCulture) & ".0Z"
    End Function

    Function FormatDateValueAlternate(ByVal value As DateTime) As Long
        Return value.ToFileTimeUtc
    End Function

    Function OffsetDateValue(ByVal days As Integer) As String
        Return FormatDateValue(DateTime.Today.AddDays(days))
    End Function

    Function OffsetDateValueAlternate(ByVal days As Integer) As Long
        Return FormatDateValueAlternate(DateTime.Today.AddDays(days))
    End Function

End Class
End Namespace
