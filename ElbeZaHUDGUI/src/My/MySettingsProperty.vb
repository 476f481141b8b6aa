Namespace My

    ''' <summary>
    ''' My.Settings of the HUD screens: the simplified GFE window's size, state and position.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ElbeZa.HUD.GUI.My.MySettings
            Get
                Return Global.ElbeZa.HUD.GUI.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
