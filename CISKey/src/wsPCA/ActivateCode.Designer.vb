Option Strict Off
Option Explicit On

Namespace wsPCA
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ActivateCodeSoap", [Namespace]:="http://valdalor-usa.info/ProductCodeActivation")>  _
Public Class ActivateCode
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Private DownloadCodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetClientIDOperationCompleted As System.Threading.SendOrPostCallback
    
    Private authHeaderValueField As AuthHeader
    
    Private GetRenewalCodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.CISKey_wsPCA_ActivateCode
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    Public Property AuthHeaderValue() As AuthHeader
        Get
            Return Me.authHeaderValueField
        End Get
        Set
            Me.authHeaderValueField = value
        End Set
    End Property
    
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    Public Event DownloadCodeCompleted As DownloadCodeCompletedEventHandler
    
    Public Event GetClientIDCompleted As GetClientIDCompletedEventHandler
    
    Public Event GetRenewalCodeCompleted As GetRenewalCodeCompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://valdalor-usa.info/ProductCodeActivation/DownloadCode", RequestNamespace:="http://valdalor-usa.info/ProductCodeActivation", ResponseNamespace:="http://valdalor-usa.info/ProductCodeActivation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DownloadCode(ByVal clientID As String, ByVal Product As ValdaLorProductLine) As ProductCode
        Dim results() As Object = Me.Invoke("DownloadCode", New Object() {clientID, Product})
        Return CType(results(0),ProductCode)
    End Function
    
    Public Overloads Sub DownloadCodeAsync(ByVal clientID As String, ByVal Product As ValdaLorProductLine)
        Me.DownloadCodeAsync(clientID, Product, Nothing)
    End Sub
    
    Public Overloads Sub DownloadCodeAsync(ByVal clientID As String, ByVal Product As ValdaLorProductLine, ByVal userState As Object)
        If (Me.DownloadCodeOperationCompleted Is Nothing) Then
            Me.DownloadCodeOperationCompleted = AddressOf Me.OnDownloadCodeOperationCompleted
        End If
        Me.InvokeAsync("DownloadCode", New Object() {clientID, Product}, Me.DownloadCodeOperationCompleted, userState)
    End Sub
    
    Private Sub OnDownloadCodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.DownloadCodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DownloadCodeCompleted(Me, New DownloadCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://valdalor-usa.info/ProductCodeActivation/GetClientID", RequestNamespace:="http://valdalor-usa.info/ProductCodeActivation", ResponseNamespace:="http://valdalor-usa.info/ProductCodeActivation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetClientID(ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String, ByVal Product As ValdaLorProductLine) As String
        Dim results() As Object = Me.Invoke("GetClientID", New Object() {Owner, Serialnum, KeyValue, Product})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetClientIDAsync(ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String, ByVal Product As ValdaLorProductLine)
        Me.GetClientIDAsync(Owner, Serialnum, KeyValue, Product, Nothing)
    End Sub
    
    Public Overloads Sub GetClientIDAsync(ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String, ByVal Product As ValdaLorProductLine, ByVal userState As Object)
        If (Me.GetClientIDOperationCompleted Is Nothing) Then
            Me.GetClientIDOperationCompleted = AddressOf Me.OnGetClientIDOperationCompleted
        End If
        Me.InvokeAsync("GetClientID", New Object() {Owner, Serialnum, KeyValue, Product}, Me.GetClientIDOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetClientIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetClientIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetClientIDCompleted(Me, New GetClientIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://valdalor-usa.info/ProductCodeActivation/GetRenewalCode", RequestNamespace:="http://valdalor-usa.info/ProductCodeActivation", ResponseNamespace:="http://valdalor-usa.info/ProductCodeActivation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
    Public Function GetRenewalCode(ByVal CurrentCode As String, ByVal Product As ValdaLorProductLine) As String
        Dim results() As Object = Me.Invoke("GetRenewalCode", New Object() {CurrentCode, Product})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetRenewalCodeAsync(ByVal CurrentCode As String, ByVal Product As ValdaLorProductLine)
        Me.GetRenewalCodeAsync(CurrentCode, Product, Nothing)
    End Sub
    
    Public Overloads Sub GetRenewalCodeAsync(ByVal CurrentCode As String, ByVal Product As ValdaLorProductLine, ByVal userState As Object)
        If (Me.GetRenewalCodeOperationCompleted Is Nothing) Then
            Me.GetRenewalCodeOperationCompleted = AddressOf Me.OnGetRenewalCodeOperationCompleted
        End If
        Me.InvokeAsync("GetRenewalCode", New Object() {CurrentCode, Product}, Me.GetRenewalCodeOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetRenewalCodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetRenewalCodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetRenewalCodeCompleted(Me, New GetRenewalCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://valdalor-usa.info/ProductCodeActivation"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://valdalor-usa.info/ProductCodeActivation", IsNullable:=false)>  _
Public Class AuthHeader
    Inherits System.Web.Services.Protocols.SoapHeader
    
    Private userNameField As String
    
    Private pwdField As String
    
    Private anyAttrField() As System.Xml.XmlAttribute
    
    Public Property UserName() As String
        Get
            Return Me.userNameField
        End Get
        Set
            Me.userNameField = value
        End Set
    End Property
    
    Public Property Pwd() As String
        Get
            Return Me.pwdField
        End Get
        Set
            Me.pwdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
    Public Property AnyAttr() As System.Xml.XmlAttribute()
        Get
            Return Me.anyAttrField
        End Get
        Set
            Me.anyAttrField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://valdalor-usa.info/ProductCodeActivation")>  _
Public Class ProductCode
    
    Private ownerNameField As String
    
    Private serialNumField As String
    
    Private productKeyField As String
    
    Private no_of_DownloadsField As Integer
    
    Private statusField As String
    
    Public Property OwnerName() As String
        Get
            Return Me.ownerNameField
        End Get
        Set
            Me.ownerNameField = value
        End Set
    End Property
    
    Public Property SerialNum() As String
        Get
            Return Me.serialNumField
        End Get
        Set
            Me.serialNumField = value
        End Set
    End Property
    
    Public Property ProductKey() As String
        Get
            Return Me.productKeyField
        End Get
        Set
            Me.productKeyField = value
        End Set
    End Property
    
    Public Property No_of_Downloads() As Integer
        Get
            Return Me.no_of_DownloadsField
        End Get
        Set
            Me.no_of_DownloadsField = value
        End Set
    End Property
    
    Public Property Status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DownloadCodeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As ProductCode
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),ProductCode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetClientIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetRenewalCodeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class
End Namespace
