Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        'Saves the settings as the program shuts down, when My.Application asks for it.
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                SyncLock addedHandlerLockObject
                    If Not addedHandler Then
                        AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                        addedHandler = True
                    End If
                End SyncLock
                Return defaultInstance
            End Get
        End Property

        'Refresh interval of the monitor in milliseconds, at least 1.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("400")> _
        Public Property CPUTimer() As Integer
            Get
                Return CType(Me("CPUTimer"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CPUTimer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoCheckWebUpdate() As Boolean
            Get
                Return CType(Me("AutoCheckWebUpdate"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoCheckWebUpdate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property UseBeta() As Boolean
            Get
                Return CType(Me("UseBeta"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UseBeta") = value
            End Set
        End Property

        'When the last update check read the version file; the old default lets the first check run.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")> _
        Public Property LastCheckIn() As Date
            Get
                Return CType(Me("LastCheckIn"), Date)
            End Get
            Set(ByVal value As Date)
                Me("LastCheckIn") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global._2CPU_Monitor.My.MySettings
            Get
                Return Global._2CPU_Monitor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
