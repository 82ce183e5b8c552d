Namespace My

<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module MySettingsProperty

    Friend ReadOnly Property Settings() As Global.RalvaLia.My.MySettings
        Get
        Return My.MySettings.Default
        End Get
    End Property

End Module

End Namespace
