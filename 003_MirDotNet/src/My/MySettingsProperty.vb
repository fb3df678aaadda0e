Namespace My

    ''' <summary>
    ''' The My.Settings entry that MySettings.Designer.vb saves through.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        ''' <summary>
        ''' Settings keeps no state of its own; each access returns whatever MySettings.Default
        ''' returns, so My.Settings and MySettings.Default reach the same settings.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.MirDotNet.My.MySettings
            Get
                Return Global.MirDotNet.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
