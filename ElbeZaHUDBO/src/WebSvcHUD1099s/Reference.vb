' Client proxy for a SOAP service that submits and updates 1099 records and fetches a filer's
' records, together with the XML data shapes those calls exchange. _1099s inherits
' SoapHttpClientProtocol. Each operation has a blocking method that calls Invoke and casts the
' first result, and a pair of Async overloads. These cache a callback delegate, call InvokeAsync,
' and later turn the InvokeCompletedEventArgs into a typed CompletedEventArgs raised as an event.
' The Url and UseDefaultCredentials shadows share a flag: default credentials switched on for a
' local address are switched off again when the address moves elsewhere, unless the caller chose
' them. GetFiler1099S and Update1099 also send the AuthHeaderValue object as a SOAP header.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebSvcHUD1099s
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="_1099sSoap", [Namespace]:="http://service.example/HUD1099s")>  _
    Partial Public Class _1099s
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback delegate for Submit1099Async, created on the first async call and reused
        ''' afterwards. The other OperationCompleted fields follow the same pattern.
        ''' </summary>
        Private Submit1099OperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFilerPwdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Header object sent with GetFiler1099S and Update1099, whose SoapHeader attributes name
        ''' the AuthHeaderValue property. Submit1099 and UpdateFilerPwd do not send it.
        ''' </summary>
        Private authHeaderValueField As AuthHeader
        
        Private GetFiler1099SOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Update1099OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice is fixed, either by the caller or by the non-local
        ''' branch of the constructor. While it is False, the Url setter may turn default
        ''' credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url property rather than MyBase.Url, so the setter's
            ' local-address rule runs. The address comes from the application settings.
            Me.Url = Global.ElbeZa.HUD.BO.My.MySettings.Default.ElbeZa_HUD_BO_WebSvcHUD1099s__1099s
            ' Local means host localhost with a port of 1024 or above; see
            ' IsLocalFileSystemWebService.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed property, whose setter also marks the choice as
                ' explicit.
                Me.UseDefaultCredentials = true
                ' Must run after the previous line, because that setter has just set the flag to
                ' True. Clearing it records that the credentials were chosen here, not by the
                ' caller, so a later move of Url to a remote host undoes them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other address the choice is final, so later Url changes never touch
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Whatever object is stored here when a header-bearing call starts is serialized into that
        ''' call's SOAP header. Set it before calling GetFiler1099S or Update1099.
        ''' </summary>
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
                ' All three tests must hold: the old address is local, the caller never chose
                ' credentials, and the new address is not local. Example: the proxy is built with
                ' a localhost URL on port 8080, then Url is set to a remote host. The first test
                ' is True, the flag is False and the third test is True, so default credentials
                ' are turned off before the new address is stored.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Uses MyBase so the flag stays False. Going through the shadowed setter would
                    ' mark the choice as the caller's.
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
                ' Any assignment, even of the current value, marks the choice as the caller's, so
                ' the Url setter will no longer change it.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the completion callback only when at least one handler is attached. VB
        ''' exposes the handler list as the hidden field Submit1099CompletedEvent.
        ''' </summary>
        Public Event Submit1099Completed As Submit1099CompletedEventHandler
        
        Public Event UpdateFilerPwdCompleted As UpdateFilerPwdCompletedEventHandler
        
        Public Event GetFiler1099SCompleted As GetFiler1099SCompletedEventHandler
        
        Public Event Update1099Completed As Update1099CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal, wrapped style: the arguments go inside one element named after the
        ''' operation in the given namespace, and the first string is the SOAPAction value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/HUD1099s/Submit1099", RequestNamespace:="http://service.example/HUD1099s", ResponseNamespace:="http://service.example/HUD1099s", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Submit1099(ByVal Filer As FilerData, ByVal Client As ClientData) As ReturnData
            ' Invoke finds this method by name and serializes the array entries against its
            ' parameters in order, so the array must follow the signature's order. It blocks until
            ' a reply or fault arrives and throws a fault as an exception. results(0) is the
            ' return value.
            Dim results() As Object = Me.Invoke("Submit1099", New Object() {Filer, Client})
            Return CType(results(0),ReturnData)
        End Function
        
        Public Overloads Sub Submit1099Async(ByVal Filer As FilerData, ByVal Client As ClientData)
            ' Passes Nothing as userState, so this call cannot be told apart from other stateless
            ' calls when it completes.
            Me.Submit1099Async(Filer, Client, Nothing)
        End Sub
        
        Public Overloads Sub Submit1099Async(ByVal Filer As FilerData, ByVal Client As ClientData, ByVal userState As Object)
            ' The delegate is created once and kept in the field, so every later call reuses the
            ' same callback.
            If (Me.Submit1099OperationCompleted Is Nothing) Then
                Me.Submit1099OperationCompleted = AddressOf Me.OnSubmit1099OperationCompleted
            End If
            ' InvokeAsync returns at once. The callback is later posted through the
            ' synchronization context captured when the call began, so a UI caller receives the
            ' event on its own thread.
            Me.InvokeAsync("Submit1099", New Object() {Filer, Client}, Me.Submit1099OperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmit1099OperationCompleted(ByVal arg As Object)
            ' Tests the hidden delegate field behind the event. With no handlers attached, the
            ' reply is dropped and no event arguments are built.
            If (Not (Me.Submit1099CompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs built by the base class, so this cast
                ' recovers the reply, error, cancel flag and state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call still raises the event. The handler finds the failure through
                ' Error, and reading Result on it throws.
                RaiseEvent Submit1099Completed(Me, New Submit1099CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/HUD1099s/UpdateFilerPwd", RequestNamespace:="http://service.example/HUD1099s", ResponseNamespace:="http://service.example/HUD1099s", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFilerPwd(ByVal FilerNum As String, ByVal OldValue As String, ByVal NewValue As String) As ReturnData
            ' Three strings in signature order. This operation sends no SOAP header, so
            ' AuthHeaderValue has no effect here.
            Dim results() As Object = Me.Invoke("UpdateFilerPwd", New Object() {FilerNum, OldValue, NewValue})
            Return CType(results(0),ReturnData)
        End Function
        
        Public Overloads Sub UpdateFilerPwdAsync(ByVal FilerNum As String, ByVal OldValue As String, ByVal NewValue As String)
            Me.UpdateFilerPwdAsync(FilerNum, OldValue, NewValue, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFilerPwdAsync(ByVal FilerNum As String, ByVal OldValue As String, ByVal NewValue As String, ByVal userState As Object)
            If (Me.UpdateFilerPwdOperationCompleted Is Nothing) Then
                Me.UpdateFilerPwdOperationCompleted = AddressOf Me.OnUpdateFilerPwdOperationCompleted
            End If
            ' The argument array order must match the blocking method's parameters, since both use
            ' the same operation name.
            Me.InvokeAsync("UpdateFilerPwd", New Object() {FilerNum, OldValue, NewValue}, Me.UpdateFilerPwdOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFilerPwdOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateFilerPwdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFilerPwdCompleted(Me, New UpdateFilerPwdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SoapHeader attribute names AuthHeaderValue, so the current header object is written
        ''' into this request in addition to the body arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/HUD1099s/GetFiler1099S", RequestNamespace:="http://service.example/HUD1099s", ResponseNamespace:="http://service.example/HUD1099s", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetFiler1099S(ByVal FilerCode As String, ByVal Pwd As String, ByVal FromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
            ' Dates are written as XML dateTime values. The reply is cast to a DataSet, so a reply
            ' of another type throws InvalidCastException here.
            Dim results() As Object = Me.Invoke("GetFiler1099S", New Object() {FilerCode, Pwd, FromDate, ToDate})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetFiler1099SAsync(ByVal FilerCode As String, ByVal Pwd As String, ByVal FromDate As Date, ByVal ToDate As Date)
            Me.GetFiler1099SAsync(FilerCode, Pwd, FromDate, ToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetFiler1099SAsync(ByVal FilerCode As String, ByVal Pwd As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            If (Me.GetFiler1099SOperationCompleted Is Nothing) Then
                Me.GetFiler1099SOperationCompleted = AddressOf Me.OnGetFiler1099SOperationCompleted
            End If
            ' Same four-argument order as the blocking call; the header is taken from
            ' AuthHeaderValue when the request is built.
            Me.InvokeAsync("GetFiler1099S", New Object() {FilerCode, Pwd, FromDate, ToDate}, Me.GetFiler1099SOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFiler1099SOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFiler1099SCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFiler1099SCompleted(Me, New GetFiler1099SCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Also carries AuthHeaderValue as a SOAP header. The Client object is serialized in full,
        ''' nested address included.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/HUD1099s/Update1099", RequestNamespace:="http://service.example/HUD1099s", ResponseNamespace:="http://service.example/HUD1099s", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function Update1099(ByVal Client As ClientData, ByVal Hud1099sID As String) As ReturnData
            Dim results() As Object = Me.Invoke("Update1099", New Object() {Client, Hud1099sID})
            Return CType(results(0),ReturnData)
        End Function
        
        Public Overloads Sub Update1099Async(ByVal Client As ClientData, ByVal Hud1099sID As String)
            Me.Update1099Async(Client, Hud1099sID, Nothing)
        End Sub
        
        Public Overloads Sub Update1099Async(ByVal Client As ClientData, ByVal Hud1099sID As String, ByVal userState As Object)
            If (Me.Update1099OperationCompleted Is Nothing) Then
                Me.Update1099OperationCompleted = AddressOf Me.OnUpdate1099OperationCompleted
            End If
            Me.InvokeAsync("Update1099", New Object() {Client, Hud1099sID}, Me.Update1099OperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdate1099OperationCompleted(ByVal arg As Object)
            If (Not (Me.Update1099CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Update1099Completed(Me, New Update1099CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes the state object to the base class, which matches it against pending calls by the
        ''' userState they were started with.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException,
            ' which surfaces from the constructor or the Url setter.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/HUD1099s"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://service.example/HUD1099s", IsNullable:=false)>  _
    Partial Public Class AuthHeader
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' UserName and Pwd become child elements of the AuthHeader element. The class inherits
        ''' SoapHeader so the proxy can place it in the envelope header.
        ''' </summary>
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
        ''' XmlAnyAttribute collects any attributes on the header element that no property maps, so
        ''' they are kept on deserialization and written back out.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/HUD1099s")>  _
    Partial Public Class ReturnData
        
        ''' <summary>
        ''' ReturnData is the reply type of Submit1099, UpdateFilerPwd and Update1099. A reply
        ''' without a SOAP fault arrives here rather than as an exception.
        ''' </summary>
        Private returnTypeField As ReturnTypeID
        
        Private returnIDField As String
        
        Private messageField As String
        
        Public Property ReturnType() As ReturnTypeID
            Get
                Return Me.returnTypeField
            End Get
            Set
                Me.returnTypeField = value
            End Set
        End Property
        
        Public Property ReturnID() As String
            Get
                Return Me.returnIDField
            End Get
            Set
                Me.returnIDField = value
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/HUD1099s")>  _
    Partial Public Class ClientData
        
        ''' <summary>
        ''' Nested address object; Nothing writes no address element.
        ''' </summary>
        Private addressField As AddressData
        
        Private confirmationIDField As String
        
        ''' <summary>
        ''' Date, Double and Boolean fields are value types with no Specified companion, so
        ''' XmlSerializer always writes them. An unset ClosingDate goes out as DateTime.MinValue and
        ''' unset amounts go out as 0, never as missing.
        ''' </summary>
        Private closingDateField As Date
        
        ''' <summary>
        ''' Double, so amounts carry binary floating-point rounding; for example, 0.1 plus 0.2 is
        ''' not stored as exactly 0.3.
        ''' </summary>
        Private sellerPrePaidTaxCreditField As Double
        
        Private caseFileNumField As String
        
        Private propDescriptionField As String
        
        Private taxIDField As String
        
        Private name1Field As String
        
        Private name2Field As String
        
        ''' <summary>
        ''' False when never set, and always sent, so the service cannot tell "not foreign" from
        ''' "not supplied".
        ''' </summary>
        Private foreignAddressField As Boolean
        
        Private grossAllocationField As Double
        
        Private propertyExchangeField As Boolean
        
        Public Property Address() As AddressData
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        Public Property ConfirmationID() As String
            Get
                Return Me.confirmationIDField
            End Get
            Set
                Me.confirmationIDField = value
            End Set
        End Property
        
        Public Property ClosingDate() As Date
            Get
                Return Me.closingDateField
            End Get
            Set
                Me.closingDateField = value
            End Set
        End Property
        
        Public Property SellerPrePaidTaxCredit() As Double
            Get
                Return Me.sellerPrePaidTaxCreditField
            End Get
            Set
                Me.sellerPrePaidTaxCreditField = value
            End Set
        End Property
        
        Public Property CaseFileNum() As String
            Get
                Return Me.caseFileNumField
            End Get
            Set
                Me.caseFileNumField = value
            End Set
        End Property
        
        Public Property PropDescription() As String
            Get
                Return Me.propDescriptionField
            End Get
            Set
                Me.propDescriptionField = value
            End Set
        End Property
        
        Public Property TaxID() As String
            Get
                Return Me.taxIDField
            End Get
            Set
                Me.taxIDField = value
            End Set
        End Property
        
        Public Property Name1() As String
            Get
                Return Me.name1Field
            End Get
            Set
                Me.name1Field = value
            End Set
        End Property
        
        Public Property Name2() As String
            Get
                Return Me.name2Field
            End Get
            Set
                Me.name2Field = value
            End Set
        End Property
        
        Public Property ForeignAddress() As Boolean
            Get
                Return Me.foreignAddressField
            End Get
            Set
                Me.foreignAddressField = value
            End Set
        End Property
        
        Public Property GrossAllocation() As Double
            Get
                Return Me.grossAllocationField
            End Get
            Set
                Me.grossAllocationField = value
            End Set
        End Property
        
        Public Property PropertyExchange() As Boolean
            Get
                Return Me.propertyExchangeField
            End Get
            Set
                Me.propertyExchangeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/HUD1099s")>  _
    Partial Public Class AddressData
        
        ''' <summary>
        ''' All four parts are plain strings with no format check. A ZIP code starting with 0 keeps
        ''' its leading zero because it is never parsed as a number.
        ''' </summary>
        Private streetAddressField As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private zipField As String
        
        Public Property StreetAddress() As String
            Get
                Return Me.streetAddressField
            End Get
            Set
                Me.streetAddressField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/HUD1099s")>  _
    Partial Public Class FilerData
        
        Private addressField As AddressData
        
        ''' <summary>
        ''' The element name follows the property name FillerPassword as written, so it must match
        ''' the service's schema exactly.
        ''' </summary>
        Private fillerPasswordField As String
        
        Private taxIDField As String
        
        ''' <summary>
        ''' Serialized by its member name like any enum-typed property, so the names must agree with
        ''' the service's schema.
        ''' </summary>
        Private taxIDTypeField As FilerTaxIdType
        
        Private name1Field As String
        
        Private name2Field As String
        
        Private contactNameField As String
        
        Private titleField As String
        
        Private phoneField As String
        
        Private faxField As String
        
        Private emailField As String
        
        Public Property Address() As AddressData
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        Public Property FillerPassword() As String
            Get
                Return Me.fillerPasswordField
            End Get
            Set
                Me.fillerPasswordField = value
            End Set
        End Property
        
        Public Property TaxID() As String
            Get
                Return Me.taxIDField
            End Get
            Set
                Me.taxIDField = value
            End Set
        End Property
        
        Public Property TaxIDType() As FilerTaxIdType
            Get
                Return Me.taxIDTypeField
            End Get
            Set
                Me.taxIDTypeField = value
            End Set
        End Property
        
        Public Property Name1() As String
            Get
                Return Me.name1Field
            End Get
            Set
                Me.name1Field = value
            End Set
        End Property
        
        Public Property Name2() As String
            Get
                Return Me.name2Field
            End Get
            Set
                Me.name2Field = value
            End Set
        End Property
        
        Public Property ContactName() As String
            Get
                Return Me.contactNameField
            End Get
            Set
                Me.contactNameField = value
            End Set
        End Property
        
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        Public Property Fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Submit1099CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results from the base class; slot zero is the ReturnData reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these; the base class keeps the exception,
        ''' cancel flag and state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws when Error is set or the call was cancelled, so
        ''' handlers should check those first. Otherwise slot zero is cast to ReturnData.
        ''' </summary>
        Public ReadOnly Property Result() As ReturnData
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReturnData)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateFilerPwdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same check then cast. Reading Result inside a handler for a faulted call throws rather
        ''' than returning Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As ReturnData
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReturnData)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetFiler1099SCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' This reply is a DataSet. A Nothing slot casts to Nothing, so handlers must test for it
        ''' before reading tables.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
