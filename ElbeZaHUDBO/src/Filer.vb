' Holds the filer's identity, contact and address fields for a 1099-S business object. It loads
' them from default settings, validates them, writes them as XML and builds the web-service
' payload. Every setter asks the shared _1099s object's CanModifyData before storing a changed
' value and then sets its MarkDirty, and the owned S1099Address does the same through its events,
' so edits are silently dropped when modification is not allowed. ImportData fills the fields
' through those same setters. SaveData writes through the parent Purchase's Manager.TextWriter,
' GetFilledFilerData maps the fields for submission, and GetFieldData supplies report tags.
Imports ElbeZa.HUD.BO.Common
Imports ElbeZa.HUD.BO.WebSvcHUD1099s

Public Class Filer
    Implements I1099sXml


    Friend Const c_AddressNodeName As String = "filer_address"
    Private Name1_ As String = ""
    Private Name2_ As String = ""
    ''' <summary>
    ''' WithEvents lets the handlers below answer BeforeDataChange and catch OnDataChanged; the
    ''' address cannot accept an edit unless a handler sets its CanChange flag to True.
    ''' </summary>
    Private WithEvents Address_ As S1099Address
    Private FedID_ As String = ""
    ''' <summary>
    ''' None is the starting value and maps to FilerTaxIdType.None when the payload is built.
    ''' </summary>
    Private FedIDType_ As Constants.TaxIdType = Constants.TaxIdType.None
    Private ContactName_ As String = ""
    Private Title_ As String = ""
    Private Phone_ As String = ""
    Private Fax_ As String = ""
    Private Email_ As String = ""
    ''' <summary>
    ''' Shared 1099-S object that supplies CanModifyData and Is1099Submitted and receives MarkDirty;
    ''' this class keeps no dirty state of its own.
    ''' </summary>
    Private s1099BO_ As _1099s
    ''' <summary>
    ''' Only its Manager.TextWriter is used, as the XML destination in SaveData.
    ''' </summary>
    Private ParentBO_ As Purchase


    Friend Sub New(ByVal s1099BO As _1099s, ByVal Parent As Purchase)
        s1099BO_ = s1099BO
        ParentBO_ = Parent

        ' Assigned to the WithEvents field, so the Handles clauses below attach to this instance.
        Address_ = New S1099Address
    End Sub


    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal value As Boolean)
            ' Forwards the flag as given to the owning _1099s object.
            s1099BO_.MarkDirty = value
        End Set
    End Property

    Public Property Name1() As String
        Get
            Return Name1_
        End Get
        Set(ByVal Value As String)
            ' Unchanged values and edits made while CanModifyData is False are ignored without
            ' error, and every setter below follows this pattern. VB treats Nothing and "" as
            ' equal in this comparison, so assigning Nothing to an empty field does nothing.
            If Name1_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                Name1_ = Value
            End If
        End Set
    End Property

    Public Property Name2() As String
        Get
            Return Name2_
        End Get
        Set(ByVal Value As String)
            If Name2_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                Name2_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Address() As S1099Address
        Get
            Return Address_
        End Get
    End Property

    Public Property FedID() As String
        Get
            Return FedID_
        End Get
        Set(ByVal Value As String)
            If FedID_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                FedID_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Integer over the TaxIdType enum field; the comparison and assignment convert
    ''' between the two implicitly.
    ''' </summary>
    Public Property FedIDType() As Integer
        Get
            Return FedIDType_
        End Get
        Set(ByVal Value As Integer)
            If FedIDType_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                FedIDType_ = Value
            End If
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return ContactName_
        End Get
        Set(ByVal Value As String)
            If ContactName_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                ContactName_ = Value
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return Title_
        End Get
        Set(ByVal Value As String)
            If Title_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                Title_ = Value
            End If
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return Phone_
        End Get
        Set(ByVal Value As String)
            If Phone_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                Phone_ = Value
            End If
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return Fax_
        End Get
        Set(ByVal Value As String)
            If Fax_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                Fax_ = Value
            End If
        End Set
    End Property

    Public Property Email() As String
        Get
            Return Email_
        End Get
        Set(ByVal Value As String)
            If Email_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                Email_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Answers the address's ByRef query, so address edits follow the same CanModifyData rule as
    ''' the filer's own fields.
    ''' </summary>
    Private Sub Address__BeforeDataChange(ByRef CanChange As Boolean) Handles Address_.BeforeDataChange
        CanChange = s1099BO_.CanModifyData
    End Sub

    ''' <summary>
    ''' Any accepted address edit marks the whole 1099-S object dirty.
    ''' </summary>
    Private Sub Address__OnDataChanged() Handles Address_.OnDataChanged
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Unlike ImportData, this refuses outright with an exception once the 1099-S is submitted,
    ''' instead of letting the guarded setters drop each value.
    ''' </summary>
    Public Sub ReImport()
        Dim ErrorMsg As String = "Can not import filer's information." & vbCrLf & _
            "1099-S information has already been submitted."

        If s1099BO_.Is1099Submitted = True Then
            Throw New Exception(ErrorMsg)
        End If

        ImportData()
    End Sub

    ''' <summary>
    ''' Copies each field from a new Default1099Settings through the public setters, so each copy is
    ''' checked against CanModifyData and marks dirty only if it changes a value. The zip passes
    ''' through GetNumberString first; the other fields are copied as they are.
    ''' </summary>
    Friend Sub ImportData() Implements I1099sXml.ImportData
        Dim SettingsDS As Default1099Settings = Nothing

        SettingsDS = New Default1099Settings

        With SettingsDS
            Name1 = .Name1
            Name2 = .Name2

            Address.StreetAddress = .Address.StreetAddress
            Address.City = .Address.City
            Address.State = .Address.State
            Address.Zip = GetNumberString(SettingsDS.Address.Zip)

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
    ''' Emits a Filer element carrying the federal ID, its type and the contact attributes, then a
    ''' nested Address element. Attributes must be written before WriteStartElement opens the child,
    ''' which is why the order matters here. Name1 and Name2 are written on the Address element, not
    ''' on Filer, and FedIDType is written as its integer value.
    ''' </summary>
    Friend Sub SaveData() Implements I1099sXml.SaveData
        With ParentBO_.Manager.TextWriter
            .WriteStartElement("Filer")

            .WriteAttributeString("filer_fedral_id", FedID)
            .WriteAttributeString("filer_fedral_id_type", FedIDType)
            .WriteAttributeString("filerContactName", ContactName)
            .WriteAttributeString("filerTitle", Title)
            .WriteAttributeString("filer_phone", Phone)
            .WriteAttributeString("filerFax", Fax)
            .WriteAttributeString("filerEMail", Email)

            ParentBO_.Manager.TextWriter.WriteStartElement("Address")

            .WriteAttributeString("name1", Name1)
            .WriteAttributeString("name2", Name2)
            .WriteAttributeString("address1", Address_.StreetAddress)
            .WriteAttributeString("city", Address_.City)
            .WriteAttributeString("state", Address_.State)
            .WriteAttributeString("zip", Address_.Zip)

            ' Closes Address; the following WriteEndElement closes Filer, leaving the writer
            ' balanced for whatever the parent writes next.
            ParentBO_.Manager.TextWriter.WriteEndElement()

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Checks trimmed lengths in a fixed order and throws on the first failure, so the caller sees
    ''' one message at a time. Name1 is the one field that must be non-empty.
    ''' </summary>
    Friend Sub ValidateSavingData() Implements I1099sXml.ValidateSavingData
        Dim FieldLength As Integer

        If Name1.Trim.Length = 0 Then
            Throw New Exception("Filer Name1 is required.")
        End If

        FieldLength = Constants.NAME_MAX_LEN
        If Name1.Trim.Length > FieldLength Then
            Throw New Exception("Filer Name1 can not be more than " & FieldLength & " characters.")
        End If

        FieldLength = Constants.NAME_MAX_LEN
        If Name2.Trim.Length > FieldLength Then
            Throw New Exception("Filer Name2 can not be more than " & FieldLength & " characters.")
        End If

        FieldLength = Constants.CONTACT_NAME_MAX_LEN
        If ContactName.Trim.Length > FieldLength Then
            Throw New Exception("Filer Contact Name can not be more than " & FieldLength & " characters.")
        End If

        FieldLength = Constants.TITLE_MAX_LEN
        If Title.Trim.Length > FieldLength Then
            Throw New Exception("Filer Title can not be more than " & FieldLength & " characters.")
        End If

        FieldLength = Constants.STREET_MAX_LEN
        If Address.StreetAddress.Trim.Length > FieldLength Then
            Throw New Exception("Filer Address can not be more than " & FieldLength & " characters.")
        End If

        FieldLength = Constants.STATE_MAX_LEN
        If Address.State.Trim.Length > FieldLength Then
            Throw New Exception("Filer State can not be more than " & FieldLength & " characters.")
        End If

        FieldLength = Constants.CITY_MAX_LEN
        If Address.City.Trim.Length > FieldLength Then
            Throw New Exception("Filer City can not be more than " & FieldLength & " characters.")
        End If

        ' An empty zip passes. Otherwise its trimmed length must equal exactly ZIP_MIN_LEN or
        ' ZIP_MAX_LEN, and no length in between is accepted.
        If Address.Zip.Trim.Length > 0 AndAlso Address.Zip.Trim.Length <> Constants.ZIP_MIN_LEN AndAlso Address.Zip.Trim.Length <> Constants.ZIP_MAX_LEN Then
            Throw New Exception("Filer Zip must be " & Constants.ZIP_MIN_LEN & " or " & Constants.ZIP_MAX_LEN & " characters.")
        End If

        FieldLength = Constants.EMAIL_MAX_LEN
        If Email.Trim.Length > FieldLength Then
            Throw New Exception("Filer Email can not be more than " & FieldLength & " characters.")
        End If
    End Sub

    Friend Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData

    End Sub

#Region " Submitting the data to web serv. "

    ''' <summary>
    ''' Builds the submission payload from the current property values rather than from saved XML;
    ''' the address goes into a separate AddressData that is attached last.
    ''' </summary>
    Friend Function GetFilledFilerData(ByVal FilerPassword As String) As FilerData
        Dim Filer1099Data As FilerData = Nothing
        Dim FilerAddress As AddressData = Nothing

        Filer1099Data = New FilerData

        FilerAddress = New AddressData
        With FilerAddress
            .StreetAddress = Address_.StreetAddress
            .City = Address_.City
            .State = Address_.State
            .Zip = Address_.Zip
        End With

        With Filer1099Data
            .Name1 = Name1
            .Name2 = Name2
            .Title = Title
            .ContactName = ContactName
            .Phone = Phone
            .Fax = Fax
            .Email = Email

            ' Maps the local enum onto the service's: SSN to SSN, FIN to EIN, and None or any
            ' other value to None.
            Select Case FedIDType_
                Case Constants.TaxIdType.SSN
                    .TaxIDType = FilerTaxIdType.SSN

                Case Constants.TaxIdType.FIN
                    .TaxIDType = FilerTaxIdType.EIN

                Case Else
                    .TaxIDType = FilerTaxIdType.None
            End Select
            .TaxID = FedID
            ' The password is run through Default1099Settings.Encrypt with False as the second
            ' argument before it goes into the payload; it is not kept on this object.
            .FillerPassword = Default1099Settings.Encrypt(FilerPassword, False)

            .Address = FilerAddress
        End With

        Return Filer1099Data
    End Function
#End Region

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

#Region " Report fields handling "

    ''' <summary>
    ''' Accepts only the tags NameAddress and FedID. Any other name leaves Result as Nothing and
    ''' throws.
    ''' </summary>
    Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing

            If FieldName = "NameAddress" Then
                Result = GetNameAddress
            End If

            If FieldName = "FedID" Then
                Result = FedID
            End If

            If Result Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If

            Return Result
        End Get
    End Property

    ''' <summary>
    ''' Joins Name1, Name2 and the full address, adding a line break only between non-empty parts.
    ''' Example: Name1 "Acme", Name2 "" and an address of two lines give "Acme", a break, then those
    ''' two lines. With Name1 also empty, the result starts directly with the address. Name1 itself
    ''' is not trimmed.
    ''' </summary>
    Protected ReadOnly Property GetNameAddress() As String
        Get
            Dim sAddress As String

            Dim Result As String = ""
            Result = Name1
            If Name2.Trim.Length > 0 Then
                If Result.Trim.Length > 0 Then
                    Result &= vbCrLf
                End If
                Result &= Name2
            End If

            sAddress = Address.getFullAddress
            If sAddress.Trim.Length > 0 Then
                If Result.Trim.Length > 0 Then
                    Result &= vbCrLf
                End If
                Result &= sAddress
            End If

            Return Result
        End Get
    End Property
#End Region


End Class
