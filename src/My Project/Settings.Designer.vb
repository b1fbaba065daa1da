'------------------------------------------------------------------------------
' My.Settings: the window size that frmMain reads on load and saves on closing (Settings.settings).
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My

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
         Global.System.Configuration.DefaultSettingValueAttribute("600")> _
        Public Property form_Width() As Integer
            Get
                Return CType(Me("form_Width"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("form_Width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("450")> _
        Public Property form_Height() As Integer
            Get
                Return CType(Me("form_Height"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("form_Height") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Belmevel.My.MySettings
            Get
                Return Global.Belmevel.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
