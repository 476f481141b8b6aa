' Wraps a SOAP product-update web service. The ProductUpdate client sends each operation by name
' through its SoapHttpClientProtocol base, either blocking with Invoke or in the background with
' InvokeAsync, and casts the first reply element to a VersionStructure or a DataSet. Each
' background call completes through a per-operation callback, created on first use. That callback
' wraps the base completion arguments in a typed event-args class and raises the matching
' Completed event. An AuthHeader travels only with GetREDocsLatestVersions. The constructor takes
' the endpoint from application settings and turns on default credentials for a localhost endpoint
' on a high port.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsProductUpdate

    ''' <summary>
    ''' Per instance, the proxy holds the header value, three lazily created completion callbacks
    ''' and a flag saying whether UseDefaultCredentials was chosen by the caller. Url and
    ''' UseDefaultCredentials shadow the base properties so that flag stays in step with them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ProductUpdateSoap", [Namespace]:="http://vendor-updates.example/ProductUpdate")>  _
    Public Class ProductUpdate
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Stays Nothing until the first GetLatestUpdateAsync call, then is reused for every later
        ''' call on this instance.
        ''' </summary>
        Private GetLatestUpdateOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Stays Nothing until the first GetUpgradeInfoAsync call, then is reused.
        ''' </summary>
        Private GetUpgradeInfoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Holds the header object for the AuthHeaderValue property. It is bound by name in the
        ''' SoapHeaderAttribute of GetREDocsLatestVersions, so that request is the only one that
        ''' carries it.
        ''' </summary>
        Private authHeaderValueField As AuthHeader

        ''' <summary>
        ''' Stays Nothing until the first GetREDocsLatestVersionsAsync call, then is reused.
        ''' </summary>
        Private GetREDocsLatestVersionsOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' While False, default credentials were switched on automatically for a local endpoint,
        ''' and moving Url to a non-local endpoint switches them off again. Once True, Url changes
        ''' leave credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url property runs its local-to-remote credential
            ' check before the base value is stored.
            Me.Url = My.MySettings.Default.HUDKey_wsProductUpdate_ProductUpdate
            ' An endpoint on host localhost with port 8080 counts as local. The same host on port
            ' 80, or any other host, does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above, because the shadowed
                ' UseDefaultCredentials setter marks the flag True. Resetting it records that the
                ' choice was automatic.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the base default is kept and treated as an explicit
                ' choice, so later Url changes never alter credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' The property name must stay equal to the string in the SoapHeaderAttribute on
        ''' GetREDocsLatestVersions, or the header is no longer bound to that call.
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
        ''' This is declared Shadows, not Overrides, so code that holds the instance typed as
        ''' SoapHttpClientProtocol sets the base Url directly and skips the credential check and the
        ''' flag.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are turned off only when all three conditions hold: the current URL
                ' is local, credentials were set automatically, and the new URL is not local.
                ' Moving from localhost:8080 to a remote host clears them; moving from
                ' localhost:8080 to localhost:9090 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property so the flag stays False; the shadowed setter
                    ' would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the check, because the check reads the old
                ' address from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the value already set, counts as the caller's choice, so
                ' later Url changes stop touching credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised only through OnGetLatestUpdateOperationCompleted. Handlers read the typed Result,
        ''' which throws if the call failed or was cancelled.
        ''' </summary>
        Public Event GetLatestUpdateCompleted As GetLatestUpdateCompletedEventHandler

        Public Event GetUpgradeInfoCompleted As GetUpgradeInfoCompletedEventHandler

        Public Event GetREDocsLatestVersionsCompleted As GetREDocsLatestVersionsCompletedEventHandler

        ''' <summary>
        ''' The arguments go into the array in declared order, which must match the service's
        ''' parameter order. The reply's first element is the VersionStructure.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor-updates.example/ProductUpdate/GetLatestUpdate", RequestNamespace:="http://vendor-updates.example/ProductUpdate", ResponseNamespace:="http://vendor-updates.example/ProductUpdate", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestUpdate(ByVal AppID As ValdaLorAppCode, ByVal ClientVersion As Integer) As VersionStructure
            Dim results() As Object = Me.Invoke("GetLatestUpdate", New Object() {AppID, ClientVersion})
            Return CType(results(0),VersionStructure)
        End Function

        Public Overloads Sub GetLatestUpdateAsync(ByVal AppID As ValdaLorAppCode, ByVal ClientVersion As Integer)
            Me.GetLatestUpdateAsync(AppID, ClientVersion, Nothing)
        End Sub

        ''' <summary>
        ''' userState identifies this call to CancelAsync and comes back in the event arguments.
        ''' InvokeAsync passes the callback InvokeCompletedEventArgs once the reply arrives.
        ''' </summary>
        Public Overloads Sub GetLatestUpdateAsync(ByVal AppID As ValdaLorAppCode, ByVal ClientVersion As Integer, ByVal userState As Object)
            If (Me.GetLatestUpdateOperationCompleted Is Nothing) Then
                Me.GetLatestUpdateOperationCompleted = AddressOf Me.OnGetLatestUpdateOperationCompleted
            End If
            Me.InvokeAsync("GetLatestUpdate", New Object() {AppID, ClientVersion}, Me.GetLatestUpdateOperationCompleted, userState)
        End Sub

        Private Sub OnGetLatestUpdateOperationCompleted(ByVal arg As Object)
            ' GetLatestUpdateCompletedEvent is the delegate field behind the event declared above.
            ' With no subscribers the finished result is dropped without error.
            If (Not (Me.GetLatestUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' arguments, so a failure reaches the handler rather than being thrown here.
                RaiseEvent GetLatestUpdateCompleted(Me, New GetLatestUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Unlike GetLatestUpdate, this sends only the application code, with no client version,
        ''' and returns the same VersionStructure shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor-updates.example/ProductUpdate/GetUpgradeInfo", RequestNamespace:="http://vendor-updates.example/ProductUpdate", ResponseNamespace:="http://vendor-updates.example/ProductUpdate", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpgradeInfo(ByVal AppID As ValdaLorAppCode) As VersionStructure
            Dim results() As Object = Me.Invoke("GetUpgradeInfo", New Object() {AppID})
            Return CType(results(0),VersionStructure)
        End Function

        Public Overloads Sub GetUpgradeInfoAsync(ByVal AppID As ValdaLorAppCode)
            Me.GetUpgradeInfoAsync(AppID, Nothing)
        End Sub

        ''' <summary>
        ''' The callback is created on first use and shared by later calls.
        ''' </summary>
        Public Overloads Sub GetUpgradeInfoAsync(ByVal AppID As ValdaLorAppCode, ByVal userState As Object)
            If (Me.GetUpgradeInfoOperationCompleted Is Nothing) Then
                Me.GetUpgradeInfoOperationCompleted = AddressOf Me.OnGetUpgradeInfoOperationCompleted
            End If
            Me.InvokeAsync("GetUpgradeInfo", New Object() {AppID}, Me.GetUpgradeInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetUpgradeInfoOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completed call is ignored.
            If (Not (Me.GetUpgradeInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpgradeInfoCompleted(Me, New GetUpgradeInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This is the one operation carrying the SoapHeaderAttribute, so AuthHeaderValue must be
        ''' set before calling it for credentials to be sent. The reply's first element is cast to a
        ''' DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor-updates.example/ProductUpdate/GetREDocsLatestVersions", RequestNamespace:="http://vendor-updates.example/ProductUpdate", ResponseNamespace:="http://vendor-updates.example/ProductUpdate", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetREDocsLatestVersions(ByVal AppID As ValdaLorAppCode) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetREDocsLatestVersions", New Object() {AppID})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetREDocsLatestVersionsAsync(ByVal AppID As ValdaLorAppCode)
            Me.GetREDocsLatestVersionsAsync(AppID, Nothing)
        End Sub

        ''' <summary>
        ''' This follows the same lazy-callback pattern as the other async methods, so the header
        ''' value in effect when InvokeAsync runs is the one sent.
        ''' </summary>
        Public Overloads Sub GetREDocsLatestVersionsAsync(ByVal AppID As ValdaLorAppCode, ByVal userState As Object)
            If (Me.GetREDocsLatestVersionsOperationCompleted Is Nothing) Then
                Me.GetREDocsLatestVersionsOperationCompleted = AddressOf Me.OnGetREDocsLatestVersionsOperationCompleted
            End If
            Me.InvokeAsync("GetREDocsLatestVersions", New Object() {AppID}, Me.GetREDocsLatestVersionsOperationCompleted, userState)
        End Sub

        Private Sub OnGetREDocsLatestVersionsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the DataSet reply is discarded.
            If (Not (Me.GetREDocsLatestVersionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetREDocsLatestVersionsCompleted(Me, New GetREDocsLatestVersionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Pass the same userState object given to the Async call you want to stop; the base class
        ''' matches on it.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only for host localhost, in any letter case, on port 1024 or above. Nothing
        ''' or String.Empty returns False before parsing, and a relative or malformed address makes
        ''' New Uri throw.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A URL without an explicit port uses its scheme default, such as 80 for http, so it
            ' fails the port test and is treated as non-local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' The SOAP header sent with GetREDocsLatestVersions carries UserName and Pwd as plain string
    ''' elements. AnyAttr collects any XML attributes on the header element that match no property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor-updates.example/ProductUpdate"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://vendor-updates.example/ProductUpdate", IsNullable:=false),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
        ''' XmlAnyAttribute makes the serializer put unmatched attributes of the header element
        ''' here, and write them back out when sending.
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
    ''' The reply to GetLatestUpdate and GetUpgradeInfo. NewVersionAvailable is a flag, followed by
    ''' two pairs of message and update-path strings, one pair for AL and one for PL. Each field
    ''' defaults to False or Nothing when the service omits it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor-updates.example/ProductUpdate"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    ''' Result calls RaiseExceptionIfNecessary first, so reading it after a failed or cancelled call
    ''' throws instead of returning a stale or empty value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLatestUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As VersionStructure
            Get
                Me.RaiseExceptionIfNecessary
                ' results(0) is the first element of the reply array copied from
                ' InvokeCompletedEventArgs.
                Return CType(Me.results(0),VersionStructure)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This has the same shape as GetLatestUpdateCompletedEventArgs; Result throws when the call
    ''' failed or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUpgradeInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As VersionStructure
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),VersionStructure)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result is the DataSet from the reply and is guarded by RaiseExceptionIfNecessary in the same
    ''' way as the other argument classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetREDocsLatestVersionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The event handler signatures take the sender and the typed completion arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GetLatestUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestUpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GetUpgradeInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpgradeInfoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GetREDocsLatestVersionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetREDocsLatestVersionsCompletedEventArgs)

    ''' <summary>
    ''' The XML serializer writes enum members by name, so the names must match the service's
    ''' schema; the integer values matter only inside this program.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor-updates.example/ProductUpdate")>  _
    Public Enum ValdaLorAppCode

        HUD200 = 0

        CIS103 = 1

        EDocs300 = 2

        ETrust300 = 3

        CET200 = 4

        EDF200 = 5

        ETB200 = 6

        HUD300 = 7

        CIS104 = 8

        CIS200 = 9

        ETB300 = 10

        HUD400 = 11

        CIS210 = 12

        EzSupAZ200 = 13

        EzSupPA200 = 14

        EzSupNY200 = 15

        ETB400 = 16

        HUD500 = 17
    End Enum
End Namespace
