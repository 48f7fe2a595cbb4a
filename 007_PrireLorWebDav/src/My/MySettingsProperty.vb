Namespace My

    ''' <summary>
    ''' My.Settings: the part's settings, read by MySettings' save on exit.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.PrireLor.WebDav.My.MySettings
            Get
                Return Global.PrireLor.WebDav.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
