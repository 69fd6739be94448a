Namespace My

    'Instellingen van de gebruiker, gewijzigd in Opties en bewaard met My.Settings.Save().
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("20")> _
        Public Property factor() As Integer
            Get
                Return CType(Me("factor"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("factor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("19")> _
        Public Property kolommen() As Integer
            Get
                Return CType(Me("kolommen"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("kolommen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("19")> _
        Public Property rijen() As Integer
            Get
                Return CType(Me("rijen"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("rijen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property grootte() As Integer
            Get
                Return CType(Me("grootte"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("grootte") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property vorm_cirkel() As Boolean
            Get
                Return CType(Me("vorm_cirkel"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("vorm_cirkel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("cursor_s_r")> _
        Public Property cursor() As String
            Get
                Return CType(Me("cursor"), String)
            End Get
            Set(ByVal value As String)
                Me("cursor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property mededelingen() As Boolean
            Get
                Return CType(Me("mededelingen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("mededelingen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property geluid() As Boolean
            Get
                Return CType(Me("geluid"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("geluid") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Labyrint.My.MySettings
            Get
                Return Global.Labyrint.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
