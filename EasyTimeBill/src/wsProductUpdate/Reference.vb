' Gives client-side SOAP access to a product update web service. The ProductUpdate class turns
' each of three remote operations into a blocking call and an event-based asynchronous pair, and
' reads the results from XML into VersionStructure objects or a DataSet. On the async path,
' InvokeAsync runs with a per-operation callback that wraps the raw InvokeCompletedEventArgs in a
' typed completed-args object, whose Result rethrows any error or cancellation. The endpoint comes
' from application settings, and the Url and UseDefaultCredentials properties share a flag, so
' default credentials switched on automatically for a local endpoint are switched off again when
' the URL moves to another host. AuthHeader travels as a SOAP header only with
' GetREDocsLatestVersions, so AuthHeaderValue must be set before that call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsProductUpdate

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ProductUpdateSoap", [Namespace]:="http://vendor.example/ProductUpdate")>  _
    Public Class ProductUpdate
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each completion callback is created on the first async call for its operation and then
        ''' reused, and it hands the raw result to the matching On...OperationCompleted method.
        ''' </summary>
        Private GetLatestUpdateOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUpgradeInfoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Backing store for the SOAP header, which stays Nothing until a caller assigns
        ''' AuthHeaderValue.
        ''' </summary>
        Private authHeaderValueField As AuthHeader

        Private GetREDocsLatestVersionsOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials, or when the endpoint was not local at
        ''' construction. The Url setter undoes automatically enabled credentials only while this is
        ''' False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url runs its setter. The flag is still False here,
            ' but the base Url holds no local address yet, so the value is simply stored.
            Me.Url = My.MySettings.Default.ETB_wsProductUpdate_ProductUpdate
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowed setter also sets the flag to True, and the next line resets it so
                ' the choice counts as automatic. A later move of Url to a remote host can then
                ' turn the credentials off again.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set, so later Url changes never touch
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Sent as the AuthHeader SOAP header on calls whose method names this property in a
        ''' SoapHeader attribute, which here is only GetREDocsLatestVersions.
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
                ' Example: the client is built with a localhost URL on port 8080, so credentials
                ' are auto-enabled and the flag is False, and then Url is set to another host. All
                ' three tests pass, and default credentials are switched off before the new
                ' address is stored.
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
                ' Any explicit assignment, even of the value already set, stops the Url setter
                ' from changing it later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event GetLatestUpdateCompleted As GetLatestUpdateCompletedEventHandler

        Public Event GetUpgradeInfoCompleted As GetUpgradeInfoCompletedEventHandler

        Public Event GetREDocsLatestVersionsCompleted As GetREDocsLatestVersionsCompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/ProductUpdate/GetLatestUpdate", RequestNamespace:="http://vendor.example/ProductUpdate", ResponseNamespace:="http://vendor.example/ProductUpdate", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestUpdate(ByVal AppID As ValdaLorAppCode, ByVal ClientVersion As Integer) As VersionStructure
            ' Invoke serializes the arguments into the wrapped request element in the listed
            ' order. Element 0 of the returned array is the operation's return value.
            Dim results() As Object = Me.Invoke("GetLatestUpdate", New Object() {AppID, ClientVersion})
            Return CType(results(0),VersionStructure)
        End Function

        Public Overloads Sub GetLatestUpdateAsync(ByVal AppID As ValdaLorAppCode, ByVal ClientVersion As Integer)
            ' Passes Nothing as user state, so the completed event's UserState is Nothing.
            Me.GetLatestUpdateAsync(AppID, ClientVersion, Nothing)
        End Sub

        Public Overloads Sub GetLatestUpdateAsync(ByVal AppID As ValdaLorAppCode, ByVal ClientVersion As Integer, ByVal userState As Object)
            ' All async calls to this operation share one delegate instance rather than allocating
            ' a new one each time.
            If (Me.GetLatestUpdateOperationCompleted Is Nothing) Then
                Me.GetLatestUpdateOperationCompleted = AddressOf Me.OnGetLatestUpdateOperationCompleted
            End If
            ' InvokeAsync returns at once, and the callback runs when a response, error or
            ' cancellation arrives, on the synchronization context captured at this call, such as
            ' a Windows Forms UI thread.
            Me.InvokeAsync("GetLatestUpdate", New Object() {AppID, ClientVersion}, Me.GetLatestUpdateOperationCompleted, userState)
        End Sub

        Private Sub OnGetLatestUpdateOperationCompleted(ByVal arg As Object)
            ' GetLatestUpdateCompletedEvent is the hidden backing field Visual Basic creates for
            ' the event. When nobody has subscribed, the result is dropped silently.
            If (Not (Me.GetLatestUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across. A failure is not
                ' thrown here but deferred until a handler reads Result.
                RaiseEvent GetLatestUpdateCompleted(Me, New GetLatestUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/ProductUpdate/GetUpgradeInfo", RequestNamespace:="http://vendor.example/ProductUpdate", ResponseNamespace:="http://vendor.example/ProductUpdate", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpgradeInfo(ByVal AppID As ValdaLorAppCode) As VersionStructure
            ' Same request pattern as GetLatestUpdate, with the application code as the only
            ' argument.
            Dim results() As Object = Me.Invoke("GetUpgradeInfo", New Object() {AppID})
            Return CType(results(0),VersionStructure)
        End Function

        Public Overloads Sub GetUpgradeInfoAsync(ByVal AppID As ValdaLorAppCode)
            Me.GetUpgradeInfoAsync(AppID, Nothing)
        End Sub

        Public Overloads Sub GetUpgradeInfoAsync(ByVal AppID As ValdaLorAppCode, ByVal userState As Object)
            If (Me.GetUpgradeInfoOperationCompleted Is Nothing) Then
                Me.GetUpgradeInfoOperationCompleted = AddressOf Me.OnGetUpgradeInfoOperationCompleted
            End If
            ' Shares the lazily created callback with every other GetUpgradeInfo async call.
            Me.InvokeAsync("GetUpgradeInfo", New Object() {AppID}, Me.GetUpgradeInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetUpgradeInfoOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when no handler is attached to GetUpgradeInfoCompleted.
            If (Not (Me.GetUpgradeInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpgradeInfoCompleted(Me, New GetUpgradeInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Because of the SoapHeader attribute, this is the only operation here that writes
        ''' AuthHeaderValue into the request, so set that property before calling either the
        ''' blocking or the async form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/ProductUpdate/GetREDocsLatestVersions", RequestNamespace:="http://vendor.example/ProductUpdate", ResponseNamespace:="http://vendor.example/ProductUpdate", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetREDocsLatestVersions(ByVal AppID As ValdaLorAppCode) As DataSet
            Dim results() As Object = Me.Invoke("GetREDocsLatestVersions", New Object() {AppID})
            ' The response is read back as a DataSet, whose tables and columns come from the
            ' schema the service sends rather than from this code.
            Return CType(results(0),DataSet)
        End Function

        Public Overloads Sub GetREDocsLatestVersionsAsync(ByVal AppID As ValdaLorAppCode)
            Me.GetREDocsLatestVersionsAsync(AppID, Nothing)
        End Sub

        Public Overloads Sub GetREDocsLatestVersionsAsync(ByVal AppID As ValdaLorAppCode, ByVal userState As Object)
            If (Me.GetREDocsLatestVersionsOperationCompleted Is Nothing) Then
                Me.GetREDocsLatestVersionsOperationCompleted = AddressOf Me.OnGetREDocsLatestVersionsOperationCompleted
            End If
            ' The async form also carries the header, because the same method attributes govern
            ' InvokeAsync.
            Me.InvokeAsync("GetREDocsLatestVersions", New Object() {AppID}, Me.GetREDocsLatestVersionsOperationCompleted, userState)
        End Sub

        Private Sub OnGetREDocsLatestVersionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetREDocsLatestVersionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetREDocsLatestVersionsCompleted(Me, New GetREDocsLatestVersionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base class, which cancels the pending call started with the same
        ''' userState object. Its completed event then reports Cancelled as True, and reading Result
        ''' throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Treats an endpoint as local when the URL is non-empty, its host equals localhost in any
        ''' letter case and its port is 1024 or higher. Example: localhost on port 8080 gives True,
        ''' while localhost on the default HTTP port 80 gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws for a relative or malformed string, so a bad setting
            ' surfaces as an exception from the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' SOAP header carrying a user name and a password, serialized in the service's namespace as a
    ''' root element that may not be nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ProductUpdate"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://vendor.example/ProductUpdate", IsNullable:=false)>  _
    Public Class AuthHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        Private userNameField As String

        Private pwdField As String

        ''' <summary>
        ''' Holds any XML attributes on the header element that match no property when it is read,
        ''' and writes them back out when it is serialized.
        ''' </summary>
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

    ''' <summary>
    ''' Return type of GetLatestUpdate and GetUpgradeInfo. Each public property maps to a child
    ''' element of the same name, and an element missing from the response leaves False or Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ProductUpdate")>  _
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
    ''' Typed event arguments for GetLatestUpdate completions, keeping the raw results array until
    ''' Result is read.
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

        ''' <summary>
        ''' RaiseExceptionIfNecessary throws InvalidOperationException after a cancellation, or a
        ''' TargetInvocationException wrapping Error after a failure. Handlers should check
        ''' Cancelled and Error before reading this.
        ''' </summary>
        Public ReadOnly Property Result() As VersionStructure
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the deserialized VersionStructure, mirroring the blocking call.
                Return CType(Me.results(0),VersionStructure)
            End Get
        End Property
    End Class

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

        ''' <summary>
        ''' Same rules as GetLatestUpdateCompletedEventArgs.Result: it throws on error or
        ''' cancellation and otherwise returns element 0.
        ''' </summary>
        Public ReadOnly Property Result() As VersionStructure
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),VersionStructure)
            End Get
        End Property
    End Class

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

        ''' <summary>
        ''' Throws on error or cancellation and otherwise returns the DataSet from element 0.
        ''' </summary>
        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DataSet)
            End Get
        End Property
    End Class
End Namespace

Namespace wsPCA

    ''' <summary>
    ''' Handler signature for DownloadCode completion events in the wsPCA namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub DownloadCodeCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadCodeCompletedEventArgs)

    ''' <summary>
    ''' XmlSerializer writes enum member names rather than their numbers, so renaming a member
    ''' changes the text sent to the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ProductCodeActivation")>  _
    Public Enum ValdaLorProductLine

        HUD = 0

        CIS = 1

        EDocs = 2

        ETrust = 3

        CET = 4

        EDF = 5

        ETB = 6
    End Enum

    ''' <summary>
    ''' Handler signature for GetClientID completion events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub GetClientIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetClientIDCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for GetRenewalCode completion events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub GetRenewalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetRenewalCodeCompletedEventArgs)

End Namespace

Namespace wsProductUpdate

    ''' <summary>
    ''' Type of the AppID argument to every ProductUpdate operation. It goes on the wire by member
    ''' name, so names must match the service exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/ProductUpdate")>  _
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
    End Enum

    ''' <summary>
    ''' Signature required of handlers attached to ProductUpdate.GetLatestUpdateCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GetLatestUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestUpdateCompletedEventArgs)

    ''' <summary>
    ''' Signature required of handlers attached to ProductUpdate.GetREDocsLatestVersionsCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GetREDocsLatestVersionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetREDocsLatestVersionsCompletedEventArgs)

    ''' <summary>
    ''' Signature required of handlers attached to ProductUpdate.GetUpgradeInfoCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GetUpgradeInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpgradeInfoCompletedEventArgs)

End Namespace
