Namespace My

    'The user settings that Form1 reads on start and writes when it loses focus.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        'Saves the settings when the program ends, as SaveMySettingsOnExit asks.
        Private Shared addedHandler As Boolean

        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                    addedHandler = True
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property comm() As String
            Get
                Return CType(Me("comm"), String)
            End Get
            Set(value As String)
                Me("comm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("115200")> _
        Public Property baud() As String
            Get
                Return CType(Me("baud"), String)
            End Get
            Set(value As String)
                Me("baud") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("115200")> _
        Public Property baudFlash() As String
            Get
                Return CType(Me("baudFlash"), String)
            End Get
            Set(value As String)
                Me("baudFlash") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property mot() As String
            Get
                Return CType(Me("mot"), String)
            End Get
            Set(value As String)
                Me("mot") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property echo() As Boolean
            Get
                Return CType(Me("echo"), Boolean)
            End Get
            Set(value As Boolean)
                Me("echo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property crlf() As Boolean
            Get
                Return CType(Me("crlf"), Boolean)
            End Get
            Set(value As Boolean)
                Me("crlf") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property skipFont() As Boolean
            Get
                Return CType(Me("skipFont"), Boolean)
            End Get
            Set(value As Boolean)
                Me("skipFont") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.TP2D_Flash_win7.My.MySettings
            Get
                Return Global.TP2D_Flash_win7.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
