' SOAP client for the HUD 1099s service, plus the data types it sends and receives. The _1099s
' class derives from SoapHttpClientProtocol and offers two operations, Submit1099 (filer plus
' client data) and UpdateFilerPwd (filer number, old value, new value), each as a blocking call
' and as an Async call. The Async path lazily builds one callback per operation and hands it to
' InvokeAsync; when the call ends, the callback wraps the InvokeCompletedEventArgs in the matching
' typed args and raises the completion event. The shadowed Url and UseDefaultCredentials
' properties share a flag that gives default Windows credentials to localhost URLs and drops them
' on a move to another host. FilerData, ClientData, AddressData and ReturnData are plain property
' bags that XmlSerializer maps to the service's namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebSvcHUD1099s
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="_1099sSoap", [Namespace]:="http://filings.example/HUD1099s")>  _
    Public Class _1099s
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion callback for Submit1099Async; it stays Nothing until the first async
        ''' call creates it, then every later call reuses it.
        ''' </summary>
        Private Submit1099OperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFilerPwdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen UseDefaultCredentials or the initial URL was not local;
        ''' while it is False, the Url setter may turn default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so the target host can change without
            ' rebuilding; this assignment goes through the shadowed Url setter below.
            Me.Url = My.MySettings.Default.ElbeZa_1099s_BO_WebSvcHUD1099s__1099s
            ' A localhost endpoint on a port of 1024 or higher gets default credentials
            ' automatically, marked as not explicit so a later move to a remote URL withdraws
            ' them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint counts as an explicit choice, so later Url changes never
                ' touch the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: created for localhost on port 8080, so default credentials are on and
                ' the flag is False; setting Url to a remote host meets all three conditions, so
                ' credentials are turned off before the URL changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Sets the base property directly so the shadowed setter does not mark the
                    ' choice as explicit.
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
                ' Any assignment, even of the current value, sets the flag, after which the Url
                ' setter leaves the credentials as they are.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event Submit1099Completed As Submit1099CompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateFilerPwdCompleted As UpdateFilerPwdCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://filings.example/HUD1099s/Submit1099", RequestNamespace:="http://filings.example/HUD1099s", ResponseNamespace:="http://filings.example/HUD1099s", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Submit1099(ByVal Filer As FilerData, ByVal Client As ClientData) As ReturnData
            ' Sends Filer and Client in that order as one wrapped document-literal request; a SOAP
            ' fault from the service is thrown here as an exception instead of being returned.
            Dim results() As Object = Me.Invoke("Submit1099", New Object() {Filer, Client})
            ' The response's ReturnData is the only result value, so index 0 holds it.
            Return CType(results(0),ReturnData)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Submit1099Async(ByVal Filer As FilerData, ByVal Client As ClientData)
            ' Passes Nothing as the caller state; to have more than one async call outstanding at
            ' once, use the overload with a distinct userState for each call.
            Me.Submit1099Async(Filer, Client, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Submit1099Async(ByVal Filer As FilerData, ByVal Client As ClientData, ByVal userState As Object)
            ' The callback is created once and reused, so repeated async calls do not allocate new
            ' delegates.
            If (Me.Submit1099OperationCompleted Is Nothing) Then
                Me.Submit1099OperationCompleted = AddressOf Me.OnSubmit1099OperationCompleted
            End If
            ' Returns at once; the callback receives an InvokeCompletedEventArgs when the call
            ' ends, on the synchronization context that was current when the call started.
            Me.InvokeAsync("Submit1099", New Object() {Filer, Client}, Me.Submit1099OperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmit1099OperationCompleted(ByVal arg As Object)
            ' Submit1099CompletedEvent is the event's backing field and is Nothing when no handler
            ' is attached, so without a subscriber the outcome, including any error, is dropped.
            If (Not (Me.Submit1099CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancel flag are passed through unchanged; handlers see a failure
                ' when they read e.Error or when Result throws.
                RaiseEvent Submit1099Completed(Me, New Submit1099CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://filings.example/HUD1099s/UpdateFilerPwd", RequestNamespace:="http://filings.example/HUD1099s", ResponseNamespace:="http://filings.example/HUD1099s", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFilerPwd(ByVal FilerNum As String, ByVal OldValue As String, ByVal NewValue As String) As ReturnData
            ' Arguments go in the order FilerNum, OldValue, NewValue, matching the operation's
            ' wrapped request elements.
            Dim results() As Object = Me.Invoke("UpdateFilerPwd", New Object() {FilerNum, OldValue, NewValue})
            Return CType(results(0),ReturnData)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateFilerPwdAsync(ByVal FilerNum As String, ByVal OldValue As String, ByVal NewValue As String)
            ' Same as the four-argument overload with Nothing as caller state; overlapping calls
            ' without distinct states are not allowed.
            Me.UpdateFilerPwdAsync(FilerNum, OldValue, NewValue, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateFilerPwdAsync(ByVal FilerNum As String, ByVal OldValue As String, ByVal NewValue As String, ByVal userState As Object)
            ' Created on first use, like the Submit1099 callback, and shared by all later
            ' UpdateFilerPwdAsync calls.
            If (Me.UpdateFilerPwdOperationCompleted Is Nothing) Then
                Me.UpdateFilerPwdOperationCompleted = AddressOf Me.OnUpdateFilerPwdOperationCompleted
            End If
            ' The outcome arrives only through UpdateFilerPwdCompleted; this method itself returns
            ' nothing.
            Me.InvokeAsync("UpdateFilerPwd", New Object() {FilerNum, OldValue, NewValue}, Me.UpdateFilerPwdOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFilerPwdOperationCompleted(ByVal arg As Object)
            ' Without a handler for UpdateFilerPwdCompleted, a finished password update is neither
            ' reported nor its error surfaced.
            If (Not (Me.UpdateFilerPwdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFilerPwdCompleted(Me, New UpdateFilerPwdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' userState must be the same object passed to the Async call being cancelled; that
            ' call's completion event then reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint is local enough to get default credentials. Null or empty
        ''' gives False. Otherwise the host must equal "localhost", ignoring case, and the port must
        ''' be 1024 or higher: "localhost" on port 8080 gives True, "localhost" on port 80 gives
        ''' False, and a loopback IP address gives False because the host is compared as text. A
        ''' string that is not an absolute URI makes the Uri constructor throw.
        ''' </summary>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://filings.example/HUD1099s")>  _
    Public Class FilerData
        
        ''' <summary>
        ''' Filer details for Submit1099. XmlSerializer writes each public property as an element in
        ''' declaration order, and no property checks its value, so all required-field checks must
        ''' happen before the call.
        ''' </summary>
        Private addressField As AddressData
        
        Private fillerPasswordField As String
        
        Private taxIDField As String
        
        ''' <summary>
        ''' A value type, so when it is not set it defaults to None, the first FilerTaxIdType
        ''' member, and is still sent.
        ''' </summary>
        Private taxIDTypeField As FilerTaxIdType
        
        Private name1Field As String
        
        Private name2Field As String
        
        Private contactNameField As String
        
        Private titleField As String
        
        Private phoneField As String
        
        Private faxField As String
        
        Private emailField As String
        
        '''<remarks/>
        Public Property Address() As AddressData
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FillerPassword() As String
            Get
                Return Me.fillerPasswordField
            End Get
            Set
                Me.fillerPasswordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxID() As String
            Get
                Return Me.taxIDField
            End Get
            Set
                Me.taxIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxIDType() As FilerTaxIdType
            Get
                Return Me.taxIDTypeField
            End Get
            Set
                Me.taxIDTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name1() As String
            Get
                Return Me.name1Field
            End Get
            Set
                Me.name1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name2() As String
            Get
                Return Me.name2Field
            End Get
            Set
                Me.name2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContactName() As String
            Get
                Return Me.contactNameField
            End Get
            Set
                Me.contactNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://filings.example/HUD1099s")>  _
    Public Enum FilerTaxIdType
        
        '''<remarks/>
        None
        
        '''<remarks/>
        SSN
        
        '''<remarks/>
        EIN
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://filings.example/HUD1099s")>  _
    Public Class AddressData
        
        ''' <summary>
        ''' Postal address used by both FilerData and ClientData; because it is a class, assigning
        ''' one instance to both shares it, and a later change shows up in both.
        ''' </summary>
        Private streetAddressField As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private zipField As String
        
        '''<remarks/>
        Public Property StreetAddress() As String
            Get
                Return Me.streetAddressField
            End Get
            Set
                Me.streetAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://filings.example/HUD1099s")>  _
    Public Class ReturnData
        
        ''' <summary>
        ''' The service's answer to both operations: ReturnType gives the outcome, Message gives the
        ''' text, and ReturnID gives the identifier returned by the service. If the response leaves
        ''' out ReturnType, it reads as Success, the enum's first member.
        ''' </summary>
        Private returnTypeField As ReturnTypeID
        
        Private returnIDField As String
        
        Private messageField As String
        
        '''<remarks/>
        Public Property ReturnType() As ReturnTypeID
            Get
                Return Me.returnTypeField
            End Get
            Set
                Me.returnTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReturnID() As String
            Get
                Return Me.returnIDField
            End Get
            Set
                Me.returnIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://filings.example/HUD1099s")>  _
    Public Class ClientData
        
        ''' <summary>
        ''' Details of one client transaction sent with Submit1099. String and address properties
        ''' that are Nothing are left out of the request, but the Date, Double and Boolean
        ''' properties are always sent, even when never set.
        ''' </summary>
        Private addressField As AddressData
        
        Private confirmationIDField As String
        
        ''' <summary>
        ''' Defaults to Date.MinValue when not set and is still sent, so callers should always
        ''' assign a real closing date.
        ''' </summary>
        Private closingDateField As Date
        
        ''' <summary>
        ''' Sent as an xs:double; like GrossAllocation, an unset value goes out as 0.
        ''' </summary>
        Private sellerPrePaidTaxCreditField As Double
        
        Private caseFileNumField As String
        
        Private propDescriptionField As String
        
        Private taxIDField As String
        
        Private name1Field As String
        
        Private name2Field As String
        
        ''' <summary>
        ''' Unset gives False, which the service receives as a stated value rather than a missing
        ''' one; the same holds for PropertyExchange.
        ''' </summary>
        Private foreignAddressField As Boolean
        
        Private grossAllocationField As Double
        
        Private propertyExchangeField As Boolean
        
        '''<remarks/>
        Public Property Address() As AddressData
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ConfirmationID() As String
            Get
                Return Me.confirmationIDField
            End Get
            Set
                Me.confirmationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClosingDate() As Date
            Get
                Return Me.closingDateField
            End Get
            Set
                Me.closingDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SellerPrePaidTaxCredit() As Double
            Get
                Return Me.sellerPrePaidTaxCreditField
            End Get
            Set
                Me.sellerPrePaidTaxCreditField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CaseFileNum() As String
            Get
                Return Me.caseFileNumField
            End Get
            Set
                Me.caseFileNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropDescription() As String
            Get
                Return Me.propDescriptionField
            End Get
            Set
                Me.propDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxID() As String
            Get
                Return Me.taxIDField
            End Get
            Set
                Me.taxIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name1() As String
            Get
                Return Me.name1Field
            End Get
            Set
                Me.name1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name2() As String
            Get
                Return Me.name2Field
            End Get
            Set
                Me.name2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ForeignAddress() As Boolean
            Get
                Return Me.foreignAddressField
            End Get
            Set
                Me.foreignAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GrossAllocation() As Double
            Get
                Return Me.grossAllocationField
            End Get
            Set
                Me.grossAllocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropertyExchange() As Boolean
            Get
                Return Me.propertyExchangeField
            End Get
            Set
                Me.propertyExchangeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub Submit1099CompletedEventHandler(ByVal sender As Object, ByVal e As Submit1099CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub UpdateFilerPwdCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFilerPwdCompletedEventArgs)
    
End Namespace
