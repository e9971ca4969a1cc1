Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Servers on 127.0.0.1 for the tests: Debian's slapd holding a few entries, and an SMTP server
''' (python3-aiosmtpd) that keeps what it receives in a maildir. Each is started once per run.
''' </summary>
Public Class LocalServers

    Public Const LdapBase As String = "dc=example,dc=org"
    Private Shared _ldapPort As Integer
    Private Shared _smtpPort As Integer
    Private Shared _mailDirectory As String

    Public Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    Private Shared Sub WaitForPort(ByVal port As Integer)
        For attempt As Integer = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", port)
                    Return
                End Using
            Catch ex As SocketException
                Thread.Sleep(100)
            End Try
        Next
        Throw New TimeoutException("Nothing answers on port " & port)
    End Sub

    Private Shared Function Run(ByVal program As String, ByVal arguments As String, Optional ByVal wait As Boolean = True) As Process
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Dim started As Process = Process.Start(info)
        If wait Then
            Dim output As String = started.StandardOutput.ReadToEnd() & started.StandardError.ReadToEnd()
            started.WaitForExit()
            If started.ExitCode <> 0 Then Throw New InvalidOperationException(program & " " & arguments & ": " & output)
        End If
        Return started
    End Function

    ''' <summary>
    ''' ldap://127.0.0.1:port holding three people under ou=people.
    ''' </summary>
    Public Shared Function LdapPort() As Integer
        If _ldapPort <> 0 Then Return _ldapPort
        Dim folder As String = Path.Combine(Path.GetTempPath(), "slapd-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "db"))
        File.WriteAllText(Path.Combine(folder, "slapd.conf"), String.Join(vbLf, {
            "include /etc/ldap/schema/core.schema", "include /etc/ldap/schema/cosine.schema",
            "include /etc/ldap/schema/inetorgperson.schema", "pidfile " & folder & "/slapd.pid",
            "modulepath /usr/lib/ldap", "moduleload back_mdb", "database mdb", "suffix """ & LdapBase & """",
            "rootdn ""cn=admin," & LdapBase & """", "rootpw secret", "directory " & folder & "/db", ""}))
        Dim entries As New List(Of String) From {"dn: " & LdapBase, "objectClass: dcObject", "objectClass: organization", "o: Example", "dc: example", "",
            "dn: ou=people," & LdapBase, "objectClass: organizationalUnit", "ou: people", ""}
        For Each person As String In {"Ada Lovelace", "Alan Turing", "Grace Hopper"}
            Dim surname As String = person.Split(" "c)(1)
            entries.AddRange({"dn: cn=" & person & ",ou=people," & LdapBase, "objectClass: inetOrgPerson", "cn: " & person, "sn: " & surname, "mail: " & surname.ToLower & "@example.org", ""})
        Next
        File.WriteAllText(Path.Combine(folder, "entries.ldif"), String.Join(vbLf, entries))
        Dim port As Integer = FreePort()
        Run("/usr/sbin/slapd", "-f " & folder & "/slapd.conf -h ldap://127.0.0.1:" & port & "/")
        WaitForPort(port)
        Run("ldapadd", "-x -H ldap://127.0.0.1:" & port & " -D cn=admin," & LdapBase & " -w secret -f " & folder & "/entries.ldif")
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Run("kill", File.ReadAllText(folder & "/slapd.pid").Trim, False)
        _ldapPort = port
        Return port
    End Function

    Public Shared Function SmtpPort() As Integer
        If _smtpPort <> 0 Then Return _smtpPort
        _mailDirectory = Path.Combine(Path.GetTempPath(), "mail-" & Guid.NewGuid.ToString("N"))
        Dim port As Integer = FreePort()
        Dim server As Process = Run("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:" & port & " -c aiosmtpd.handlers.Mailbox " & _mailDirectory, False)
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() server.Kill()
        WaitForPort(port)
        _smtpPort = port
        Return port
    End Function

    ''' <summary>
    ''' The messages received so far, each as its raw text.
    ''' </summary>
    Public Shared Function ReceivedMail() As List(Of String)
        Dim received As New List(Of String)
        For Each folder As String In {"new", "cur"}
            Dim mailFolder As String = Path.Combine(_mailDirectory, folder)
            If Directory.Exists(mailFolder) Then received.AddRange(Directory.GetFiles(mailFolder).Select(Function(name) File.ReadAllText(name)))
        Next
        Return received
    End Function

End Class
