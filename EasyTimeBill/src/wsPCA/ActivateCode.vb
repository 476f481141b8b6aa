' Wraps a SOAP product-code activation service as a client proxy, plus the header, data and
' event-argument types that travel with it. Each operation can run in two ways. Synchronously,
' through Invoke, which hands back element 0 of the results array. Asynchronously, through
' InvokeAsync, which later calls a private completion handler; that handler repackages the outcome
' into an operation-specific event-args object and raises the matching public event. The Url and
' UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly flag, so that
' pointing the proxy away from a local endpoint drops default credentials only when the caller
' never chose them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsPCA
    
    <System.Web.Services.WebServiceBindingAttribute(Name:="ActivateCodeSoap", [Namespace]:="http://services.example/ProductCodeActivation"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActivateCode
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private DownloadCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClientIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backing store for the SOAP header that the SoapHeaderAttribute on GetRenewalCode names,
        ''' so it must be filled before that call.
        ''' </summary>
        Private authHeaderValueField As AuthHeader
        
        Private GetRenewalCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the constructor found a
        ''' non-local URL; while False, the Url setter may switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url property runs its credential check before the
            ' local-endpoint test below.
            Me.Url = Global.EasyTimeBill.My.MySettings.Default.EasyETB_wsPCA_ActivateCode
            ' A localhost endpoint on port 1024 or above gets default credentials automatically;
            ' the flag stays False so a later move to a remote URL can undo this.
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
                ' Setting this marks the choice as explicit, and after that the Url setter never
                ' overrides it.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event DownloadCodeCompleted As DownloadCodeCompletedEventHandler
        
        Public Event GetClientIDCompleted As GetClientIDCompletedEventHandler
        
        Public Event GetRenewalCodeCompleted As GetRenewalCodeCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/ProductCodeActivation/DownloadCode", RequestNamespace:="http://services.example/ProductCodeActivation", ResponseNamespace:="http://services.example/ProductCodeActivation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadCode(ByVal clientID As String, ByVal Product As ValdaLorProductLine) As ProductCode
            ' Invoke sends the arguments in this order as the wrapped request, and the return
            ' value comes back as element 0 of the results array.
            Dim results() As Object = Me.Invoke("DownloadCode", New Object() {clientID, Product})
            Return CType(results(0),ProductCode)
        End Function
        
        Public Overloads Sub DownloadCodeAsync(ByVal clientID As String, ByVal Product As ValdaLorProductLine)
            Me.DownloadCodeAsync(clientID, Product, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState passed here reaches the completion event unchanged and is the key that
        ''' CancelAsync uses to cancel this call.
        ''' </summary>
        Public Overloads Sub DownloadCodeAsync(ByVal clientID As String, ByVal Product As ValdaLorProductLine, ByVal userState As Object)
            ' The completion delegate is created on the first call and then reused for later
            ' calls.
            If (Me.DownloadCodeOperationCompleted Is Nothing) Then
                Me.DownloadCodeOperationCompleted = AddressOf Me.OnDownloadCodeOperationCompleted
            End If
            Me.InvokeAsync("DownloadCode", New Object() {clientID, Product}, Me.DownloadCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes; if no handler is attached to DownloadCodeCompleted, the
        ''' outcome is dropped.
        ''' </summary>
        Private Sub OnDownloadCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through rather than thrown here, so a failure
                ' shows up only when a handler reads Result.
                RaiseEvent DownloadCodeCompleted(Me, New DownloadCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/ProductCodeActivation/GetClientID", RequestNamespace:="http://services.example/ProductCodeActivation", ResponseNamespace:="http://services.example/ProductCodeActivation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClientID(ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String, ByVal Product As ValdaLorProductLine) As String
            ' The four arguments go in declaration order; the service's reply string comes back as
            ' element 0 of the results array.
            Dim results() As Object = Me.Invoke("GetClientID", New Object() {Owner, Serialnum, KeyValue, Product})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetClientIDAsync(ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String, ByVal Product As ValdaLorProductLine)
            Me.GetClientIDAsync(Owner, Serialnum, KeyValue, Product, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate and userState pattern as DownloadCodeAsync.
        ''' </summary>
        Public Overloads Sub GetClientIDAsync(ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String, ByVal Product As ValdaLorProductLine, ByVal userState As Object)
            If (Me.GetClientIDOperationCompleted Is Nothing) Then
                Me.GetClientIDOperationCompleted = AddressOf Me.OnGetClientIDOperationCompleted
            End If
            Me.InvokeAsync("GetClientID", New Object() {Owner, Serialnum, KeyValue, Product}, Me.GetClientIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetClientIDCompleted only when a handler is attached; the arg is the
        ''' InvokeCompletedEventArgs built by InvokeAsync.
        ''' </summary>
        Private Sub OnGetClientIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClientIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClientIDCompleted(Me, New GetClientIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SoapHeaderAttribute sends the current AuthHeaderValue with this operation; if that
        ''' property is left as Nothing, no header is built from it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://services.example/ProductCodeActivation/GetRenewalCode", RequestNamespace:="http://services.example/ProductCodeActivation", ResponseNamespace:="http://services.example/ProductCodeActivation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRenewalCode(ByVal CurrentCode As String, ByVal Product As ValdaLorProductLine) As String
            ' Only this operation carries the AuthHeader; DownloadCode and GetClientID send no
            ' header.
            Dim results() As Object = Me.Invoke("GetRenewalCode", New Object() {CurrentCode, Product})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRenewalCodeAsync(ByVal CurrentCode As String, ByVal Product As ValdaLorProductLine)
            Me.GetRenewalCodeAsync(CurrentCode, Product, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the renewal request without blocking; the result arrives later through
        ''' GetRenewalCodeCompleted.
        ''' </summary>
        Public Overloads Sub GetRenewalCodeAsync(ByVal CurrentCode As String, ByVal Product As ValdaLorProductLine, ByVal userState As Object)
            If (Me.GetRenewalCodeOperationCompleted Is Nothing) Then
                Me.GetRenewalCodeOperationCompleted = AddressOf Me.OnGetRenewalCodeOperationCompleted
            End If
            Me.InvokeAsync("GetRenewalCode", New Object() {CurrentCode, Product}, Me.GetRenewalCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the other completion handlers, wrapping the results, error, cancel flag and
        ''' userState for GetRenewalCodeCompleted.
        ''' </summary>
        Private Sub OnGetRenewalCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRenewalCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRenewalCodeCompleted(Me, New GetRenewalCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with this same userState object.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://services.example/ProductCodeActivation"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://services.example/ProductCodeActivation", IsNullable:=false)>  _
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
        
        ''' <summary>
        ''' XmlAnyAttribute gathers any XML attributes on the header element that match no other
        ''' property, and writes them back when the header is serialized.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://services.example/ProductCodeActivation")>  _
    Public Class ProductCode
        
        Private ownerNameField As String
        
        Private serialNumField As String
        
        Private productKeyField As String
        
        ''' <summary>
        ''' Integer, so an element missing from the response leaves this at 0 rather than Nothing.
        ''' </summary>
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
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DownloadCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws if the call failed or was cancelled, so check Error and
        ''' Cancelled before reading Result.
        ''' </summary>
        Public ReadOnly Property Result() As ProductCode
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the ProductCode that DownloadCode would have returned
                ' synchronously.
                Return CType(Me.results(0),ProductCode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
                ' Reading Result after a failure or a cancel throws from the line above instead of
                ' returning this element.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
