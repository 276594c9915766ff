Namespace My

    'User-scoped settings of the client; My.Settings.Save keeps them for the next start.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property folder() As String
            Get
                Return CType(Me("folder"), String)
            End Get
            Set(ByVal value As String)
                Me("folder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property uploadkey() As String
            Get
                Return CType(Me("uploadkey"), String)
            End Get
            Set(ByVal value As String)
                Me("uploadkey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property clientid() As String
            Get
                Return CType(Me("clientid"), String)
            End Get
            Set(ByVal value As String)
                Me("clientid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property imgsaveto() As String
            Get
                Return CType(Me("imgsaveto"), String)
            End Get
            Set(ByVal value As String)
                Me("imgsaveto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("av")> _
        Public Property options_profile() As String
            Get
                Return CType(Me("options_profile"), String)
            End Get
            Set(ByVal value As String)
                Me("options_profile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("85")> _
        Public Property options_screenshot_quality() As Integer
            Get
                Return CType(Me("options_screenshot_quality"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("options_screenshot_quality") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property options_mc() As Boolean
            Get
                Return CType(Me("options_mc"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("options_mc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property options_cc() As Boolean
            Get
                Return CType(Me("options_cc"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("options_cc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property options_other() As Boolean
            Get
                Return CType(Me("options_other"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("options_other") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property options_alternative_capture() As Boolean
            Get
                Return CType(Me("options_alternative_capture"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("options_alternative_capture") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property options_select() As Boolean
            Get
                Return CType(Me("options_select"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("options_select") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property options_replay() As Boolean
            Get
                Return CType(Me("options_replay"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("options_replay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property options_rr() As Boolean
            Get
                Return CType(Me("options_rr"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("options_rr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property options_ur() As Boolean
            Get
                Return CType(Me("options_ur"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("options_ur") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ValdaTor.My.MySettings
            Get
                Return Global.ValdaTor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
