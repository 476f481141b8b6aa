Namespace My
    ''' <summary>The GUI's user settings (none are stored yet; frmTimer saves them).</summary>
    Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' The one shared instance is wrapped by ApplicationSettingsBase.Synchronized, so threads
        ''' can read and write it safely, and it is made when the class is first used.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
    End Class

    Friend Module MySettingsProperty
        ''' <summary>
        ''' My.Settings resolves here to that same shared instance, so every caller reads and saves
        ''' one object.
        ''' </summary>
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
