Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsPCA

    ''' <summary>
    ''' SOAP client for the product-activation service (the half of the proxy that Reference.vb lacks):
    ''' client-ID lookup, product-code download and renewal-code requests. The address comes from
    ''' the HUDKey_wsPCA_ActivateCode setting.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="ActivateCodeSoap", [Namespace]:="http://vendor-updates.example/ProductCodeActivation"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ActivateCode
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Holds the header that the SOAP runtime finds by member name through
        ''' SoapHeaderAttribute("AuthHeaderValue"). Of the methods here, only GetRenewalCode carries
        ''' that attribute, so the header must be set before calling it.
        ''' </summary>
        Private authHeaderValueField As AuthHeader

        Public Sub New()
            MyBase.New()
            ' The endpoint is read from settings once, at construction. A later change to the
            ' setting leaves existing instances alone, and callers may still overwrite Url on an
            ' instance.
            Me.Url = My.MySettings.Default.HUDKey_wsPCA_ActivateCode
        End Sub

        ''' <summary>
        ''' This name must stay equal to the string in GetRenewalCode's SoapHeaderAttribute, because
        ''' the header member is resolved by reflection at runtime and a mismatch fails there rather
        ''' than at compile time.
        ''' </summary>
        Public Property AuthHeaderValue() As AuthHeader
            Get
                Return Me.authHeaderValueField
            End Get
            Set(ByVal value As AuthHeader)
                Me.authHeaderValueField = value
            End Set
        End Property

        ''' <summary>
        ''' With literal, wrapped style, each parameter name becomes the name of a child element in
        ''' the request. Renaming clientID or Product therefore changes the XML sent to the service.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://vendor-updates.example/ProductCodeActivation/DownloadCode", RequestNamespace:="http://vendor-updates.example/ProductCodeActivation", ResponseNamespace:="http://vendor-updates.example/ProductCodeActivation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function DownloadCode(ByVal clientID As String, ByVal Product As ValdaLorProductLine) As ProductCode
            ' Invoke serializes the array by position against the declared parameters, sends the
            ' request and throws SoapException when the service replies with a fault. The return
            ' value arrives as results(0).
            Dim results() As Object = Me.Invoke("DownloadCode", New Object() {clientID, Product})
            Return CType(results(0), ProductCode)
        End Function

        <SoapDocumentMethodAttribute("http://vendor-updates.example/ProductCodeActivation/GetClientID", RequestNamespace:="http://vendor-updates.example/ProductCodeActivation", ResponseNamespace:="http://vendor-updates.example/ProductCodeActivation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function GetClientID(ByVal Owner As String, ByVal Serialnum As String, ByVal KeyValue As String, ByVal Product As ValdaLorProductLine) As String
            ' The array order must follow the parameter order Owner, Serialnum, KeyValue, Product,
            ' since Invoke maps arguments by position.
            Dim results() As Object = Me.Invoke("GetClientID", New Object() {Owner, Serialnum, KeyValue, Product})
            Return CType(results(0), String)
        End Function

        <SoapDocumentMethodAttribute("http://vendor-updates.example/ProductCodeActivation/GetRenewalCode", RequestNamespace:="http://vendor-updates.example/ProductCodeActivation", ResponseNamespace:="http://vendor-updates.example/ProductCodeActivation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped), _
         SoapHeaderAttribute("AuthHeaderValue")> _
        Public Function GetRenewalCode(ByVal CurrentCode As String, ByVal Product As ValdaLorProductLine) As String
            ' Because of the header attribute above, this call also writes AuthHeaderValue into
            ' the SOAP Header.
            Dim results() As Object = Me.Invoke("GetRenewalCode", New Object() {CurrentCode, Product})
            Return CType(results(0), String)
        End Function
    End Class

    ''' <summary>
    ''' Serialized as a SOAP header element in the service namespace, so the service reads the
    ''' public fields below by their element names.
    ''' </summary>
    <System.SerializableAttribute(), _
     XmlTypeAttribute([Namespace]:="http://vendor-updates.example/ProductCodeActivation"), _
     XmlRootAttribute([Namespace]:="http://vendor-updates.example/ProductCodeActivation", IsNullable:=False)> _
    Public Class AuthHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' UserName and Pwd go out as child elements with these exact names, so renaming either
        ''' changes the wire format.
        ''' </summary>
        Public UserName As String
        Public Pwd As String
    End Class

    ''' <summary>
    ''' Response fields are matched to elements by field name when the DownloadCode reply is
    ''' deserialized.
    ''' </summary>
    <System.SerializableAttribute(), _
     XmlTypeAttribute([Namespace]:="http://vendor-updates.example/ProductCodeActivation")> _
    Public Class ProductCode
        Public OwnerName As String
        Public SerialNum As String
        Public ProductKey As String
        Public No_of_Downloads As Integer
        Public Status As String
    End Class

    Public Class DownloadCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Being Friend, this constructor can only be called from code in the same assembly, which
        ''' hands over the raw result array together with the error and cancel state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ProductCode
            Get
                ' RaiseExceptionIfNecessary throws TargetInvocationException wrapping Error if the
                ' call failed, or InvalidOperationException if it was cancelled. The results array
                ' is therefore only read after a successful call.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), ProductCode)
            End Get
        End Property
    End Class

    Public Class GetClientIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Same guard as in DownloadCodeCompletedEventArgs.Result: it throws on failure or
                ' cancellation before results(0) is read.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    Public Class GetRenewalCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Guarded the same way, so a failed or cancelled renewal request never returns a
                ' partial value.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

End Namespace
