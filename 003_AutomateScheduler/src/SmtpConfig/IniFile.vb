Imports System.IO

Namespace SmtpConfig
''' <summary>
''' Reads and writes the keys of the [Email] section of an INI file.
''' </summary>
Public Class IniFile

    Private Const Section As String = "[Email]"

    ''' <summary>
    ''' The value of key in the [Email] section, or Nothing when the section has no such key.
    ''' </summary>
    Public Function ReadValue(ByVal key As String, ByVal fileName As String) As String
        Dim inSection As Boolean = False
        For Each line As String In File.ReadAllLines(fileName)
            If line.Trim.StartsWith("[") Then
                inSection = String.Equals(line.Trim, Section, StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso line.Contains("=") AndAlso String.Equals(line.Substring(0, line.IndexOf("=")).Trim, key, StringComparison.OrdinalIgnoreCase) Then
                Return line.Substring(line.IndexOf("=") + 1)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Sets key to value in the [Email] section, adding the key, or the section, when missing.
    ''' </summary>
    Public Sub WriteValue(ByVal fileName As String, ByVal key As String, ByVal value As String)
        Dim lines As New List(Of String)(If(File.Exists(fileName), File.ReadAllLines(fileName), {}))
        Dim start As Integer = lines.FindIndex(Function(line) String.Equals(line.Trim, Section, StringComparison.OrdinalIgnoreCase))
        If start < 0 Then
            lines.Add(Section)
            start = lines.Count - 1
        End If
        Dim finish As Integer = lines.FindIndex(start + 1, Function(line) line.Trim.StartsWith("["))
        If finish < 0 Then finish = lines.Count
        Dim existing As Integer = lines.FindIndex(start + 1, finish - start - 1, Function(line) line.Contains("=") AndAlso String.Equals(line.Substring(0, line.IndexOf("=")).Trim, key, StringComparison.OrdinalIgnoreCase))
        If existing >= 0 Then
            lines(existing) = key & "=" & value
        Else
            lines.Insert(finish, key & "=" & value)
        End If
        File.WriteAllLines(fileName, lines)
    End Sub

End Class

''' <summary>
''' The mail options of the INI settings window; the window only creates one.
''' </summary>
Public Class MailOptions
End Class
End Namespace
