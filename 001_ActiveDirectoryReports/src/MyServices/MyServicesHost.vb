Namespace MyServices
''' <summary>
''' The program's own "My": the one application object and the default instances of its forms.
''' </summary>
Friend Module MyServicesHost

    Private _application As ReportBuilderApp.StartupApplication
    Private ReadOnly _forms As New HostForms

    Friend ReadOnly Property Application As ReportBuilderApp.StartupApplication
        Get
            ' The application object is created on the first read of Application, not at module
            ' load; every later read returns that same instance.
            If _application Is Nothing Then _application = New ReportBuilderApp.StartupApplication()
            Return _application
        End Get
    End Property

    Friend ReadOnly Property Forms As HostForms
        Get
            Return _forms
        End Get
    End Property

    ''' <summary>
    ''' HostForms keeps no forms of its own: each property hands back the form from My.Forms, so
    ''' MainUI and My.Forms.MainForm are the same object.
    ''' </summary>
    Friend Class HostForms

        Public ReadOnly Property MainUI As ActiveDirectoryReports.MainForm
            Get
                Return My.Forms.MainForm
            End Get
        End Property

        Public ReadOnly Property AttributeManager As ActiveDirectoryReports.AttributeManager
            Get
                Return My.Forms.AttributeManager
            End Get
        End Property

    End Class

End Module
End Namespace
