Namespace My
    ''' <summary>My.Settings: the settings class of MySettings.Designer.vb.</summary>
    Friend Module MySettingsProperty
        ''' <summary>
        ''' Exposes MySettings.Default through the My.Settings shorthand; the property keeps no
        ''' state of its own and builds nothing.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.ElbeZa.SupportAZ.GUI.Controls.My.MySettings
            Get
                Return Global.ElbeZa.SupportAZ.GUI.Controls.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
