' Describes the XML shapes that filer and order records take when sent to a SOAP service, and the
' objects that hand each asynchronous call's reply to completion handlers. FilerDetail and
' OrderDetail are plain property bags: every property only reads or writes its backing field, and
' XmlSerializer maps each public property to an element in the type's XML namespace. OrderDetail
' nests a FilerDetail, several AddressDetail objects and an array of liens. Each
' CompletedEventArgs class stores the raw results array passed in with the error, cancel flag and
' user state, and its Result property checks for failure before casting slot zero to the reply
' type.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/ReleaseTrack")>  _
    Partial Public Class FilerDetail

        ''' <summary>
        ''' Backing field for FillerPassword. Like every field in these two classes, it is neither
        ''' checked nor trimmed, so the serializer sees whatever the caller assigned, including
        ''' Nothing, and a Nothing string writes no element.
        ''' </summary>
        Private fillerPasswordField As String

        Private taxIDField As String

        Private taxIdTypeIDField As TaxIdType

        Private companyNameField As String

        Private contactNameField As String

        Private contactPhoneField As String

        Private contactEmailField As String

        ''' <summary>
        ''' Holds the caller's AddressDetail reference itself, and the getter returns that same
        ''' object. Editing it after assignment changes what this filer will serialize.
        ''' </summary>
        Private addressField As AddressDetail

        ''' <summary>
        ''' The property name, not the field name, becomes the XML element name. It has to match the
        ''' service's schema letter for letter, and renaming it means the service no longer finds
        ''' the value.
        ''' </summary>
        Public Property FillerPassword() As String
            Get
                Return Me.fillerPasswordField
            End Get
            Set(ByVal value As String)
                Me.fillerPasswordField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a string, so leading zeros and separators reach the service exactly as the
        ''' caller typed them.
        ''' </summary>
        Public Property TaxID() As String
            Get
                Return Me.taxIDField
            End Get
            Set(ByVal value As String)
                Me.taxIDField = value
            End Set
        End Property

        Public Property TaxIdTypeID() As TaxIdType
            Get
                Return Me.taxIdTypeIDField
            End Get
            Set(ByVal value As TaxIdType)
                Me.taxIdTypeIDField = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set(ByVal value As String)
                Me.companyNameField = value
            End Set
        End Property

        Public Property ContactName() As String
            Get
                Return Me.contactNameField
            End Get
            Set(ByVal value As String)
                Me.contactNameField = value
            End Set
        End Property

        Public Property ContactPhone() As String
            Get
                Return Me.contactPhoneField
            End Get
            Set(ByVal value As String)
                Me.contactPhoneField = value
            End Set
        End Property

        Public Property ContactEmail() As String
            Get
                Return Me.contactEmailField
            End Get
            Set(ByVal value As String)
                Me.contactEmailField = value
            End Set
        End Property

        Public Property Address() As AddressDetail
            Get
                Return Me.addressField
            End Get
            Set(ByVal value As AddressDetail)
                Me.addressField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/ReleaseTrack")>  _
    Partial Public Class OrderDetail

        ''' <summary>
        ''' The whole FilerDetail is nested rather than an identifier, so every serialized order
        ''' carries the filer's full details inside it.
        ''' </summary>
        Private filerField As FilerDetail

        Private propertyAddressField As AddressDetail

        ''' <summary>
        ''' Nothing writes no lien elements. The array is stored and returned by reference, so
        ''' replacing an element after assignment changes the outgoing order.
        ''' </summary>
        Private liensField() As LienDetail

        Private fileNumField As String

        Private borrowerFirstNameField As String

        Private borrowerLastNameField As String

        Private sellerFirstNameField As String

        Private sellerLastNameField As String

        ''' <summary>
        ''' A third AddressDetail slot, separate from PropertyAddress. If both point at one shared
        ''' object, editing one edits the other too.
        ''' </summary>
        Private sellerForwardAddressField As AddressDetail

        Public Property Filer() As FilerDetail
            Get
                Return Me.filerField
            End Get
            Set(ByVal value As FilerDetail)
                Me.filerField = value
            End Set
        End Property

        Public Property PropertyAddress() As AddressDetail
            Get
                Return Me.propertyAddressField
            End Get
            Set(ByVal value As AddressDetail)
                Me.propertyAddressField = value
            End Set
        End Property

        Public Property Liens() As LienDetail()
            Get
                Return Me.liensField
            End Get
            Set(ByVal value As LienDetail())
                Me.liensField = value
            End Set
        End Property

        Public Property FileNum() As String
            Get
                Return Me.fileNumField
            End Get
            Set(ByVal value As String)
                Me.fileNumField = value
            End Set
        End Property

        Public Property BorrowerFirstName() As String
            Get
                Return Me.borrowerFirstNameField
            End Get
            Set(ByVal value As String)
                Me.borrowerFirstNameField = value
            End Set
        End Property

        Public Property BorrowerLastName() As String
            Get
                Return Me.borrowerLastNameField
            End Get
            Set(ByVal value As String)
                Me.borrowerLastNameField = value
            End Set
        End Property

        Public Property SellerFirstName() As String
            Get
                Return Me.sellerFirstNameField
            End Get
            Set(ByVal value As String)
                Me.sellerFirstNameField = value
            End Set
        End Property

        Public Property SellerLastName() As String
            Get
                Return Me.sellerLastNameField
            End Get
            Set(ByVal value As String)
                Me.sellerLastNameField = value
            End Set
        End Property

        Public Property SellerForwardAddress() As AddressDetail
            Get
                Return Me.sellerForwardAddressField
            End Get
            Set(ByVal value As AddressDetail)
                Me.sellerForwardAddressField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SubmitOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw values returned by the SOAP call; slot zero holds the operation's return value.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code inside this assembly can build these. The base class keeps the
        ''' exception, the cancelled flag and userState for handlers to read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when the
        ''' call failed, or an InvalidOperationException when it was cancelled. Handlers should test
        ''' Error and Cancelled before reading Result. Example: a SOAP fault arrives and Error is
        ''' set, so reading Result throws instead of casting results(0).
        ''' </summary>
        Public ReadOnly Property Result() As ResposeOrder
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResposeOrder)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RemoveOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same layout as in SubmitOrderCompletedEventArgs: slot zero is the reply.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Casts slot zero to ResposeOrder at run time. A slot holding any other type raises
        ''' InvalidCastException here, while a Nothing slot yields Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As ResposeOrder
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResposeOrder)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOrderStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Slot zero holds the reply table for this operation.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' This reply is a DataTable rather than ResposeOrder. A Nothing slot casts to Nothing, so
        ''' handlers must test for it before reading rows.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFilerOrdersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Same failure check as the others, then slot zero is cast to DataTable. A cancelled call
        ''' throws here instead of returning an empty table.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateFilerAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reply cast to ResposeOrder, like the order operations. Failure or cancellation surfaces
        ''' as an exception on this read, not as a null result.
        ''' </summary>
        Public ReadOnly Property Result() As ResposeOrder
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResposeOrder)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateFilerPwdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Identical pattern. Reading Result from a handler of a failed call throws, so the handler
        ''' must check Error first.
        ''' </summary>
        Public ReadOnly Property Result() As ResposeOrder
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResposeOrder)
            End Get
        End Property
    End Class

End Namespace
