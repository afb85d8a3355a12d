Option Strict On
Option Explicit On

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        ''' <summary>
        ''' HideModuleName lets callers write My.Settings, and each read returns the same shared
        ''' default settings instance.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.CollectAsst8.My.MySettings
            Get
                Return Global.CollectAsst8.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
