Imports System.Xml

Namespace AlriTro
''' <summary>
''' The run's settings file, Config\&lt;name&gt;.xml: &lt;Settings&gt;&lt;Key Value=".."/&gt;&lt;/Settings&gt;.
''' </summary>
Public Class AutoEngine

    Public Shared newfile As String
    Public Shared QueryDomain As String
    Public Shared BuiltIn_SetCategory As String
    Public Shared LdapFilter As String
    Public Shared MyAttributes As New List(Of String)

    ''' <summary>
    ''' The Value of the tag named key, or Nothing when the file has no such tag.
    ''' </summary>
    Public Shared Function GetSetting(ByVal key As String) As String
        Dim settingsDocument As New XmlDocument()
        settingsDocument.XmlResolver = Nothing
        settingsDocument.Load(newfile)
        Dim node As XmlNode = settingsDocument.DocumentElement.SelectSingleNode("/Settings/" & key)
        If node Is Nothing OrElse node.Attributes("Value") Is Nothing Then Return Nothing
        Return node.Attributes("Value").Value
    End Function

    ''' <summary>
    ''' The attributes to read, comma separated in the Attributes setting; a column each.
    ''' </summary>
    Public Shared Sub GetMyAttributesConfig()
        MyAttributes.Clear()
        Dim attributes As String = GetSetting("Attributes")
        If attributes Is Nothing Then Return
        For Each attribute As String In attributes.Split(","c)
            If attribute.Trim <> "" Then MyAttributes.Add(attribute.Trim)
        Next
        FlowLogger.FlowThis("Attributes To Read : " & String.Join(",", MyAttributes))
    End Sub

    Public Shared Sub GetAllValuesFromConfig()
        QueryDomain = GetSetting("QueryDomain")
        BuiltIn_SetCategory = GetSetting("BuiltIn_SetCategory")
        LdapFilter = GetSetting("LdapFilter")
        If LdapFilter Is Nothing Then LdapFilter = "(objectClass=*)"
        FlowLogger.FlowThis("Domain : " & QueryDomain & " Filter : " & LdapFilter)
    End Sub

    ''' <summary>
    ''' Logs the password and lockout policy that the domain's root entry holds.
    ''' </summary>
    Public Shared Sub GetPolicyOfDomain(ByVal domain As String)
        For Each policy As String In {"minPwdLength", "maxPwdAge", "minPwdAge", "pwdHistoryLength", "lockoutThreshold"}
            Dim value As Object = DomainState.DomainRootElement.Properties(policy).Value
            ' maxPwdAge and minPwdAge come as COM large integers (IADsLargeInteger): their 64-bit number.
            If value IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(value) Then value = (CLng(value.HighPart) << 32) Or (CLng(value.LowPart) And &HFFFFFFFFL)
            FlowLogger.FlowThis(domain & " " & policy & " : " & CStr(value))
        Next
    End Sub

End Class
End Namespace
