Namespace My
    ''' <summary>Web service addresses of the Divorce Financials key library; they point at this machine.</summary>
    Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the one shared instance so that access from several threads is
        ''' serialized; every caller reaches it through Default.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' The value is looked up in the application configuration under the property name, falling
        ''' back to the attribute's default URL when no entry exists; being application scoped, it
        ''' cannot be changed at run time.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8573/ProductUpdate/ProductUpdate.asmx")> _
        Public ReadOnly Property EasyDF_wsProductUpdate_ProductUpdate() As String
            Get
                ' The indexer returns Object, so it is cast to String; clsMain.UpdateService
                ' copies it into the proxy's Url.
                Return CType(Me("EasyDF_wsProductUpdate_ProductUpdate"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8573/ProductCodeActivation/ActivateCode.asmx")> _
        Public ReadOnly Property EasyDF_wsPCA_ActivateCode() As String
            Get
                ' clsMain.ActivationService assigns this to the activation proxy's Url on every
                ' call.
                Return CType(Me("EasyDF_wsPCA_ActivateCode"), String)
            End Get
        End Property
    End Class

    Friend Module MySettingsProperty
        ''' <summary>
        ''' My.Settings resolves to this, a shortcut to MySettings.Default.
        ''' </summary>
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
