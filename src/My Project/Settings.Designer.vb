Namespace My

    'The user settings of Settings.settings, saved when the application shuts down.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)
        Private Shared addedHandler As Boolean

        Private Shared Sub AutoSaveSettings(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                    addedHandler = True
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("KGS")> _
        Public Property Unit() As String
            Get
                Return CType(Me("Unit"), String)
            End Get
            Set(ByVal value As String)
                Me("Unit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("FSX")> _
        Public Property FS() As String
            Get
                Return CType(Me("FS"), String)
            End Get
            Set(ByVal value As String)
                Me("FS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("USD")> _
        Public Property Currency() As String
            Get
                Return CType(Me("Currency"), String)
            End Get
            Set(ByVal value As String)
                Me("Currency") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Anna_Loadmanager.My.MySettings
            Get
                Return Global.Anna_Loadmanager.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
