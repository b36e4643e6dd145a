Namespace My

    'The company details that InitializeCompanyInformation reads.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Example Softworks")> _
        Public ReadOnly Property Author() As String
            Get
                Return CType(Me("Author"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("(555) 010-0100")> _
        Public ReadOnly Property Phone() As String
            Get
                Return CType(Me("Phone"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.example.com")> _
        Public ReadOnly Property Website() As String
            Get
                Return CType(Me("Website"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100 Main Street")> _
        Public ReadOnly Property Address1() As String
            Get
                Return CType(Me("Address1"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Springfield, ST 00000")> _
        Public ReadOnly Property Address2() As String
            Get
                Return CType(Me("Address2"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public ReadOnly Property Address3() As String
            Get
                Return CType(Me("Address3"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.projWorldAlarmClock.My.MySettings
            Get
                Return Global.projWorldAlarmClock.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
