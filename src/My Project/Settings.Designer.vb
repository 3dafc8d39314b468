Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property memXpos() As Integer
            Get
                Return CType(Me("memXpos"), Integer)
            End Get
            Set(value As Integer)
                Me("memXpos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property memItemSprite() As Integer
            Get
                Return CType(Me("memItemSprite"), Integer)
            End Get
            Set(value As Integer)
                Me("memItemSprite") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property memOffsetX() As Integer
            Get
                Return CType(Me("memOffsetX"), Integer)
            End Get
            Set(value As Integer)
                Me("memOffsetX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property memOffsetY() As String
            Get
                Return CType(Me("memOffsetY"), String)
            End Get
            Set(value As String)
                Me("memOffsetY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property radius() As Integer
            Get
                Return CType(Me("radius"), Integer)
            End Get
            Set(value As Integer)
                Me("radius") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property useWhitelist() As Boolean
            Get
                Return CType(Me("useWhitelist"), Boolean)
            End Get
            Set(value As Boolean)
                Me("useWhitelist") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property topMost() As Boolean
            Get
                Return CType(Me("topMost"), Boolean)
            End Get
            Set(value As Boolean)
                Me("topMost") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property whitelist() As String
            Get
                Return CType(Me("whitelist"), String)
            End Get
            Set(value As String)
                Me("whitelist") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.DropScanner.My.MySettings
            Get
                Return Global.DropScanner.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
