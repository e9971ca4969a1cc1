Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Strings

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Strings", GetType(Strings).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  The failure item of the picker's action result list, as that list holds it.
        '''</summary>
        Friend ReadOnly Property Failure() As String
            Get
                Return ResourceManager.GetString("Failure")
            End Get
        End Property

        '''<summary>
        '''  The success item of the picker's action result list, as that list holds it.
        '''</summary>
        Friend ReadOnly Property Successful() As String
            Get
                Return ResourceManager.GetString("Successful")
            End Get
        End Property

        Friend ReadOnly Property OK() As String
            Get
                Return ResourceManager.GetString("OK")
            End Get
        End Property

        Friend ReadOnly Property MicrosoftSansSerif() As String
            Get
                Return ResourceManager.GetString("MicrosoftSansSerif")
            End Get
        End Property

        Friend ReadOnly Property AuditLogOptions() As String
            Get
                Return ResourceManager.GetString("AuditLogOptions")
            End Get
        End Property
    End Module
End Namespace
