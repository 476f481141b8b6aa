Namespace My

    ''' <summary>
    ''' The web-service addresses of HUDKey. They point at this machine, where the product-update
    ''' replacement answers (the activation service always refuses).
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8573/ProductUpdate/ProductUpdate.asmx")> _
        Public ReadOnly Property HUDKey_wsProductUpdate_ProductUpdate() As String
            Get
                Return CType(Me("HUDKey_wsProductUpdate_ProductUpdate"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8573/ProductCodeActivation/ActivateCode.asmx")> _
        Public ReadOnly Property HUDKey_wsPCA_ActivateCode() As String
            Get
                Return CType(Me("HUDKey_wsPCA_ActivateCode"), String)
            End Get
        End Property
    End Class
End Namespace
