Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The program's user settings (user scope), read and saved through My.Settings.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ComPort() As String
            Get
                Return CType(Me("ComPort"), String)
            End Get
            Set(ByVal value As String)
                Me("ComPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ComPortGPS() As String
            Get
                Return CType(Me("ComPortGPS"), String)
            End Get
            Set(ByVal value As String)
                Me("ComPortGPS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DemoMode() As String
            Get
                Return CType(Me("DemoMode"), String)
            End Get
            Set(ByVal value As String)
                Me("DemoMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ExtraFolderJson() As String
            Get
                Return CType(Me("ExtraFolderJson"), String)
            End Get
            Set(ByVal value As String)
                Me("ExtraFolderJson") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ExtraFolderShapShot() As String
            Get
                Return CType(Me("ExtraFolderShapShot"), String)
            End Get
            Set(ByVal value As String)
                Me("ExtraFolderShapShot") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PollingInterval() As String
            Get
                Return CType(Me("PollingInterval"), String)
            End Get
            Set(ByVal value As String)
                Me("PollingInterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property QuaneTo() As String
            Get
                Return CType(Me("QuaneTo"), String)
            End Get
            Set(ByVal value As String)
                Me("QuaneTo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RootFolder() As String
            Get
                Return CType(Me("RootFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("RootFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property IsUpgraded() As Boolean
            Get
                Return CType(Me("IsUpgraded"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsUpgraded") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property IsAutoAdjustGPS() As Integer
            Get
                Return CType(Me("IsAutoAdjustGPS"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IsAutoAdjustGPS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property IsAutoAdjustKestrel() As Integer
            Get
                Return CType(Me("IsAutoAdjustKestrel"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IsAutoAdjustKestrel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property IsAutoBoot() As Integer
            Get
                Return CType(Me("IsAutoBoot"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IsAutoBoot") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property IsAutoOpen() As Integer
            Get
                Return CType(Me("IsAutoOpen"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IsAutoOpen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property IsAutoSaveImg() As Integer
            Get
                Return CType(Me("IsAutoSaveImg"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IsAutoSaveImg") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property IsAutoSaveJson() As Integer
            Get
                Return CType(Me("IsAutoSaveJson"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IsAutoSaveJson") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property IsDispGps() As Integer
            Get
                Return CType(Me("IsDispGps"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IsDispGps") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property IsRecordWithPCClock() As Integer
            Get
                Return CType(Me("IsRecordWithPCClock"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IsRecordWithPCClock") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WindDirLabel() As Integer
            Get
                Return CType(Me("WindDirLabel"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WindDirLabel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WindDirPic() As Integer
            Get
                Return CType(Me("WindDirPic"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WindDirPic") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.EnviroMonitor.My.MySettings
            Get
                Return Global.EnviroMonitor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
