Namespace My
    ' My.Settings: hands out the one MySettings instance.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        ''' <summary>
        ''' Each read returns MySettings.Default, so every caller of My.Settings works on the same
        ''' settings object rather than a new one.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.lecteur_média_update.My.MySettings
            Get
                Return Global.lecteur_média_update.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
