Namespace AlriTro
Module Program

    ''' <summary>
    ''' AlriTro.exe &lt;settings name&gt;: runs the report that Config\&lt;name&gt;.xml describes.
    ''' </summary>
    Sub Main(ByVal args As String())
        Dim settingsName As String = ""
        If args.Length > 0 Then settingsName = args(0)
        Dim engine As New ScheduleAutomation()
        engine.RunEngine(settingsName)
    End Sub

End Module
End Namespace
