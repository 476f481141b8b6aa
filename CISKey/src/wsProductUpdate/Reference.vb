' Wraps a SOAP web service that reports product updates, with two ways to call it. Each operation
' can be called synchronously through Invoke, which blocks and returns results(0) cast to the
' declared type. It can also be called through InvokeAsync: a completion callback, created on the
' first call and then reused, copies the InvokeCompletedEventArgs into a typed event-args class
' and raises the matching Completed event. Only GetREDocsLatestVersions carries the AuthHeader
' SOAP header, taken from AuthHeaderValue at call time, so that property must be filled before
' calling it. Url and UseDefaultCredentials shadow the base members so that a localhost service
' gets default credentials automatically without overriding a caller's explicit choice.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsProductUpdate

    ''' <summary>
    ''' Client for the ProductUpdate SOAP binding; every public operation comes as one blocking
    ''' method plus two Async overloads, the shorter one passing Nothing as userState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="ProductUpdateSoap", [Namespace]:="http://valdalor-usa.info/ProductUpdate")> _
    Public Class ProductUpdate
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion delegates stay Nothing until the first Async call of their operation, then
        ''' are reused for every later call.
        ''' </summary>
        Private GetLatestUpdateOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUpgradeInfoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Backing store for the header that the SoapHeaderAttribute on GetREDocsLatestVersions
        ''' reads through the AuthHeaderValue property name.
        ''' </summary>
        Private authHeaderValueField As AuthHeader

        Private GetREDocsLatestVersionsOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once credentials have been decided by something other than the automatic localhost
        ''' rule; while False, moving Url away from localhost turns default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' The service address comes from application settings and is assigned through the shadowed
        ''' Url setter.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.CISKey_wsProductUpdate_ProductUpdate
            If (Me.IsLocalFileSystemWebService(Me.Url) = True) Then
                Me.UseDefaultCredentials = True
                ' Must follow the previous line, because the shadowed UseDefaultCredentials setter
                ' marks the choice as explicit; resetting the flag keeps it counted as automatic.
                Me.useDefaultCredentialsSetExplicitly = False
            Else
                ' For a non-local address the flag is set so later Url changes never touch the
                ' credential setting.
                Me.useDefaultCredentialsSetExplicitly = True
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

        ''' <summary>
        ''' Hides the base Url so that credential handling can react when the endpoint changes.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = True) _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = False)) _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = False)) Then
                    MyBase.UseDefaultCredentials = False
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any assignment from outside counts as an explicit choice and blocks the automatic reset
        ''' in the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = True
            End Set
        End Property

        Public Event GetLatestUpdateCompleted As GetLatestUpdateCompletedEventHandler

        Public Event GetUpgradeInfoCompleted As GetUpgradeInfoCompletedEventHandler

        Public Event GetREDocsLatestVersionsCompleted As GetREDocsLatestVersionsCompletedEventHandler

        ''' <summary>
        ''' Invoke sends AppID and ClientVersion in this order as the wrapped request body and
        ''' blocks until the reply is in; a SOAP fault comes back as an exception instead of a
        ''' result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://valdalor-usa.info/ProductUpdate/GetLatestUpdate", RequestNamespace:="http://valdalor-usa.info/ProductUpdate", ResponseNamespace:="http://valdalor-usa.info/ProductUpdate", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetLatestUpdate(ByVal AppID As ValdaLorAppCode, ByVal ClientVersion As Integer) As VersionStructure
            Dim results() As Object = Me.Invoke("GetLatestUpdate", New Object() {AppID, ClientVersion})
            Return CType(results(0), VersionStructure)
        End Function

        Public Overloads Sub GetLatestUpdateAsync(ByVal AppID As ValdaLorAppCode, ByVal ClientVersion As Integer)
            Me.GetLatestUpdateAsync(AppID, ClientVersion, Nothing)
        End Sub

        ''' <summary>
        ''' userState is handed back unchanged in the event args and can be passed to CancelAsync to
        ''' cancel this call.
        ''' </summary>
        Public Overloads Sub GetLatestUpdateAsync(ByVal AppID As ValdaLorAppCode, ByVal ClientVersion As Integer, ByVal userState As Object)
            If (Me.GetLatestUpdateOperationCompleted Is Nothing) Then
                Me.GetLatestUpdateOperationCompleted = AddressOf Me.OnGetLatestUpdateOperationCompleted
            End If
            Me.InvokeAsync("GetLatestUpdate", New Object() {AppID, ClientVersion}, Me.GetLatestUpdateOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' VB gives the event the hidden field GetLatestUpdateCompletedEvent; when no handler is
        ''' attached, the completed result is simply dropped.
        ''' </summary>
        Private Sub OnGetLatestUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLatestUpdateCompleted(Me, New GetLatestUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same pattern as GetLatestUpdate but sends only AppID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://valdalor-usa.info/ProductUpdate/GetUpgradeInfo", RequestNamespace:="http://valdalor-usa.info/ProductUpdate", ResponseNamespace:="http://valdalor-usa.info/ProductUpdate", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetUpgradeInfo(ByVal AppID As ValdaLorAppCode) As VersionStructure
            Dim results() As Object = Me.Invoke("GetUpgradeInfo", New Object() {AppID})
            Return CType(results(0), VersionStructure)
        End Function

        Public Overloads Sub GetUpgradeInfoAsync(ByVal AppID As ValdaLorAppCode)
            Me.GetUpgradeInfoAsync(AppID, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own cached callback, so completions of different operations never raise each
        ''' other's events.
        ''' </summary>
        Public Overloads Sub GetUpgradeInfoAsync(ByVal AppID As ValdaLorAppCode, ByVal userState As Object)
            If (Me.GetUpgradeInfoOperationCompleted Is Nothing) Then
                Me.GetUpgradeInfoOperationCompleted = AddressOf Me.OnGetUpgradeInfoOperationCompleted
            End If
            Me.InvokeAsync("GetUpgradeInfo", New Object() {AppID}, Me.GetUpgradeInfoOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetUpgradeInfoCompleted only if a handler is attached; otherwise the result is
        ''' lost.
        ''' </summary>
        Private Sub OnGetUpgradeInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpgradeInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpgradeInfoCompleted(Me, New GetUpgradeInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The SoapHeaderAttribute ties this operation to the AuthHeaderValue member, so the header
        ''' goes out with this request and none of the others.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://valdalor-usa.info/ProductUpdate/GetREDocsLatestVersions", RequestNamespace:="http://valdalor-usa.info/ProductUpdate", ResponseNamespace:="http://valdalor-usa.info/ProductUpdate", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")> _
        Public Function GetREDocsLatestVersions(ByVal AppID As ValdaLorAppCode) As DataSet
            Dim results() As Object = Me.Invoke("GetREDocsLatestVersions", New Object() {AppID})
            Return CType(results(0), DataSet)
        End Function

        Public Overloads Sub GetREDocsLatestVersionsAsync(ByVal AppID As ValdaLorAppCode)
            Me.GetREDocsLatestVersionsAsync(AppID, Nothing)
        End Sub

        ''' <summary>
        ''' Calls still pending can be cancelled by passing the same userState to CancelAsync.
        ''' </summary>
        Public Overloads Sub GetREDocsLatestVersionsAsync(ByVal AppID As ValdaLorAppCode, ByVal userState As Object)
            If (Me.GetREDocsLatestVersionsOperationCompleted Is Nothing) Then
                Me.GetREDocsLatestVersionsOperationCompleted = AddressOf Me.OnGetREDocsLatestVersionsOperationCompleted
            End If
            Me.InvokeAsync("GetREDocsLatestVersions", New Object() {AppID}, Me.GetREDocsLatestVersionsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the results the same way as the other completions, but Result is cast to DataSet.
        ''' </summary>
        Private Sub OnGetREDocsLatestVersionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetREDocsLatestVersionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetREDocsLatestVersionsCompleted(Me, New GetREDocsLatestVersionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The base CancelAsync is protected, so this public Shadows version is the only way
        ''' callers can cancel a pending call by its userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether the endpoint counts as a local development server for the credential
        ''' rules above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing) _
                        OrElse (url Is String.Empty)) Then
                ' Nothing and the empty string count as not local, so the Uri constructor below
                ' never sees them.
                Return False
            End If
            ' A relative or malformed address makes System.Uri throw here, so the Url setter can
            ' throw too.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024) _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return True
            End If
            Return False
        End Function
    End Class

    ''' <summary>
    ''' SOAP header carrying a user name and password for GetREDocsLatestVersions; the XML root
    ''' attributes let it be written as a standalone element in the header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://valdalor-usa.info/ProductUpdate"), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://valdalor-usa.info/ProductUpdate", IsNullable:=False)> _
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
        ''' Collects unknown attributes on the header element when it is read and writes them back
        ''' out, so extra attributes are not lost.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()> _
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
    ''' Reply of GetLatestUpdate and GetUpgradeInfo: a flag for a newer version plus two message and
    ''' update-path pairs, marked AL and PL.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://valdalor-usa.info/ProductUpdate")> _
    Public Class VersionStructure

        Private newVersionAvailableField As Boolean

        Private aLClientMsgField As String

        Private aLUpdatePathField As String

        Private pLClientMsgField As String

        Private pLUpdatePathField As String

        Public Property NewVersionAvailable() As Boolean
            Get
                Return Me.newVersionAvailableField
            End Get
            Set
                Me.newVersionAvailableField = value
            End Set
        End Property

        Public Property ALClientMsg() As String
            Get
                Return Me.aLClientMsgField
            End Get
            Set
                Me.aLClientMsgField = value
            End Set
        End Property

        Public Property ALUpdatePath() As String
            Get
                Return Me.aLUpdatePathField
            End Get
            Set
                Me.aLUpdatePathField = value
            End Set
        End Property

        Public Property PLClientMsg() As String
            Get
                Return Me.pLClientMsgField
            End Get
            Set
                Me.pLClientMsgField = value
            End Set
        End Property

        Public Property PLUpdatePath() As String
            Get
                Return Me.pLUpdatePathField
            End Get
            Set
                Me.pLUpdatePathField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Returned by the GetLatestUpdateCompleted event; it keeps the raw result array from the async
    ''' call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetLatestUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' RaiseExceptionIfNecessary throws before the cast: a TargetInvocationException wrapping
        ''' Error if the call failed, an InvalidOperationException if it was cancelled, so check
        ''' Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As VersionStructure
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), VersionStructure)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetUpgradeInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As VersionStructure
            Get
                ' Reading Result of a failed or cancelled call throws here instead of returning
                ' Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), VersionStructure)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetREDocsLatestVersionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataSet
            Get
                ' Same checks as the other Result getters: error or cancellation throws before the
                ' DataSet cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), DataSet)
            End Get
        End Property
    End Class
End Namespace
