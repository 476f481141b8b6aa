' Holds the filer section of a 1099-S business object and moves it between four places: the
' application's default settings, a node store reached through the parent's data provider,
' validation rules, and a web-service FilerData record. Every property setter, and the contained
' Address through its OnDataChanged event, marks the parent dirty only when a value really
' changes. Loading or importing goes through those same setters, so it can mark the parent dirty
' too. A save is expected to follow ValidateSavingData; SaveData itself checks nothing. Name and
' address fields live in a child node under the parent's URI, while the other fields sit directly
' on the parent node.
Option Strict On

Public Class Filer
    Implements I1099sXml

    ''' <summary>
    ''' Owning business object; it supplies the node URI, the data provider, the submitted flag and
    ''' the dirty flag.
    ''' </summary>
    Private ParentBO_ As _1099s
    Private mbDataChanged As Boolean

    ''' <summary>
    ''' Name of the child node under the parent's URI; both LoadExistingData and SaveData keep
    ''' Name1, Name2 and the address fields there.
    ''' </summary>
    Friend Const c_AddressNodeName As String = "filer_address"

    ''' <summary>
    ''' Character limits. ValidateSavingData compares trimmed values against the name, contact name,
    ''' title and email limits.
    ''' </summary>
    Public Const NAME_MAX_LEN As Integer = 40
    Public Const CONTACT_NAME_MAX_LEN As Integer = 30
    Public Const TITLE_MAX_LEN As Integer = 30
    Public Const PHONE_FAX_MAX_LEN As Integer = 10
    Public Const EMAIL_MAX_LEN As Integer = 30
    Public Const PWD_MIN_LEN As Integer = 6
    Public Const PWD_MAX_LEN As Integer = 15

    Friend Sub New(ByVal Parent As _1099s)
        ParentBO_ = Parent
        Address_ = New Address
    End Sub

    ''' <summary>
    ''' Forwards to the parent's MarkDirty, so the dirty state is shared with the whole 1099-S
    ''' object rather than kept here.
    ''' </summary>
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.MarkDirty = Value
        End Set
    End Property

    Private Name1_ As String = ""
    Public Property Name1() As String
        Get
            Return Name1_
        End Get
        Set(ByVal Value As String)
            ' Assigning an equal value leaves the parent's dirty flag untouched, so reloading
            ' identical data does not force a save.
            If Name1_ <> Value Then
                DataChanged = True
                Name1_ = Value
            End If
        End Set
    End Property
    'Name2
    Private Name2_ As String = ""
    Public Property Name2() As String
        Get
            Return Name2_
        End Get
        Set(ByVal Value As String)
            If Name2_ <> Value Then
                DataChanged = True
                Name2_ = Value
            End If
        End Set
    End Property
    'Address
    Private WithEvents Address_ As Address
    Public ReadOnly Property Address() As Address
        Get
            Return Address_
        End Get
    End Property

    Private FedID_ As String = ""
    Public Property FedID() As String
        Get
            Return FedID_
        End Get
        Set(ByVal Value As String)
            If FedID_ <> Value Then
                DataChanged = True
                FedID_ = Value
            End If
        End Set
    End Property

    Private FedIDType_ As TaxIdType = TaxIdType.NotSpecified
    ''' <summary>
    ''' Exposed as Integer for storage and import. The setter casts any integer to TaxIdType without
    ''' a range check. GetFilledFilerData maps values other than SSN and EIN to None.
    ''' </summary>
    Public Property FedIDType() As Integer
        Get
            Return CInt(FedIDType_)
        End Get
        Set(ByVal Value As Integer)
            If CInt(FedIDType_) <> Value Then
                DataChanged = True
                FedIDType_ = CType(Value, TaxIdType)
            End If
        End Set
    End Property

    Private ContactName_ As String = ""
    Public Property ContactName() As String
        Get
            Return ContactName_
        End Get
        Set(ByVal Value As String)
            If ContactName_ <> Value Then
                DataChanged = True
                ContactName_ = Value
            End If
        End Set
    End Property

    Private Title_ As String = ""
    Public Property Title() As String
        Get
            Return Title_
        End Get
        Set(ByVal Value As String)
            If Title_ <> Value Then
                DataChanged = True
                Title_ = Value
            End If
        End Set
    End Property

    Private Phone_ As String = ""
    Public Property Phone() As String
        Get
            Return Phone_
        End Get
        Set(ByVal Value As String)
            If Phone_ <> Value Then
                DataChanged = True
                Phone_ = Value
            End If
        End Set
    End Property

    Private Fax_ As String = ""
    Public Property Fax() As String
        Get
            Return Fax_
        End Get
        Set(ByVal Value As String)
            If Fax_ <> Value Then
                DataChanged = True
                Fax_ = Value
            End If
        End Set
    End Property

    Private Email_ As String = ""
    Public Property Email() As String
        Get
            Return Email_
        End Get
        Set(ByVal Value As String)
            If Email_ <> Value Then
                DataChanged = True
                Email_ = Value
            End If
        End Set
    End Property

    Private Sub Address__OnDataChanged() Handles Address_.OnDataChanged
        DataChanged = True
    End Sub
    ''' <summary>
    ''' Replaces the filer fields with the default settings, but refuses once the 1099-S has been
    ''' submitted, so submitted data cannot be overwritten.
    ''' </summary>
    Public Sub ReImport()
        Const msgErr1 As String = _
            "Can not import filer's information." & vbCrLf & _
            "1099-S information has already been submitted."

        If ParentBO_.Is1099Submitted Then
            Throw New Exception(msgErr1)
        Else
            ImportData()
        End If
    End Sub


#Region " I1099sXml "

    ''' <summary>
    ''' Creates a fresh DefaultSettings and copies each field through the property setters. Any
    ''' field that differs therefore marks the parent dirty. Address parts are copied one by one
    ''' into the existing Address instance rather than replacing it, which keeps the event hookup
    ''' intact.
    ''' </summary>
    Friend Sub ImportData()
        Dim Data As DefaultSettings = Nothing

        Data = New DefaultSettings
        With Data
            Name1 = .Name1
            Name2 = .Name2

            Address.StreetAddress = .Address.StreetAddress
            Address.City = .Address.City
            Address.State = .Address.State
            Address.Zip = .Address.Zip

            FedID = .FedID
            FedIDType = .FedIDType

            ContactName = .ContactName
            Title = .Title

            Phone = .Phone
            Fax = .Fax
            Email = .Email
        End With
    End Sub

    ''' <summary>
    ''' Member names become the stored property names through ToString, so renaming or respelling a
    ''' member changes the key that is read and written and orphans existing data.
    ''' </summary>
    Private Enum FilerNodeKey
        name1
        name2
        street
        city
        state
        zip
        filer_fedral_id
        filer_fedral_id_type
        filerContactName
        filerTitle
        filer_phone
        filerFax
        filerEMail
    End Enum

    Private Sub ImportData_I1099sXml() Implements I1099sXml.ImportData
        ImportData()
    End Sub
    Private Sub LoadExistingData(ByVal arg As Object) Implements I1099sXml.LoadExistingData
        ' Name and address fields are read from the child node; the remaining fields are read from
        ' the parent node itself.
        Dim NodeURI As String = ParentBO_.URI & "/" & c_AddressNodeName
        Dim NodeValue As String = ""

        With ParentBO_.HUDDATAPROVIDER
            Name1 = .getNodePropertyValue(NodeURI, FilerNodeKey.name1.ToString)
            Name2 = .getNodePropertyValue(NodeURI, FilerNodeKey.name2.ToString)

            Address.StreetAddress = .getNodePropertyValue(NodeURI, FilerNodeKey.street.ToString)
            Address.City = .getNodePropertyValue(NodeURI, FilerNodeKey.city.ToString)
            Address.State = .getNodePropertyValue(NodeURI, FilerNodeKey.state.ToString)

            ' A blank stored zip leaves the current value unchanged instead of clearing it; a
            ' non-blank one is passed through GetNumberString first.
            NodeValue = .getNodePropertyValue(NodeURI, FilerNodeKey.zip.ToString)
            If NodeValue.Trim.Length > 0 Then
                Address.Zip = GetNumberString(NodeValue)
            End If

            FedID = .getNodePropertyValue(ParentBO_.URI, FilerNodeKey.filer_fedral_id.ToString)

            ' Skipped when blank, so the type keeps its current value, NotSpecified by default. A
            ' non-numeric value makes CInt throw.
            NodeValue = .getNodePropertyValue(ParentBO_.URI, FilerNodeKey.filer_fedral_id_type.ToString)
            If NodeValue.Trim.Length > 0 Then
                FedIDType = CInt(NodeValue)
            End If

            ContactName = .getNodePropertyValue(ParentBO_.URI, FilerNodeKey.filerContactName.ToString)
            Title = .getNodePropertyValue(ParentBO_.URI, FilerNodeKey.filerTitle.ToString)

            ' Phone and fax follow the same rule as zip: a blank stored value keeps the current
            ' one, and a non-blank one goes through GetNumberString.
            NodeValue = .getNodePropertyValue(ParentBO_.URI, FilerNodeKey.filer_phone.ToString)
            If NodeValue.Trim.Length > 0 Then
                Phone = GetNumberString(NodeValue)
            End If

            NodeValue = .getNodePropertyValue(ParentBO_.URI, FilerNodeKey.filerFax.ToString)
            If NodeValue.Trim.Length > 0 Then
                Fax = GetNumberString(NodeValue)
            End If

            Email = .getNodePropertyValue(ParentBO_.URI, FilerNodeKey.filerEMail.ToString)
        End With
    End Sub
    Friend Function SaveData(ByRef StopProceed As Boolean) As Integer
        Dim NodeURI As String = ParentBO_.URI & "/" & c_AddressNodeName
        Dim iRet As Integer
        Dim tmpNodeURI As String
        Dim arg As Integer

        ' The child node is created before any writes, so the name and address properties set on
        ' NodeURI below have a node to land on.
        tmpNodeURI = ParentBO_.HUDDATAPROVIDER.createNode(c_AddressNodeName, ParentBO_.URI)
        With ParentBO_.HUDDATAPROVIDER
            .setNodePropertyValue(NodeURI, FilerNodeKey.name1.ToString, Name1)
            .setNodePropertyValue(NodeURI, FilerNodeKey.name2.ToString, Name2)

            .setNodePropertyValue(NodeURI, FilerNodeKey.street.ToString, Address.StreetAddress)
            .setNodePropertyValue(NodeURI, FilerNodeKey.city.ToString, Address.City)
            .setNodePropertyValue(NodeURI, FilerNodeKey.state.ToString, Address.State)
            ' Values are written as held, untrimmed; the Trim calls in ValidateSavingData only
            ' affect the checks.
            .setNodePropertyValue(NodeURI, FilerNodeKey.zip.ToString, Address.Zip)

            .setNodePropertyValue(ParentBO_.URI, FilerNodeKey.filer_fedral_id.ToString, FedID)
            ' The enum is stored as its integer text, for example "1" rather than a name, matching
            ' the CInt parse in LoadExistingData.
            arg = .setNodePropertyValue(ParentBO_.URI, FilerNodeKey.filer_fedral_id_type.ToString, CStr(FedIDType))
            .setNodePropertyValue(ParentBO_.URI, FilerNodeKey.filerContactName.ToString, ContactName)
            .setNodePropertyValue(ParentBO_.URI, FilerNodeKey.filerTitle.ToString, Title)

            .setNodePropertyValue(ParentBO_.URI, FilerNodeKey.filer_phone.ToString, Phone)
            .setNodePropertyValue(ParentBO_.URI, FilerNodeKey.filerFax.ToString, Fax)
            .setNodePropertyValue(ParentBO_.URI, FilerNodeKey.filerEMail.ToString, Email)
        End With
        Return iRet
    End Function
    Private Function SaveData_I1099sXml(ByRef StopProceed As Boolean) As Integer Implements I1099sXml.SaveData
        Return SaveData(StopProceed)
    End Function
    ''' <summary>
    ''' Throws on the first rule that fails, so only one message is reported at a time. Lengths are
    ''' measured after trimming. Only Name1 is required; every other field may be empty.
    ''' </summary>
    Friend Sub ValidateSavingData(ByRef StopProceed As Boolean)
        If Name1.Trim.Length = 0 Then
            Throw New Exception("Filer Name1 is required.")
        End If
        If Name1.Trim.Length > NAME_MAX_LEN Then
            Throw New Exception("Filer Name1 can not be more than " & NAME_MAX_LEN & " characters.")
        End If
        If Name2.Trim.Length > NAME_MAX_LEN Then
            Throw New Exception("Filer Name2 can not be more than " & NAME_MAX_LEN & " characters.")
        End If

        If ContactName.Trim.Length > CONTACT_NAME_MAX_LEN Then
            Throw New Exception("Filer Contact Name can not be more than " & CONTACT_NAME_MAX_LEN & " characters.")
        End If
        If Title.Trim.Length > TITLE_MAX_LEN Then
            Throw New Exception("Filer Title can not be more than " & TITLE_MAX_LEN & " characters.")
        End If

        If Address.StreetAddress.Trim.Length > NAME_MAX_LEN Then
            Throw New Exception("Filer Address can not be more than " & NAME_MAX_LEN & " characters.")
        End If
        ' State is limited to two characters, for example a two-letter code.
        If Address.State.Trim.Length > 2 Then
            Throw New Exception("Filer State can not be more than " & 2 & " characters.")
        End If
        If Address.City.Trim.Length > NAME_MAX_LEN Then
            Throw New Exception("Filer City can not be more than " & NAME_MAX_LEN & " characters.")
        End If
        ' An empty zip is allowed. Otherwise only 5 or 9 characters pass, so "12345" and
        ' "123456789" pass, while "12345-6789" (10) fails.
        If Address.Zip.Trim.Length > 0 Then
            If Address.Zip.Trim.Length <> 5 AndAlso _
                Address.Zip.Trim.Length <> 9 Then

                Throw New Exception("Filer Zip must be " & 5 & " or " & 9 & " characters.")
            End If
        End If

        If Email.Trim.Length > EMAIL_MAX_LEN Then
            Throw New Exception("Filer Email can not be more than " & EMAIL_MAX_LEN & " characters.")
        End If
    End Sub
    Private Sub ValidateSavingData_I1099sXml(ByRef StopProceed As Boolean) Implements I1099sXml.ValidateSavingData
        ValidateSavingData(StopProceed)
    End Sub
    Friend Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, ByVal SellerID As String)
    End Sub
    Private Sub ValidatePrintingData_I1099sXml(ByVal PrintOption As I1099sXml.PrintingForm, ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData
        ValidatePrintingData(PrintOption, SellerID)
    End Sub

#End Region

    ''' <summary>
    ''' Builds the web-service record from the current field values and returns a new object each
    ''' time. This does not change the filer, so it does not touch the dirty flag.
    ''' </summary>
    Friend Function GetFilledFilerData(ByVal FilerPassword As String) As WebSvcHUD1099s.FilerData
        Dim FilerData_ As WebSvcHUD1099s.FilerData = Nothing
        ' This local shadows the Address_ field inside the method. Address_ here is the
        ' web-service AddressData, while the Address property still reads the filer's own address.
        Dim Address_ As WebSvcHUD1099s.AddressData = Nothing

        FilerData_ = New WebSvcHUD1099s.FilerData
        Address_ = New WebSvcHUD1099s.AddressData
        With Address_
            .StreetAddress = Address.StreetAddress
            .City = Address.City
            .State = Address.State
            .Zip = Address.Zip
        End With

        With FilerData_
            .Name1 = Name1
            .Name2 = Name2
            .Title = Title
            .ContactName = ContactName
            .Phone = Phone
            .Fax = Fax
            .Email = Email

            ' Reads the backing enum directly. NotSpecified, and any other value set through the
            ' Integer property, falls through to None.
            Select Case FedIDType_
                Case TaxIdType.IndividualPersonSSN
                    .TaxIDType = WebSvcHUD1099s.FilerTaxIdType.SSN
                Case TaxIdType.CompanyEIN
                    .TaxIDType = WebSvcHUD1099s.FilerTaxIdType.EIN
                Case Else
                    .TaxIDType = WebSvcHUD1099s.FilerTaxIdType.None
            End Select
            .TaxID = FedID

            ' Only the encrypted form of the password goes into the record; the plain text passed
            ' in is not stored on the filer.
            .FillerPassword = DefaultSettings.Encrypt(FilerPassword, False)

            .Address = Address_
        End With
        Return FilerData_
    End Function

End Class
