Namespace My

    'User-scoped settings that frmMain reads and frmOptions writes.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property RunOnStartUp() As Boolean
            Get
                Return CType(Me("RunOnStartUp"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("RunOnStartUp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Min2Tray() As Boolean
            Get
                Return CType(Me("Min2Tray"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Min2Tray") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ShowTrayIcon() As Boolean
            Get
                Return CType(Me("ShowTrayIcon"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowTrayIcon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property dClick2Show() As Boolean
            Get
                Return CType(Me("dClick2Show"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("dClick2Show") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Tab() As Boolean
            Get
                Return CType(Me("Tab"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Tab") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Shift() As Boolean
            Get
                Return CType(Me("Shift"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Shift") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Ctrl() As Boolean
            Get
                Return CType(Me("Ctrl"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Ctrl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("PrtScr")> _
        Public Property Key() As String
            Get
                Return CType(Me("Key"), String)
            End Get
            Set(ByVal value As String)
                Me("Key") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property QCPosition() As Integer
            Get
                Return CType(Me("QCPosition"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QCPosition") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.SSCapture.My.MySettings
            Get
                Return Global.SSCapture.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
