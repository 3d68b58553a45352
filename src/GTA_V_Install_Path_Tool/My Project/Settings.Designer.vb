Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property FirstStart() As Boolean
            Get
                Return CType(Me("FirstStart"), Boolean)
            End Get
            Set
                Me("FirstStart") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2")>
        Public Property number() As String
            Get
                Return CType(Me("number"), String)
            End Get
            Set
                Me("number") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property LaunchEnabled() As Boolean
            Get
                Return CType(Me("LaunchEnabled"), Boolean)
            End Get
            Set
                Me("LaunchEnabled") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SaveToolPosition() As Boolean
            Get
                Return CType(Me("SaveToolPosition"), Boolean)
            End Get
            Set
                Me("SaveToolPosition") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property closetool() As Boolean
            Get
                Return CType(Me("closetool"), Boolean)
            End Get
            Set
                Me("closetool") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LocationX() As Integer
            Get
                Return CType(Me("LocationX"), Integer)
            End Get
            Set
                Me("LocationX") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LocationY() As Integer
            Get
                Return CType(Me("LocationY"), Integer)
            End Get
            Set
                Me("LocationY") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("249")>
        Public Property toolsize() As Integer
            Get
                Return CType(Me("toolsize"), Integer)
            End Get
            Set
                Me("toolsize") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
