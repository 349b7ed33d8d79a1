Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As New MySettings

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Name() As String
            Get
                Return CType(Me("Name"), String)
            End Get
            Set(value As String)
                Me("Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property EMail() As String
            Get
                Return CType(Me("EMail"), String)
            End Get
            Set(value As String)
                Me("EMail") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Pass() As String
            Get
                Return CType(Me("Pass"), String)
            End Get
            Set(value As String)
                Me("Pass") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.VMail.My.MySettings
            Get
                Return Global.VMail.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
