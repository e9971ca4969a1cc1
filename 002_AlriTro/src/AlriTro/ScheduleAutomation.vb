' Runs one scheduled job from start to finish. It loads a named XML settings file from the Config
' folder and reads flags that decide whether to email, save, attach, embed or notify. It then
' connects to the domain, gathers a table through ExploreAndGetData and exports that table to the
' temp folder in the configured format. The export is copied to up to two network folders and
' SharePoint, then mailed using SMTP values read from EmailSetting.xml. RunEngine must run first,
' because it fills the flags and settings that the other members read, and most failures log
' through FlowThis and then end the whole process with End.
Imports AlriTro.FlowLogger
Imports System.IO
Imports System.Xml
Namespace AlriTro
Public Class ScheduleAutomation

    ''' <summary>
    ''' RunEngine fills these flags from the run settings. WeSendBody and WeUseHtmlType are only set
    ''' when an email is actually sent.
    ''' </summary>
    Public WeSendEmail As Boolean
    Public WeSaveToLocation As Boolean
    ''' <summary>
    ''' These two are Shared, so every instance and any outside code sees the values from the most
    ''' recent RunEngine call.
    ''' </summary>
    Public Shared WeNotifyLink As Boolean
    Public Shared WeAttach As Boolean
    Public WeEmbedfile As Boolean
    Public WeSendBody As Boolean
    Public WeUseHtmlType As Boolean


    ''' <summary>
    ''' Folder under the user's local application data. ExtendRunLog creates it at the start of each
    ''' run.
    ''' </summary>
    Public Shared RunLogPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\AutoScheduler"
    ''' <summary>
    ''' Shared list that UniversalCopy appends one line to for each copy target it attempts, whether
    ''' it succeeds or fails, when links are requested. Nothing here clears it, so repeated runs in
    ''' one process keep adding to it.
    ''' </summary>
    Public Shared Addlinks As New List(Of String)

    Private Sub ExtendRunLog()
        ' CreateDirectory also creates any missing parent folders, so only the existence check is
        ' needed.
        If Not Directory.Exists(RunLogPath) Then
            Directory.CreateDirectory(RunLogPath)

        End If
    End Sub

    ''' <summary>
    ''' Resolves the argument against the Config folder under the application base directory, so
    ''' "daily.xml" becomes "&lt;base&gt;Config\daily.xml". The result is stored in
    ''' AutoEngine.newfile, and a missing file logs the path and ends the process.
    ''' </summary>
    Public Sub AssignConfigNewFile(ByVal StartUpArgs As String)
        'Assign Argments to File Settings  
        AutoEngine.newfile = AppDomain.CurrentDomain.BaseDirectory & "Config\" & StartUpArgs
        If Not File.Exists(AutoEngine.newfile) Then
            FlowThis("There is No File With This Path :" & AutoEngine.newfile)
            End
        Else
            FlowThis(AutoEngine.newfile & " File Has been Assigned As New Setting File ")
        End If
    End Sub

    Public Sub AutheticateToDomain()
        Try
            ' Binds to the domain named by AutoEngine.QueryDomain, picks one of its domain
            ' controllers and fills DomainState. Any exception, including a failure inside
            ' GetPolicyOfDomain, ends the process.
            Dim domainctx = New DirectoryServices.ActiveDirectory.DirectoryContext(DirectoryServices.ActiveDirectory.DirectoryContextType.Domain, AutoEngine.QueryDomain)
            DomainState.MyDomain = DirectoryServices.ActiveDirectory.Domain.GetDomain(domainctx)
            DomainState.InitiateDomain = DomainState.MyDomain.FindDomainController.Name
            DomainState.DomainRootElement = DomainState.GetDomainRootEntry(DomainState.InitiateDomain, "")
            FlowThis("Get Policy Of Domain ")
            AutoEngine.GetPolicyOfDomain(domainctx.Name)
            FlowThis("End Of Get Policy Of Domain ")
        Catch ex As Exception
            FlowThis("Cant not Connect To Domain " & ex.Message)

            End
        End Try

    End Sub

    ''' <summary>
    ''' Starts from "AutoScheduler", or from BuiltIn_SetCategory when that is non-empty. It puts the
    ''' machine name in place of "&lt;environment&gt;", drops the date and time placeholders, then
    ''' strips ". ? \ /". For example, "Report.&lt;environment&gt;" on PC01 becomes "ReportPC01".
    ''' </summary>
    Public Function AssignTableName() As String
        AssignTableName = "AutoScheduler"
        If AutoEngine.BuiltIn_SetCategory <> "" Then
            AssignTableName = AutoEngine.BuiltIn_SetCategory
        End If
        AssignTableName = AssignTableName.Replace("<environment>", System.Environment.MachineName)
        AssignTableName = AssignTableName.Replace("<DD-MM-YYYY>", "")
        AssignTableName = AssignTableName.Replace("<HH-MM-SS>", "")

        AssignTableName = AssignTableName.Replace(".", "")
        AssignTableName = AssignTableName.Replace("?", "")
        AssignTableName = AssignTableName.Replace("\", "")

        AssignTableName = AssignTableName.Replace("/", "")

    End Function
    Public Sub ExportFile(ByVal extentionOnly As String, ByVal ExportFilePath As String)
        Dim EXCostumExport = New ExportToFormat
        ' The match is exact and case-sensitive; RunEngine lowercases the configured type first.
        ' Any extension not listed writes no file at all.
        Select Case extentionOnly


            Case ".xlsx"

                CreateExcelFile.CreateExcelDocument(ExploreAndGetData.Readtable, ExportFilePath)

            Case ".csv"
                EXCostumExport.ExportTableToCSV(ExportFilePath, ExploreAndGetData.Readtable)

            Case ".xml"
                FileWriter.WriteXMLFile(ExploreAndGetData.Readtable, ExportFilePath)

            Case ".txt"
                FileWriter.WriteTextFile(ExploreAndGetData.Readtable, ExportFilePath)

        End Select
    End Sub

    ''' <summary>
    ''' The setting is compared case-insensitively with "true". A missing setting or any other value
    ''' gives False and logs that email is off.
    ''' </summary>
    Public Function EmailIsNeeded() As Boolean
        EmailIsNeeded = False
        If AutoEngine.GetSetting("Self_Allow_Email") IsNot Nothing Then
            If AutoEngine.GetSetting("Self_Allow_Email").ToLower = "true" Then
                FlowThis(" Email Service Is Needed")
                Return True
            Else
                FlowThis(" Email Service Is Not Needed")
            End If
        Else
            FlowThis(" Email Service Is Not Needed")
        End If

    End Function


    ''' <summary>
    ''' Same rule for Self_Allow_AttachFile; only the negative result is logged.
    ''' </summary>
    Public Function AttachmentIsNeeded() As Boolean
        AttachmentIsNeeded = False
        If AutoEngine.GetSetting("Self_Allow_AttachFile") IsNot Nothing Then
            If AutoEngine.GetSetting("Self_Allow_AttachFile").ToLower = "true" Then

                Return True
            Else
                FlowThis(" Attaching File Is Not Needed")
            End If
        Else
            FlowThis(" Attaching File Is Not Needed")
        End If

    End Function

    Public Function EmbeddingIsNeeded() As Boolean

        EmbeddingIsNeeded = False
        If AutoEngine.GetSetting("Self_Allow_Email_Embed") IsNot Nothing Then
            If AutoEngine.GetSetting("Self_Allow_Email_Embed").ToLower = "true" Then

                Return True
            Else
                FlowThis(" Embeding File Is Not Needed")
            End If
        Else
            FlowThis(" Embeding File Is Not Needed")
        End If

    End Function

    Public Function MessageIsNeeded() As Boolean
        MessageIsNeeded = False
        ' This is a presence test on the body text itself, so any non-empty body counts as needing
        ' a message, not a "true" flag.
        If AutoEngine.GetSetting("Self_Allow_Email_Body") IsNot Nothing AndAlso AutoEngine.GetSetting("Self_Allow_Email_Body") <> "" Then

            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns the configured body text, or an empty string when it is missing or empty.
    ''' </summary>
    Public Function ThisIsBodyString() As String
        ThisIsBodyString = ""


        If AutoEngine.GetSetting("Self_Allow_Email_Body") IsNot Nothing Then
            Dim BodySetting As String = AutoEngine.GetSetting("Self_Allow_Email_Body")
            Select Case BodySetting
                ' "Case Is <> """ matches any non-empty string. With no other case, an empty body
                ' leaves the default empty result.
                Case Is <> ""
                    Return BodySetting
            End Select
        End If
    End Function
    Public Function HtmlTypeIsNeeded() As Boolean
        HtmlTypeIsNeeded = False
        If AutoEngine.GetSetting("Self_Allow_Email_IsHtmlBody") IsNot Nothing AndAlso AutoEngine.GetSetting("Self_Allow_Email_IsHtmlBody").ToLower = "true" Then

            Return True
        End If

    End Function
    ''' <summary>
    ''' Allow_LocalNetwork only decides whether the save step runs at all; SaveFileTo still checks
    ''' each target on its own.
    ''' </summary>
    Public Function SavetoLocationNeeded() As Boolean
        SavetoLocationNeeded = False
        If AutoEngine.GetSetting("Allow_LocalNetwork") IsNot Nothing Then
            If AutoEngine.GetSetting("Allow_LocalNetwork").ToLower = "true" Then

                Return True
            Else
                FlowThis(" Saving Local Network Path Is Not Needed")
            End If
        Else
            FlowThis(" Saving Local Network Path Is Not Needed")
        End If
    End Function

    Public Function NotifyLinkNeeded() As Boolean
        NotifyLinkNeeded = False
        If AutoEngine.GetSetting("Link_NotifyToEmail") IsNot Nothing Then
            If AutoEngine.GetSetting("Link_NotifyToEmail").ToLower = "true" Then

                Return True
            Else
                FlowThis(" Send File Location To Email Receiver Is Not Needed")
            End If
        Else
            FlowThis(" There is no Config Setting For Send File Location To Email Receiver And System Will uot Send This File Location ")
        End If
    End Function

    ''' <summary>
    ''' Writes the body text alone to a Body_ file with an .xml extension in the temp folder. The
    ''' path is plain concatenation, so tempfilepath must end with a separator, as GetTempPath's
    ''' result does.
    ''' </summary>
    Public Function EmbeddedFilePathBody(ByVal tempfilepath As String) As String
        EmbeddedFilePathBody = ""
        ' The timestamp has one-second resolution, so two files built in the same second with the
        ' same prefix get the same name.
        Dim BodyFilePath = "Body_" & Date.Now.ToString("yyyy-MM-dd_HH-mm-ss") & ".xml"

        EmbeddedFilePathBody = tempfilepath & BodyFilePath

        Dim Thisisbody As String = ThisIsBodyString()
        FileWriter.WriteTextFile(EmbeddedFilePathBody, Thisisbody)

        FlowThis("Body Location Html is here :" & EmbeddedFilePathBody)

        Return EmbeddedFilePathBody
    End Function

    ''' <summary>
    ''' Three outcomes: with a body, a new Body_ file holds table and text; without one, an .xml
    ''' export already written is reused as is; otherwise a separate Table_ .xml copy is written to
    ''' the temp folder.
    ''' </summary>
    Public Function EmbeddedFilePath(ByVal extentionOnly As String, ByVal exportfilepath As String, ByVal tempfilepath As String, ByVal includebody As Boolean) As String
        EmbeddedFilePath = ""
        ' With a body, the table and the text go together into a fresh Body_ file, and the export
        ' file is not used.
        If includebody Then
            Dim Exportlocation = "Body_" & Date.Now.ToString("yyyy-MM-dd_HH-mm-ss") & ".xml"
            EmbeddedFilePath = tempfilepath & Exportlocation
            Dim Thisisbody As String = ThisIsBodyString()
            FileWriter.WriteXMLbodyFile(ExploreAndGetData.Readtable, EmbeddedFilePath, Thisisbody)

            FlowThis("Embedded Location Html Is Here :" & EmbeddedFilePath)

            Exit Function

        Else
            ' An existing .xml export can be embedded directly; any other format needs the
            ' separate XML copy written below.
            Select Case extentionOnly.ToLower
                Case ".xml"
                    ' This reuses the export file when the attach or save step has written it;
                    ' otherwise the Table_ copy below is written.
                    If File.Exists(exportfilepath) Then
                        EmbeddedFilePath = exportfilepath

                        FlowThis("Embedded Location Html is here :" & EmbeddedFilePath)

                        Exit Function
                    End If

            End Select
        End If

        ' Reached when there is no body and either the export is not XML or it was never written.
        Dim Exportlocation1 = "Table_" & Date.Now.ToString("yyyy-MM-dd_HH-mm-ss") & ".xml"
        EmbeddedFilePath = tempfilepath & Exportlocation1
        FileWriter.WriteXMLFile(ExploreAndGetData.Readtable, EmbeddedFilePath)

        FlowThis("Embedded Location Html Is Here :" & EmbeddedFilePath)

    End Function

    ''' <summary>
    ''' Steps run in a fixed order: log folder, settings file, flags, export type, config loading,
    ''' domain, data, table name, export, save, then email. An empty argument ends the process.
    ''' ".xml" is appended when missing, so "weekly" becomes "weekly.xml".
    ''' </summary>
    Public Sub RunEngine(ByVal StartUpArgs As String)
        ExtendRunLog()
        If StartUpArgs = "" Then
            FlowThis("Can not Find Setting File")
            End
        End If
        If StartUpArgs.ToLower.EndsWith(".xml") = False Then
            StartUpArgs = StartUpArgs & ".xml"
        End If

        FlowThis("We Assign Config New File ( " & StartUpArgs)
        AssignConfigNewFile(StartUpArgs)
        WeSendEmail = EmailIsNeeded()
        WeSaveToLocation = SavetoLocationNeeded()
        WeNotifyLink = NotifyLinkNeeded()
        WeAttach = AttachmentIsNeeded()
        WeEmbedfile = EmbeddingIsNeeded()

        ' With neither email nor save wanted, the process ends before any domain connection or
        ' data collection.
        If WeSendEmail = False And WeSaveToLocation = False Then
            FlowThis("We Do not Need To Send Email Or Saving File In Local Drive")
            End
        Else

        End If


        ' Defaults to .xlsx. Type_Of_Export_File is used verbatim as the extension, so it needs
        ' its leading dot: ".csv" gives "Table_<timestamp>.csv".
        Dim fileName As String = "Table_" & Date.Now.ToString("yyyy-MM-dd_HH-mm-ss") & ".xlsx"
        Dim extensionOnly = ".xlsx"
        If AutoEngine.GetSetting("Type_Of_Export_File") IsNot Nothing Then
            fileName = "Table_" & Date.Now.ToString("yyyy-MM-dd_HH-mm-ss") & AutoEngine.GetSetting("Type_Of_Export_File").ToLower
            extensionOnly = AutoEngine.GetSetting("Type_Of_Export_File").ToLower
            FlowThis("We Are Assinging Type Of Export File :" & fileName)
        End If



        ' The config values are loaded after the settings file is assigned and before the domain
        ' connection and data collection that follow.
        AutoEngine.GetMyAttributesConfig()


        AutoEngine.GetAllValuesFromConfig()

        AutheticateToDomain()

        FlowThis("Explore Php Files And Getting Data ")

        ExploreAndGetData.Showincosole()

        FlowThis("Assinging TableName")

        ' The table name is set after the data is gathered and before any export step reads
        ' Readtable.
        ExploreAndGetData.Readtable.TableName = AssignTableName()

        Try
            Dim ExportfileLocation As String
            Dim tempfilepath As String = System.IO.Path.GetTempPath()
            ExportfileLocation = tempfilepath & fileName

            FlowThis("File Extention Has Found : " & ExportfileLocation)

            ' The export is written at most once: here when attaching, otherwise in the save
            ' block. When neither applies, no export file exists, and EmbeddedFilePath writes its
            ' own Table_ copy if it needs one.
            If WeAttach = True Then

                FlowThis("Assigning Data In File To Send As Attachment")
                ExportFile(extensionOnly, ExportfileLocation)
                FlowThis("Attaching File is Ready To Send in :")
            Else

            End If

            If WeSaveToLocation = True Then

                If WeAttach = False Then
                    FlowThis("Assigning Data In File To Send As Attachment")

                    ExportFile(extensionOnly, ExportfileLocation)

                    FlowThis("Attaching File is Ready To Send in :")

                End If


                ' The copies are made from the temp export. The temp file itself is left in place.
                SaveFileTo(ExportfileLocation)

            Else

            End If

            If WeSendEmail = True Then
                WeSendBody = MessageIsNeeded()
                WeUseHtmlType = HtmlTypeIsNeeded()
                FlowThis("Assinging Body ")
                Dim Embeddedfilelocation As String = ""

                ' Embedding is only considered for an HTML body. With embedding on,
                ' EmbeddedFilePath chooses the file. With embedding off but a body present, the
                ' flag is forced True and a body-only file is written. A plain-text email gets an
                ' empty location.
                If WeUseHtmlType Then
                    If WeEmbedfile Then
                        Embeddedfilelocation = EmbeddedFilePath(extensionOnly, ExportfileLocation, tempfilepath, WeSendBody)
                    Else
                        If WeSendBody Then
                            WeEmbedfile = True
                            Embeddedfilelocation = EmbeddedFilePathBody(tempfilepath)
                        End If
                    End If

                End If

                SendEmail(ExportfileLocation, Embeddedfilelocation, WeEmbedfile, WeAttach, WeNotifyLink)

                FlowThis("Send email Is Ready ")

            Else

            End If

        Catch ex As Exception
            FlowThis(ex.Message)

            End
        End Try
        FlowThis(" ")

    End Sub

    ''' <summary>
    ''' Each target is checked independently. UniversalCopy catches errors per target, so one failed
    ''' copy does not stop the others.
    ''' </summary>
    Private Sub SaveFileTo(ByVal sourceFile As String)


        If AutoEngine.GetSetting("Allow_LocalNetwork") IsNot Nothing AndAlso AutoEngine.GetSetting("Allow_LocalNetwork").ToLower = "true" Then
            If AutoEngine.GetSetting("LocalNetworkPath1") IsNot Nothing AndAlso AutoEngine.GetSetting("LocalNetworkPath1") <> "" Then
                UniversalCopy(True, False, False, sourceFile, WeNotifyLink)
            End If
        Else

        End If

        ' The second path is gated by its own Allow_NetworkPath2 flag, not by Allow_LocalNetwork.
        If AutoEngine.GetSetting("Allow_NetworkPath2") IsNot Nothing AndAlso AutoEngine.GetSetting("Allow_NetworkPath2").ToLower = "true" Then
            If AutoEngine.GetSetting("LocalNetworkPath2") IsNot Nothing AndAlso AutoEngine.GetSetting("LocalNetworkPath2") <> "" Then
                UniversalCopy(False, True, False, sourceFile, WeNotifyLink)
            End If
        Else

        End If
        If SharePointIsNeed() Then

            UniversalCopy(False, False, True, sourceFile, WeNotifyLink)

        Else

        End If

    End Sub
    ''' <summary>
    ''' Returns True only when Allow_SharePoint0 is "true" and both SharePointurl and
    ''' SharePoint0Target are non-empty. The log line is written whenever the flag is on, even if
    ''' those values are missing.
    ''' </summary>
    Private Function SharePointIsNeed() As Boolean
        SharePointIsNeed = False
        If AutoEngine.GetSetting("Allow_SharePoint0") Is Nothing OrElse AutoEngine.GetSetting("Allow_SharePoint0").ToLower <> "true" Then

        Else
            FlowThis("We Send Data To Share Point")
            If AutoEngine.GetSetting("SharePointurl") IsNot Nothing AndAlso AutoEngine.GetSetting("SharePointurl") <> "" AndAlso AutoEngine.GetSetting("SharePoint0Target") IsNot Nothing AndAlso AutoEngine.GetSetting("SharePoint0Target") <> "" Then

                Return True
            End If
        End If


    End Function

    ''' <summary>
    ''' The flags select which targets to write, and each target has its own Try. The target path is
    ''' folder, backslash, then file name, so "\\srv\share" and "Table_x.xlsx" give
    ''' "\\srv\share\Table_x.xlsx".
    ''' </summary>
    Private Sub UniversalCopy(ByVal ToLocalNetwork As Boolean, ByVal ToNetworkPath2 As Boolean, ByVal ToSharePoint As Boolean, ByVal SourceFile As String, ByVal SendLinks As Boolean)
        If ToLocalNetwork Then
            Dim TargetFile As String
            Dim TargetFolder As String = AutoEngine.GetSetting("LocalNetworkPath1")
            FlowThis("Copying File To Local Network Path :" & TargetFolder)
            TargetFile = TargetFolder & "\" & Path.GetFileName(SourceFile)
            Try
                ' File.Copy without an overwrite flag throws when the target already exists. That
                ' error is logged and, when links are wanted, recorded in Addlinks.
                File.Copy(SourceFile, TargetFile)
                If SendLinks Then
                    Addlinks.Add("File Saved On " & Environment.MachineName.ToLower & " In : " & TargetFile)
                End If
            Catch ex As Exception
                FlowThis("Can not Copy File To Local Network Path :" & ex.Message)
                If SendLinks Then
                    Addlinks.Add("File Was Not Saved :" & ex.Message)
                End If
            End Try
        End If

        If ToNetworkPath2 Then
            Dim TargetFile2 As String
            Dim TargetFolder2 As String = AutoEngine.GetSetting("LocalNetworkPath2")
            FlowThis("Copying File To Network Path :" & TargetFolder2)
            TargetFile2 = TargetFolder2 & "\" & Path.GetFileName(SourceFile)
            Try
                File.Copy(SourceFile, TargetFile2)
                If SendLinks Then
                    Addlinks.Add("File Location :" & TargetFile2)
                End If
            Catch ex As Exception
                FlowThis(ex.Message)
                If SendLinks Then
                    Addlinks.Add("File Was Not Saved :" & ex.Message)
                End If
            End Try
        End If

        If ToSharePoint Then
            Dim SiteUrl As String = AutoEngine.GetSetting("SharePointurl")
            Dim TargetLibrary As String
            Dim UploadFileName As String = Path.GetFileName(SourceFile)
            TargetLibrary = AutoEngine.GetSetting("SharePoint0Target")
            Try
                Dim Uploader As New SharePointUP
                Uploader.UploadFile(SiteUrl, SourceFile, TargetLibrary, UploadFileName)
                If SendLinks Then
                    ' The parts are joined with no separators, so the site URL and library values
                    ' must carry their own slashes for the link to read correctly.
                    Addlinks.Add("File Location :" & SiteUrl & TargetLibrary & UploadFileName)
                End If
                FlowThis("File Uploaded To SharePoint :" & SiteUrl & TargetLibrary)
            Catch ex As Exception
                FlowThis("Can not Upload File To SharePoint :" & ex.Message)
                If SendLinks Then
                    Addlinks.Add("Can not Upload File To SharePoint :" & ex.Message)
                End If
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Reloads the file on every call. Setting XmlResolver to Nothing stops external DTDs and
    ''' entities from being fetched.
    ''' </summary>
    Private Function GetTagValue(ByVal Tagname As String, ByVal ConfigFilePath As String) As Object
        Dim datadoc = New XmlDocument()
        datadoc.XmlResolver = Nothing
        datadoc.Load(ConfigFilePath)

        ' Retrieve reference to root node
        Dim levelone = datadoc.DocumentElement

        ' Get specific level one data
        Dim leveltwoNode = levelone.SelectSingleNode("/Settings/" & Tagname & "")
        If leveltwoNode IsNot Nothing Then

            ' Get specific attribute data
            Dim AttributeData As XmlAttributeCollection = leveltwoNode.Attributes
            ' An element without a Value attribute makes GetNamedItem return Nothing, and reading
            ' .Value then throws NullReferenceException. A missing element returns Nothing
            ' instead.
            Return AttributeData.GetNamedItem("Value").Value
        End If
        Return Nothing

    End Function
    ''' <summary>
    ''' EmailSetting.xml sits in the application base directory. The process ends if the file is
    ''' missing or has no IP element.
    ''' </summary>
    Private Function GetConfigPathFile() As String
        GetConfigPathFile = AppDomain.CurrentDomain.BaseDirectory & "EmailSetting.xml"
        If Not File.Exists(GetConfigPathFile) Then
            FlowThis("Can Not Find Config File Here : " & GetConfigPathFile)

            End
        End If
        If GetTagValue("IP", GetConfigPathFile) Is Nothing Then
            FlowThis("There Is No IP Value In Email Setting File")
            End
        End If

    End Function
    Private Function GetEmailSettings() As List(Of String)
        GetEmailSettings = New List(Of String)
        Dim IP As String
        Dim Port As String
        Dim ssl As String
        Dim username As String
        Dim pass As String
        Dim insertCredential As String
        Dim internalSenderEmailAddress As String
        Dim externalSenderEmailAddress As String
        Dim robotEmailAddress As String
        Dim UseHtmlFormatInBody As String
        IP = ""
        Port = ""
        ssl = ""
        username = ""
        pass = ""
        insertCredential = ""
        internalSenderEmailAddress = ""
        externalSenderEmailAddress = ""
        robotEmailAddress = ""
        UseHtmlFormatInBody = ""

        AutoEngine.GetSetting("EmbeddedFile")

        GetEmailSettings.Add(AutoEngine.GetSetting("EmbeddedFile"))

    End Function
    ''' <summary>
    ''' SMTP host, port, credentials and SSL come from EmailSetting.xml; sender addresses, subject
    ''' and body come from the run settings.
    ''' </summary>
    Private Sub SendEmail(ByVal AttachmentFileAbsolutePath As String, ByVal BodyFilePath As String, ByVal _
                                  EmbeddedFileInBody As Boolean, ByVal AttachFileToMail As Boolean, ByVal SendLinkInSharePointToEmail As Boolean)

        Dim EmailNotification = New EmailClient
        Dim Host As String = Nothing
        Dim userName As String = Nothing
        Dim pass As String = Nothing
        Dim Port As Integer = Nothing
        Dim enableSSL As Boolean = False
        Dim insertCredential As Boolean = True
        Dim internalSenderEmailAddress As String = Nothing
        Dim robotEmailAddress As String = Nothing
        Dim Title As String = Nothing
        Dim Body As String = Nothing
        Dim UseHtmlFormatInBody As Boolean = False
        Dim Smpt As Net.Mail.SmtpClient

        Try
            Dim ConfigFile As String = GetConfigPathFile()

            ' GetTagValue returns Object, so this is a late-bound comparison. A missing Port
            ' element compares equal to "" and leaves Port at 0.
            If GetTagValue("Port", ConfigFile) <> "" Then
                Port = CInt(GetTagValue("Port", ConfigFile))

            End If
            Host = CStr(GetTagValue("IP", ConfigFile))
            userName = CStr(GetTagValue("username", ConfigFile))
            pass = CStr(GetTagValue("pass", ConfigFile))
            ' Implicit conversion: a missing ssl element gives False, while a non-boolean string
            ' throws and ends the process through the Catch.
            enableSSL = GetTagValue("ssl", ConfigFile)
            internalSenderEmailAddress = AutoEngine.GetSetting("internalSenderEmailAddress")
            ' robotEmailAddress takes its value from the externalSenderEmailAddress setting.
            robotEmailAddress = AutoEngine.GetSetting("externalSenderEmailAddress")
            Title = AutoEngine.GetSetting("Self_Allow_Email_Subject")
            Body = AutoEngine.GetSetting("Self_Allow_Email_Body")
            ' A missing value counts as False, as in HtmlTypeIsNeeded. Any other value that is not
            ' a boolean string makes CBool throw, and the Catch turns that into a process exit.
            UseHtmlFormatInBody = CBool(If(AutoEngine.GetSetting("Self_Allow_Email_IsHtmlBody"), "False"))

            ' insertCredential starts True and becomes False only when EmailSetting.xml supplies a
            ' non-empty username.
            If userName <> "" Then
                insertCredential = False
            End If
        Catch ex As Exception
            FlowThis("Can not Find Config File Or Some Values IS wrong :" & ex.Message)
            End
        End Try

        ' This call sits outside both Try blocks here, so its exceptions reach RunEngine's Catch,
        ' which also ends the process.
        Smpt = EmailNotification.createSMTP(Host, Port, enableSSL, insertCredential, userName, pass)

        '  This WAy send Email
        Try
            Dim mailobject As Net.Mail.MailMessage = EmailNotification.generateMailMessage(internalSenderEmailAddress, robotEmailAddress, Title, Body, AttachmentFileAbsolutePath, EmbeddedFileInBody, BodyFilePath, UseHtmlFormatInBody)
            Try
                ' Only SmtpException is caught around Send. Other exception types pass both Catch
                ' blocks and are handled by RunEngine.
                Smpt.Send(mailobject)

                mailobject.Dispose()

            Catch ex As Net.Mail.SmtpException
                FlowThis("We Can not Send Email " & ex.Message)

                mailobject.Dispose()

                End
            End Try
        Catch ex As Net.Mail.SmtpException

            FlowThis("We Can not Send Email " & ex.Message)

            End

        End Try

    End Sub
End Class
End Namespace
