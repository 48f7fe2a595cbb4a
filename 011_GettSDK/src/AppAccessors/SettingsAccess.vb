' Exposes the SDK's default MySettings instance through a module-level Settings property, so other
' code can read settings without qualifying the My namespace.
Imports GettSDK
Namespace Global.AppAccessors
<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module SettingsAccess
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
    Friend ReadOnly Property Settings() As Global.GettSDK.My.MySettings
        Get
            Return Global.GettSDK.My.MySettings.Default
        End Get
    End Property

End Module
End Namespace
