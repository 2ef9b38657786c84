Namespace My

    ''' <summary>
    ''' The program's settings are the library's: My.Settings returns garreDex's MySettings.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.APIExample.garreDex.My.MySettings
            Get
                Return Global.APIExample.garreDex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
