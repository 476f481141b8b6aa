' Wraps a remote SOAP order service in the RT client class and defines the XML-serialized types it
' exchanges. Each remote operation appears in three forms: a blocking function that calls Invoke
' and casts the first result, two Async overloads that call InvokeAsync with a cached completion
' delegate, and a private handler that turns the base class's InvokeCompletedEventArgs into that
' operation's own Completed event. Every operation names AuthHeaderValue as its SOAP header, so
' callers fill that property before calling. The Url and UseDefaultCredentials properties share a
' flag that decides whether default credentials are dropped when the endpoint moves away from a
' local port.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebSrvcRelTrack
    
    ''' <summary>
    ''' SOAP client for one binding. Transport, XML serialization and async plumbing come from
    ''' SoapHttpClientProtocol; this class adds the operation signatures, the header object and the
    ''' credential rule. AuthHeaderValue, Url and the cached callbacks belong to the instance, so
    ''' callers that share one instance also share its header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RTSoap", [Namespace]:="http://vendor.example/ReleaseTrack")>  _
    Public Class RT
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for the header sent with every operation. The SoapHeader attributes find
        ''' it by the property name AuthHeaderValue, so renaming that property breaks every
        ''' operation's header.
        ''' </summary>
        Private authHeaderValueField As AuthHeader
        
        ''' <summary>
        ''' One completion delegate per operation. Each is created on the first Async call for its
        ''' operation and reused afterwards, so repeated calls do not allocate a new delegate each
        ''' time.
        ''' </summary>
        Private SubmitOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFilerOrdersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateFilerAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFilerPwdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the choice about UseDefaultCredentials counts as deliberate, either through
        ''' the shadowed setter or through the non-local branch of the constructor. While it is
        ''' False, the Url setter may switch default credentials off when the endpoint leaves a
        ''' local port.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings through the shadowed Url setter. MyBase.Url
        ''' is still unset at that moment, so the setter's credential check returns False on its
        ''' first test and changes nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = Global.ElbeZa.HUD.BO.My.MySettings.Default.ElbeZa_HUD_BO_WebSrvcRelTrack_RT
            ' For a localhost endpoint on port 1024 or above, default credentials are switched on
            ' automatically. The shadowed UseDefaultCredentials setter marks the choice as
            ' explicit, so the next line must reset the flag to False. Swapping the two lines
            ' would leave the flag True and stop a later Url change from undoing the automatic
            ' choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint counts as an explicit choice, so later Url changes leave
                ' UseDefaultCredentials as it is.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Read at call time through the SoapHeader attributes, so it must be assigned before an
        ''' operation starts, including the Async forms.
        ''' </summary>
        Public Property AuthHeaderValue() As AuthHeader
            Get
                Return Me.authHeaderValueField
            End Get
            Set
                Me.authHeaderValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base Url so that moving from a local endpoint to a non-local one also drops
        ''' default credentials that were enabled automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property rather than the shadowed one, so the flag stays
                    ' False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base property is assigned last because the check above needs the old
                ' endpoint in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any assignment by a caller marks the choice as explicit, which protects
        ''' it from the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completed events are raised from the private On...OperationCompleted handlers. Those
        ''' handlers are reached through the SendOrPostCallback passed to InvokeAsync, so they run
        ''' on the synchronization context captured when the call started.
        ''' </summary>
        Public Event SubmitOrderCompleted As SubmitOrderCompletedEventHandler
        
        Public Event RemoveOrderCompleted As RemoveOrderCompletedEventHandler
        
        Public Event GetOrderStatusCompleted As GetOrderStatusCompletedEventHandler
        
        Public Event GetFilerOrdersCompleted As GetFilerOrdersCompletedEventHandler
        
        Public Event CreateFilerAccountCompleted As CreateFilerAccountCompletedEventHandler
        
        Public Event UpdateFilerPwdCompleted As UpdateFilerPwdCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call. Invoke serializes OrderBO as a wrapped literal request named after the
        ''' method, adds AuthHeaderValue as a header, and returns the response values in an array
        ''' whose first element is the operation's return value. A SOAP fault from the server
        ''' surfaces as an exception thrown by Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/ReleaseTrack/SubmitOrder", RequestNamespace:="http://vendor.example/ReleaseTrack", ResponseNamespace:="http://vendor.example/ReleaseTrack", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitOrder(ByVal OrderBO As OrderDetail) As ResposeOrder
            ' The Object array is matched to the method's parameters by position, so its order
            ' must follow the parameter list.
            Dim results() As Object = Me.Invoke("SubmitOrder", New Object() {OrderBO})
            ' Option Strict Off lets CType convert the Object; a response element of another type
            ' would raise InvalidCastException here.
            Return CType(results(0),ResposeOrder)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the completed event's UserState is Nothing and
        ''' CancelAsync cannot pick out this call by a state of its own.
        ''' </summary>
        Public Overloads Sub SubmitOrderAsync(ByVal OrderBO As OrderDetail)
            Me.SubmitOrderAsync(OrderBO, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request and returns at once. userState comes back in the completed event and
        ''' is the key that CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub SubmitOrderAsync(ByVal OrderBO As OrderDetail, ByVal userState As Object)
            ' The delegate is created once and stored, and every later call passes that same
            ' instance.
            If (Me.SubmitOrderOperationCompleted Is Nothing) Then
                Me.SubmitOrderOperationCompleted = AddressOf Me.OnSubmitOrderOperationCompleted
            End If
            Me.InvokeAsync("SubmitOrder", New Object() {OrderBO}, Me.SubmitOrderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the request finishes. If no handler is attached, the
        ''' result is discarded.
        ''' </summary>
        Private Sub OnSubmitOrderOperationCompleted(ByVal arg As Object)
            ' SubmitOrderCompletedEvent is the hidden backing delegate that Visual Basic declares
            ' for the SubmitOrderCompleted event, and it is Nothing while no handler is attached.
            If (Not (Me.SubmitOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so a
                ' handler can tell a failed or cancelled call from one that succeeded.
                RaiseEvent SubmitOrderCompleted(Me, New SubmitOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as SubmitOrder. The three strings travel as separate parameters
        ''' of the wrapped request, in the order FilerCode, Pwd, OrderConfirmationID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/ReleaseTrack/RemoveOrder", RequestNamespace:="http://vendor.example/ReleaseTrack", ResponseNamespace:="http://vendor.example/ReleaseTrack", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveOrder(ByVal FilerCode As String, ByVal Pwd As String, ByVal OrderConfirmationID As String) As ResposeOrder
            Dim results() As Object = Me.Invoke("RemoveOrder", New Object() {FilerCode, Pwd, OrderConfirmationID})
            Return CType(results(0),ResposeOrder)
        End Function
        
        Public Overloads Sub RemoveOrderAsync(ByVal FilerCode As String, ByVal Pwd As String, ByVal OrderConfirmationID As String)
            Me.RemoveOrderAsync(FilerCode, Pwd, OrderConfirmationID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array order matches the synchronous RemoveOrder, so both forms serialize the same
        ''' request.
        ''' </summary>
        Public Overloads Sub RemoveOrderAsync(ByVal FilerCode As String, ByVal Pwd As String, ByVal OrderConfirmationID As String, ByVal userState As Object)
            If (Me.RemoveOrderOperationCompleted Is Nothing) Then
                Me.RemoveOrderOperationCompleted = AddressOf Me.OnRemoveOrderOperationCompleted
            End If
            Me.InvokeAsync("RemoveOrder", New Object() {FilerCode, Pwd, OrderConfirmationID}, Me.RemoveOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveOrderCompleted(Me, New RemoveOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first response value is cast to a DataTable, which the serializer rebuilds from the
        ''' schema and rows in the response. Its columns are whatever the service sends, so callers
        ''' should look columns up by name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/ReleaseTrack/GetOrderStatus", RequestNamespace:="http://vendor.example/ReleaseTrack", ResponseNamespace:="http://vendor.example/ReleaseTrack", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderStatus(ByVal FilerCode As String, ByVal Pwd As String, ByVal OrderConfirmationID As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetOrderStatus", New Object() {FilerCode, Pwd, OrderConfirmationID})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetOrderStatusAsync(ByVal FilerCode As String, ByVal Pwd As String, ByVal OrderConfirmationID As String)
            Me.GetOrderStatusAsync(FilerCode, Pwd, OrderConfirmationID, Nothing)
        End Sub
        
        Public Overloads Sub GetOrderStatusAsync(ByVal FilerCode As String, ByVal Pwd As String, ByVal OrderConfirmationID As String, ByVal userState As Object)
            If (Me.GetOrderStatusOperationCompleted Is Nothing) Then
                Me.GetOrderStatusOperationCompleted = AddressOf Me.OnGetOrderStatusOperationCompleted
            End If
            ' Each operation has its own delegate field, so completions of different operations
            ' never reach the wrong event.
            Me.InvokeAsync("GetOrderStatus", New Object() {FilerCode, Pwd, OrderConfirmationID}, Me.GetOrderStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrderStatusCompleted(Me, New GetOrderStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FromDate and ToDate are Date values and are always serialized as XML dateTime. An unset
        ''' Date goes out as Date.MinValue, not as a missing element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/ReleaseTrack/GetFilerOrders", RequestNamespace:="http://vendor.example/ReleaseTrack", ResponseNamespace:="http://vendor.example/ReleaseTrack", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetFilerOrders(ByVal FilerCode As String, ByVal Pwd As String, ByVal FromDate As Date, ByVal ToDate As Date) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetFilerOrders", New Object() {FilerCode, Pwd, FromDate, ToDate})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetFilerOrdersAsync(ByVal FilerCode As String, ByVal Pwd As String, ByVal FromDate As Date, ByVal ToDate As Date)
            Me.GetFilerOrdersAsync(FilerCode, Pwd, FromDate, ToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetFilerOrdersAsync(ByVal FilerCode As String, ByVal Pwd As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            If (Me.GetFilerOrdersOperationCompleted Is Nothing) Then
                Me.GetFilerOrdersOperationCompleted = AddressOf Me.OnGetFilerOrdersOperationCompleted
            End If
            ' The order FilerCode, Pwd, FromDate, ToDate must match the parameter order of the
            ' synchronous GetFilerOrders.
            Me.InvokeAsync("GetFilerOrders", New Object() {FilerCode, Pwd, FromDate, ToDate}, Me.GetFilerOrdersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFilerOrdersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFilerOrdersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFilerOrdersCompleted(Me, New GetFilerOrdersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one FilerDetail and returns the same ResposeOrder shape that the order operations
        ''' use.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/ReleaseTrack/CreateFilerAccount", RequestNamespace:="http://vendor.example/ReleaseTrack", ResponseNamespace:="http://vendor.example/ReleaseTrack", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CreateFilerAccount(ByVal Filer As FilerDetail) As ResposeOrder
            Dim results() As Object = Me.Invoke("CreateFilerAccount", New Object() {Filer})
            Return CType(results(0),ResposeOrder)
        End Function
        
        Public Overloads Sub CreateFilerAccountAsync(ByVal Filer As FilerDetail)
            Me.CreateFilerAccountAsync(Filer, Nothing)
        End Sub
        
        Public Overloads Sub CreateFilerAccountAsync(ByVal Filer As FilerDetail, ByVal userState As Object)
            If (Me.CreateFilerAccountOperationCompleted Is Nothing) Then
                Me.CreateFilerAccountOperationCompleted = AddressOf Me.OnCreateFilerAccountOperationCompleted
            End If
            Me.InvokeAsync("CreateFilerAccount", New Object() {Filer}, Me.CreateFilerAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateFilerAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateFilerAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateFilerAccountCompleted(Me, New CreateFilerAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The old and new values are sent as separate parameters in the request body, next to the
        ''' header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/ReleaseTrack/UpdateFilerPwd", RequestNamespace:="http://vendor.example/ReleaseTrack", ResponseNamespace:="http://vendor.example/ReleaseTrack", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFilerPwd(ByVal FilerNum As String, ByVal OldValue As String, ByVal NewValue As String) As ResposeOrder
            Dim results() As Object = Me.Invoke("UpdateFilerPwd", New Object() {FilerNum, OldValue, NewValue})
            Return CType(results(0),ResposeOrder)
        End Function
        
        Public Overloads Sub UpdateFilerPwdAsync(ByVal FilerNum As String, ByVal OldValue As String, ByVal NewValue As String)
            Me.UpdateFilerPwdAsync(FilerNum, OldValue, NewValue, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFilerPwdAsync(ByVal FilerNum As String, ByVal OldValue As String, ByVal NewValue As String, ByVal userState As Object)
            If (Me.UpdateFilerPwdOperationCompleted Is Nothing) Then
                Me.UpdateFilerPwdOperationCompleted = AddressOf Me.OnUpdateFilerPwdOperationCompleted
            End If
            ' UpdateFilerPwd's arguments are passed here in the same order as in the synchronous
            ' form.
            Me.InvokeAsync("UpdateFilerPwd", New Object() {FilerNum, OldValue, NewValue}, Me.UpdateFilerPwdOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFilerPwdOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateFilerPwdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFilerPwdCompleted(Me, New UpdateFilerPwdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. Only a pending call that was started with the same userState
        ''' object is cancelled, and its completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before it reaches the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed url makes this constructor throw UriFormatException, which
            ' then escapes from the Url setter and from RT's constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Header object sent with each RT call. Because IsNullable is False on the root, the element
    ''' is never written in an xsi:nil form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ReleaseTrack"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://vendor.example/ReleaseTrack", IsNullable:=false)>  _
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
        ''' Holds any attributes on the header element that match no property and writes them back
        ''' on output, so unknown attributes survive a round trip.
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
    
    ''' <summary>
    ''' One entry in ResposeOrder.Liens, pairing a confirmation number with a lien identifier. Each
    ''' string stays Nothing if its element is absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ReleaseTrack")>  _
    Public Class ResposeLien
        
        Private confirmationNumField As String
        
        Private lienIDField As String
        
        Public Property ConfirmationNum() As String
            Get
                Return Me.confirmationNumField
            End Get
            Set
                Me.confirmationNumField = value
            End Set
        End Property
        
        Public Property LienID() As String
            Get
                Return Me.lienIDField
            End Get
            Set
                Me.lienIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result type of SubmitOrder, RemoveOrder, CreateFilerAccount and UpdateFilerPwd. Reference
    ''' members read as Nothing when their element is missing from the response. The Boolean and
    ''' Double members cannot be Nothing, so a missing element reads as False or 0 and looks the
    ''' same as a value the server sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ReleaseTrack")>  _
    Public Class ResposeOrder
        
        Private returnTypeField As ReturnTypeID
        
        Private messageField As String
        
        Private orderConfirmationNoField As String
        
        ''' <summary>
        ''' Deserializes to Nothing when no liens element arrives and to an empty array when the
        ''' element is present but empty, so check for Nothing before looping.
        ''' </summary>
        Private liensField() As ResposeLien
        
        ''' <summary>
        ''' The two address members are separate objects; either one can be Nothing independently of
        ''' the other.
        ''' </summary>
        Private invoicePaymentAddressField As ResposeAddress
        
        Private releaseMailAddressField As ResposeAddress
        
        Private statuaryLanguageField As String
        
        ''' <summary>
        ''' A missing element leaves this False, the same as an explicit False from the server.
        ''' </summary>
        Private statuaryMandatoryFlagField As Boolean
        
        Private perLienChargeAmtField As Double
        
        Private eSPhoneField As String
        
        Private eSEmailField As String
        
        Private eSFaxField As String
        
        Private vendorPhoneField As String
        
        Private vendorEmailField As String
        
        Private vendorFaxField As String
        
        Public Property ReturnType() As ReturnTypeID
            Get
                Return Me.returnTypeField
            End Get
            Set
                Me.returnTypeField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        Public Property OrderConfirmationNo() As String
            Get
                Return Me.orderConfirmationNoField
            End Get
            Set
                Me.orderConfirmationNoField = value
            End Set
        End Property
        
        Public Property Liens() As ResposeLien()
            Get
                Return Me.liensField
            End Get
            Set
                Me.liensField = value
            End Set
        End Property
        
        Public Property InvoicePaymentAddress() As ResposeAddress
            Get
                Return Me.invoicePaymentAddressField
            End Get
            Set
                Me.invoicePaymentAddressField = value
            End Set
        End Property
        
        Public Property ReleaseMailAddress() As ResposeAddress
            Get
                Return Me.releaseMailAddressField
            End Get
            Set
                Me.releaseMailAddressField = value
            End Set
        End Property
        
        Public Property StatuaryLanguage() As String
            Get
                Return Me.statuaryLanguageField
            End Get
            Set
                Me.statuaryLanguageField = value
            End Set
        End Property
        
        Public Property StatuaryMandatoryFlag() As Boolean
            Get
                Return Me.statuaryMandatoryFlagField
            End Get
            Set
                Me.statuaryMandatoryFlagField = value
            End Set
        End Property
        
        Public Property PerLienChargeAmt() As Double
            Get
                Return Me.perLienChargeAmtField
            End Get
            Set
                Me.perLienChargeAmtField = value
            End Set
        End Property
        
        Public Property ESPhone() As String
            Get
                Return Me.eSPhoneField
            End Get
            Set
                Me.eSPhoneField = value
            End Set
        End Property
        
        Public Property ESEmail() As String
            Get
                Return Me.eSEmailField
            End Get
            Set
                Me.eSEmailField = value
            End Set
        End Property
        
        Public Property ESFax() As String
            Get
                Return Me.eSFaxField
            End Get
            Set
                Me.eSFaxField = value
            End Set
        End Property
        
        Public Property VendorPhone() As String
            Get
                Return Me.vendorPhoneField
            End Get
            Set
                Me.vendorPhoneField = value
            End Set
        End Property
        
        Public Property VendorEmail() As String
            Get
                Return Me.vendorEmailField
            End Get
            Set
                Me.vendorEmailField = value
            End Set
        End Property
        
        Public Property VendorFax() As String
            Get
                Return Me.vendorFaxField
            End Get
            Set
                Me.vendorFaxField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Lien record in the service's XML namespace. Its Date, Double and Boolean members are value
    ''' types, so each is always written even when never assigned: an unset LienDate or PayoffDate
    ''' goes out as Date.MinValue, amounts as 0, and the flag as False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ReleaseTrack")>  _
    Public Class LienDetail
        
        Private fileLienIDField As String
        
        Private orgLienHolderField As String
        
        Private lienDateField As Date
        
        Private volumeField As String
        
        Private pageField As String
        
        Private docNumField As String
        
        Private assignmentInfoField As String
        
        Private payoffDateField As Date
        
        Private payoffEntityField As String
        
        Private payoffAmtField As Double
        
        Private loanNumField As String
        
        ''' <summary>
        ''' Written as False unless it is set, so the service always receives an explicit value for
        ''' it.
        ''' </summary>
        Private sendingRecFeeToESField As Boolean
        
        Private recordingAmtField As Double
        
        Private additionalNotesField As String
        
        Public Property FileLienID() As String
            Get
                Return Me.fileLienIDField
            End Get
            Set
                Me.fileLienIDField = value
            End Set
        End Property
        
        Public Property OrgLienHolder() As String
            Get
                Return Me.orgLienHolderField
            End Get
            Set
                Me.orgLienHolderField = value
            End Set
        End Property
        
        Public Property LienDate() As Date
            Get
                Return Me.lienDateField
            End Get
            Set
                Me.lienDateField = value
            End Set
        End Property
        
        Public Property Volume() As String
            Get
                Return Me.volumeField
            End Get
            Set
                Me.volumeField = value
            End Set
        End Property
        
        Public Property Page() As String
            Get
                Return Me.pageField
            End Get
            Set
                Me.pageField = value
            End Set
        End Property
        
        Public Property DocNum() As String
            Get
                Return Me.docNumField
            End Get
            Set
                Me.docNumField = value
            End Set
        End Property
        
        Public Property AssignmentInfo() As String
            Get
                Return Me.assignmentInfoField
            End Get
            Set
                Me.assignmentInfoField = value
            End Set
        End Property
        
        Public Property PayoffDate() As Date
            Get
                Return Me.payoffDateField
            End Get
            Set
                Me.payoffDateField = value
            End Set
        End Property
        
        Public Property PayoffEntity() As String
            Get
                Return Me.payoffEntityField
            End Get
            Set
                Me.payoffEntityField = value
            End Set
        End Property
        
        Public Property PayoffAmt() As Double
            Get
                Return Me.payoffAmtField
            End Get
            Set
                Me.payoffAmtField = value
            End Set
        End Property
        
        Public Property LoanNum() As String
            Get
                Return Me.loanNumField
            End Get
            Set
                Me.loanNumField = value
            End Set
        End Property
        
        Public Property SendingRecFeeToES() As Boolean
            Get
                Return Me.sendingRecFeeToESField
            End Get
            Set
                Me.sendingRecFeeToESField = value
            End Set
        End Property
        
        Public Property RecordingAmt() As Double
            Get
                Return Me.recordingAmtField
            End Get
            Set
                Me.recordingAmtField = value
            End Set
        End Property
        
        Public Property AdditionalNotes() As String
            Get
                Return Me.additionalNotesField
            End Get
            Set
                Me.additionalNotesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Address record made only of strings. Each member stays Nothing until it is set, and a
    ''' Nothing member is left out of the XML instead of being sent as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ReleaseTrack")>  _
    Public Class AddressDetail
        
        Private address1Field As String
        
        Private address2Field As String
        
        Private cityField As String
        
        Private countyField As String
        
        Private stateField As String
        
        Private zipField As String
        
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property
        
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property County() As String
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property
        
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property Zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
    End Class
End Namespace
