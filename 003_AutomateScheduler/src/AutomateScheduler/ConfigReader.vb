' Reads and writes key/value entries stored as add elements under configuration/appSettings in an
' XML config file, addressed by XPath. GetSetting reloads the file on every call and returns the
' value attribute of the first matching entry. UpdateConfigs and GetSearchBaseConfig build on it:
' the first logs the ExportFileName entry, and the second fills the public QueryDomain and
' BaseCollection fields. SaveSetting updates an entry or inserts it, creating appSettings if
' needed, and then rewrites the file.
Imports System.Collections.Generic
Imports System.Xml
Imports System.Configuration
Imports System.IO

Namespace AutomateScheduler
Public Class ConfigReader
    ''' <summary>
    ''' Set from the Domain key; it stays Nothing when that key is absent, and GetSearchBaseConfig
    ''' then returns before touching BaseCollection.
    ''' </summary>
    Public QueryDomain As String
    ''' <summary>
    ''' Refilled in key order by GetSearchBaseConfig, so index i holds the value of SelectedBase{i}.
    ''' </summary>
    Public BaseCollection As New List(Of String)

    Public Sub UpdateConfigs(ByVal ConfigFile As String, ByVal FileToRead As String)
        If File.Exists(ConfigFile) = False Then
            FlowLogger.FlowThis(ConfigFile + " could not be found!")
            Exit Sub
        Else
            FlowLogger.FlowThis(ConfigFile + " found!")
        End If

        Dim ExportFileName As String = ""

        ' GetSetting returns Nothing for a missing key, and in VB Nothing compares equal to "", so
        ' a missing key and an empty value both take the missing branch.
        If GetSetting("ExportFileName", FileToRead) <> "" Then
            ExportFileName = GetSetting("ExportFileName", FileToRead)

            FlowLogger.FlowThis("ExportFileName: " + ExportFileName)
        Else
            FlowLogger.FlowThis("ExportFileName missing!")
        End If


    End Sub

    Public Sub GetSearchBaseConfig(ByVal FileToRead As String)
        QueryDomain = GetSetting("Domain", FileToRead)

        If QueryDomain Is Nothing Then
            Exit Sub
        End If


        Try
            ' CInt(Nothing) gives 0, so a missing count reads no bases. A non-numeric count throws
            ' before Clear and is caught below, which leaves the previous bases in place.
            Dim ArrayCount As Integer = CInt(GetSetting("ArrayCountSelectedBase", FileToRead))   'counts how many selected bases we have
            Dim searchDN As String  'distinguished name for the scheme entry that we will use to search

            'if there are items in the collection, remove them
            BaseCollection.Clear()

            ' With ArrayCountSelectedBase = 3, this reads SelectedBase0, SelectedBase1 and
            ' SelectedBase2, because a whole-number Double prints without decimals.
            For i As Double = 0 To ArrayCount - 1
                ' A missing SelectedBase key adds Nothing to the collection rather than skipping
                ' the entry.
                searchDN = GetSetting("SelectedBase" + i.ToString, FileToRead)
                BaseCollection.Add(searchDN)
            Next i

        Catch ie As Exception
            FlowLogger.FlowThis(ie.Message)
        End Try

    End Sub

    Public Function GetSetting(ByVal key As String, ByVal ConfigFileFromTask As String) As String
        'Gets the specified setting property.
        'Returns null if the setting is not defined
        Dim xmlDoc As XmlDocument = New XmlDocument
        ' With no resolver, external DTDs and entities referenced by the file are not fetched
        ' during Load.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(ConfigFileFromTask)
        ' The key is placed inside double quotes in the XPath predicate, and SelectSingleNode
        ' returns only the first matching add element.
        Dim setting As XmlNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings/add[@key=""" & key & """]")
        If Not setting Is Nothing Then
            Dim value As String = setting.Attributes.GetNamedItem("value").Value()
            Return value
        Else
            Return Nothing
        End If
    End Function 'GetSetting

    Public Sub SaveSetting(ByVal fileurl As String, ByVal key As String, ByVal value As String)
        Dim xmlDoc As XmlDocument = New XmlDocument
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(fileurl)

        Dim setting As XmlElement = DirectCast(xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings/add[@key=""" & key & """]"), XmlElement)
        If Not setting Is Nothing Then
            setting.Attributes.GetNamedItem("value").Value = value ' update the value
        Else
            setting = xmlDoc.CreateElement("add")
            setting.SetAttribute("key", key)
            setting.SetAttribute("value", value)

            ' This branch appends the new entry to the existing appSettings element.
            Dim accessrights As XmlNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")

            If Not accessrights Is Nothing Then
                accessrights.AppendChild(setting)
            Else
                Try
                    ' If the root is not configuration, this select returns Nothing, AppendChild
                    ' throws, and the error is rethrown as "Could not set value".
                    accessrights = xmlDoc.DocumentElement.SelectSingleNode("/configuration")
                    accessrights.AppendChild(xmlDoc.CreateElement("appSettings"))

                    accessrights = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")
                    accessrights.AppendChild(setting)

                Catch ex As Exception
                    Throw New Exception("Could not set value", ex)
                End Try
            End If
        End If
        ' The file is saved in both the update and the insert case.
        xmlDoc.Save(fileurl)
    End Sub

End Class

End Namespace
