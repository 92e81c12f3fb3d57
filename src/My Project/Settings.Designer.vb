Namespace My

    ''' <summary>
    ''' The settings that the two forms read at Load and write when they close. The defaults give
    ''' the designer's first layout: both cameras, 160x120, stacked with TO on top, and the 自動
    ''' interval.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        ''' <summary>
        ''' Saves the settings when the application shuts down, where My.MyApplication asks for it.
        ''' </summary>
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property CamSW() As Integer
            Get
                Return CType(Me("CamSW"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CamSW") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property WinSize() As Integer
            Get
                Return CType(Me("WinSize"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WinSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("6")> _
        Public Property TimerSW() As Integer
            Get
                Return CType(Me("TimerSW"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TimerSW") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinOpacity() As Integer
            Get
                Return CType(Me("WinOpacity"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WinOpacity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinLocateX() As Integer
            Get
                Return CType(Me("WinLocateX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WinLocateX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinLocateY() As Integer
            Get
                Return CType(Me("WinLocateY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WinLocateY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WeatherOpacity() As Integer
            Get
                Return CType(Me("WeatherOpacity"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WeatherOpacity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WeatherWinX() As Integer
            Get
                Return CType(Me("WeatherWinX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WeatherWinX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WeatherWinY() As Integer
            Get
                Return CType(Me("WeatherWinY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WeatherWinY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WinPos() As Boolean
            Get
                Return CType(Me("WinPos"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WinPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WinShape() As Boolean
            Get
                Return CType(Me("WinShape"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WinShape") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WinTopMost() As Boolean
            Get
                Return CType(Me("WinTopMost"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WinTopMost") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MouseMode() As Boolean
            Get
                Return CType(Me("MouseMode"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MouseMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WeatherSW() As Boolean
            Get
                Return CType(Me("WeatherSW"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WeatherSW") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WeatherTopMost() As Boolean
            Get
                Return CType(Me("WeatherTopMost"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WeatherTopMost") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WeatherWeekEnd() As Boolean
            Get
                Return CType(Me("WeatherWeekEnd"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WeatherWeekEnd") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.IkedaMonitor.My.MySettings
            Get
                Return Global.IkedaMonitor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
