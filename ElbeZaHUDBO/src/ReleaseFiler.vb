' Holds a release-track filer's company, contact, address and federal tax ID, and moves that data
' between default settings, an XML order document and the filer-account web service. The public
' setters and the address edits reported through the RTAddress events first ask CanModifyData,
' then record the change through DataChanged. Both defer to the owning ReleaseTrack when one was
' given and otherwise use this object's own flag. ImportData fills the fields from
' DefaultRTSettings, SaveData writes them as a Filer element, and CreateAccount checks them with
' ValidateSavingData before sending them through GetFilledWebSrvcFilerData.
Imports System.Xml
Imports ElbeZa.HUD.BO.WebSrvcRelTrack

Public Class ReleaseFiler

    Private Enum FilerNodeKey
        Company
        ContactName
        Phone
        Email
        filer_fedral_id
        filer_fedral_id_type
    End Enum

    Private Company_ As String = ""
    Private ContactName_ As String = ""
    Private Phone_ As String = ""
    Private Email_ As String = ""

    ''' <summary>
    ''' Declared WithEvents so the Address__ handlers below receive its change events. The Address
    ''' property exposes it read-only, so callers edit its fields but never replace the instance.
    ''' </summary>
    Private WithEvents Address_ As RTAddress
    Private FedID_ As String = ""
    Private FedIDType_ As Constants.TaxIdType = Constants.TaxIdType.None

    ''' <summary>
    ''' This is Nothing when the public constructor is used; the filer is then standalone and keeps
    ''' its own lock and dirty state.
    ''' </summary>
    Private ReleaseTrackBO_ As ReleaseTrack = Nothing
    Private ParentBO_ As Purchase = Nothing
    Private mbDataChanged_ As Boolean = False

    ''' <summary>
    ''' With DefaultLoad True the fields are filled from DefaultRTSettings at once. No ReleaseTrack
    ''' is attached, so every default that differs from the empty initial value passes CanModifyData
    ''' and sets mbDataChanged_. A default-loaded filer therefore usually reports IsDirty True.
    ''' </summary>
    Public Sub New(ByVal DefaultLoad As Boolean)
        MyBase.New()
        Address_ = New RTAddress
        If DefaultLoad Then ImportData()
    End Sub

    ''' <summary>
    ''' With a ReleaseTrack attached, edit permission and dirty marking both go to that object.
    ''' Nothing is imported here; ReImport or ImportData must be called for that.
    ''' </summary>
    Friend Sub New(ByVal RTrackBO As ReleaseTrack, _
                         ByVal Parent As Purchase)
        ReleaseTrackBO_ = RTrackBO
        ParentBO_ = Parent
        Address_ = New RTAddress
    End Sub

    ''' <summary>
    ''' A standalone filer can always be edited, while an attached one follows
    ''' ReleaseTrackBO_.CanModifyData.
    ''' </summary>
    Private Function CanModifyData() As Boolean
        Dim bCanModify As Boolean = False

        If ReleaseTrackBO_ Is Nothing Then
            bCanModify = True
        Else
            bCanModify = ReleaseTrackBO_.CanModifyData
        End If
        Return bCanModify
    End Function

    ''' <summary>
    ''' When attached, edits are reported through ReleaseTrackBO_.MarkDirty, so the owner tracks
    ''' changes made here instead of this object.
    ''' </summary>
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal value As Boolean)
            If ReleaseTrackBO_ Is Nothing Then
                mbDataChanged_ = value
            Else
                ReleaseTrackBO_.MarkDirty = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The result only means something for a standalone filer. With a ReleaseTrack attached,
    ''' changes went to its MarkDirty, so this returns False.
    ''' </summary>
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Dim bDirty As Boolean = False
            If ReleaseTrackBO_ Is Nothing Then _
                        bDirty = mbDataChanged_
            Return bDirty
        End Get
    End Property

    Public Property Company() As String
        Get
            Return Company_
        End Get
        Set(ByVal Value As String)
            ' The setter does nothing, and raises no error, when the value is unchanged or editing
            ' is locked. VB string comparison treats Nothing as "", so assigning Nothing to an
            ' empty field changes nothing. The other setters follow the same pattern.
            If Company_ <> Value AndAlso CanModifyData() Then
                DataChanged = True
                Company_ = Value
            End If
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return ContactName_
        End Get
        Set(ByVal Value As String)
            If ContactName_ <> Value AndAlso CanModifyData() Then
                DataChanged = True
                ContactName_ = Value
            End If
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return Phone_
        End Get
        Set(ByVal Value As String)
            If Phone_ <> Value AndAlso CanModifyData() Then
                DataChanged = True
                Phone_ = Value
            End If
        End Set
    End Property

    Public Property Email() As String
        Get
            Return Email_
        End Get
        Set(ByVal Value As String)
            If Email_ <> Value AndAlso CanModifyData() Then
                DataChanged = True
                Email_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Address() As RTAddress
        Get
            Return Address_
        End Get
    End Property

    Public Property FedID() As String
        Get
            Return FedID_
        End Get
        Set(ByVal Value As String)
            If FedID_ <> Value AndAlso CanModifyData() Then
                DataChanged = True
                FedID_ = Value
            End If
        End Set
    End Property

    Public Property FedIDType() As Integer
        Get
            Return FedIDType_
        End Get
        Set(ByVal Value As Integer)
            ' FedIDType_ is a Constants.TaxIdType, but the property exposes it as Integer, and the
            ' setter stores the Integer back into the enum field.
            If FedIDType_ <> Value AndAlso CanModifyData() Then
                DataChanged = True
                FedIDType_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' RTAddress passes CanChange by reference. Setting it from CanModifyData applies the same lock
    ''' to address edits as to this class's own setters.
    ''' </summary>
    Private Sub Address__BeforeDataChange(ByRef CanChange As Boolean) Handles Address_.BeforeDataChange
        CanChange = CanModifyData()
    End Sub

    Private Sub Address__OnDataChanged() Handles Address_.OnDataChanged
        DataChanged = True
    End Sub

    Public Sub ReImport()
        Dim strMsg As String = "Can not import filer's information." & vbCrLf & "Release Track Order information has already been submitted."

        ' A standalone filer has no order to protect, so ReImport returns without importing. A
        ' submitted order throws instead.
        If ReleaseTrackBO_ Is Nothing Then Exit Sub
        If ReleaseTrackBO_.IsReleaseTrackSubmitted Then _
                            Throw New Exception(strMsg)

        ImportData()
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: field validation, password length, password match, building
    ''' the request, mapping the tax ID type, then the web call. Any failure before the call throws,
    ''' so nothing is sent.
    ''' </summary>
    Public Function CreateAccount(ByVal NewPwd As String, ByVal ReNewPwd As String) As String
        Dim strReturnMsg As String = ""
        Dim FilerData As FilerDetail = Nothing
        Dim RelTrackObj As RT = Nothing
        Dim authHeader As AuthHeader
        Dim RetOder As ResposeOrder = Nothing

        ValidateSavingData()

        If NewPwd.Length < Constants.PWD_MIN_LEN Or NewPwd.Length > Constants.PWD_MAX_LEN Then
            Throw New Exception("Password must be between " & Constants.PWD_MIN_LEN & " or " & Constants.PWD_MAX_LEN & " characters.")
        End If

        If Not String.Equals(NewPwd, ReNewPwd) Then
            Throw New Exception("The passwords you typed do not match. Type new password in both boxes.")
        End If

        FilerData = GetFilledWebSrvcFilerData(NewPwd)

        ' Maps this library's TaxIdType onto the web service's TaxIdType. A value other than None,
        ' EIN or SSN leaves TaxIdTypeID unset here.
        If FedIDType = Constants.TaxIdType.None Then Throw New Exception("Filer Fed ID Type is required.")
        If FedIDType = Constants.TaxIdType.EIN Then
            FilerData.TaxIdTypeID = TaxIdType.EIN
        ElseIf FedIDType = Constants.TaxIdType.SSN Then
            FilerData.TaxIdTypeID = TaxIdType.SSN
        End If

        '--- Call webService
        RelTrackObj = New RT
        authHeader = New AuthHeader

        '--- Assign the authentication phrase to the proxy class object
        authHeader.UserName = "YOUR_SERVICE_USER_NAME"
        authHeader.Pwd = "YOUR_SERVICE_PASSWORD"
        ' Assigning AuthHeaderValue attaches the header to calls made through this proxy instance.
        RelTrackObj.AuthHeaderValue = authHeader

        RetOder = RelTrackObj.CreateFilerAccount(FilerData)

        ' On Success the service message is returned, and on HardError it is thrown. Any other
        ' ReturnType falls through and returns an empty string.
        Select Case RetOder.ReturnType
            Case ReturnTypeID.Success
                strReturnMsg = RetOder.Message
            Case ReturnTypeID.HardError
                Throw New Exception(RetOder.Message)
        End Select

        Return strReturnMsg
    End Function

    ''' <summary>
    ''' Assigns through the public properties, so each value is subject to CanModifyData and marks
    ''' the data changed when it differs. Zip is passed through Common.GetNumberString before it is
    ''' assigned.
    ''' </summary>
    Friend Sub ImportData()
        Dim DefVals As DefaultRTSettings = Nothing

        DefVals = New DefaultRTSettings()
        With DefVals
            Company = .Company
            ContactName = .ContactName
            Phone = .Phone
            Email = .Email

            Address.StreetAddress = .Address.StreetAddress
            Address.City = .Address.City
            Address.State = .Address.State
            Address.Zip = Common.GetNumberString(.Address.Zip)

            FedID = .FedID
            FedIDType = .FedIDType
        End With
    End Sub

    ''' <summary>
    ''' Appends a Filer element, with its attributes and a nested Address child, to the parent
    ''' manager's shared writer. The writer's current position decides where the element lands, and
    ''' the writer is left open. A standalone filer writes nothing.
    ''' </summary>
    Friend Sub SaveData()
        Dim XMLUtil As XmlTextWriter = Nothing

        If ParentBO_ Is Nothing Then Exit Sub

        XMLUtil = ParentBO_.Manager.TextWriter
        XMLUtil.WriteStartElement("Filer")

        XMLUtil.WriteAttributeString("Company", Company)
        XMLUtil.WriteAttributeString("filerContactName", ContactName)
        XMLUtil.WriteAttributeString("filer_phone", Phone)
        XMLUtil.WriteAttributeString("filerEMail", Email)

        XMLUtil.WriteAttributeString("filer_fedral_id", FedID)
        ' The tax ID type is written as its integer value, not its enum name.
        XMLUtil.WriteAttributeString("filer_fedral_id_type", CStr(FedIDType))

        XMLUtil.WriteStartElement("Address")
        XMLUtil.WriteAttributeString("address1", Address.StreetAddress)
        XMLUtil.WriteAttributeString("city", Address.City)
        XMLUtil.WriteAttributeString("state", Address.State)
        XMLUtil.WriteAttributeString("zip", Address.Zip)
        XMLUtil.WriteEndElement()

        XMLUtil.WriteEndElement()
        XMLUtil = Nothing
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and throws on the first failure, so each message names
    ''' one field. Lengths are measured after Trim, but the stored values stay untrimmed.
    ''' </summary>
    Friend Sub ValidateSavingData()

        If Company.Trim.Length = 0 Then
            Throw New Exception("Filer Firm Name is required.")
        ElseIf Company.Trim.Length > Constants.NAME_MAX_LEN Then
            Throw New Exception("Filer Firm Name can not be more than " & Constants.NAME_MAX_LEN & " characters.")
        End If


        If ContactName.Trim.Length = 0 Then
            Throw New Exception("Filer Contact Name is required.")
        ElseIf ContactName.Trim.Length > Constants.CONTACT_NAME_MAX_LEN Then
            Throw New Exception("Filer Contact Name can not be more than " & Constants.CONTACT_NAME_MAX_LEN & " characters.")
        End If

        If Phone.Trim.Length = 0 Then
            Throw New Exception("Filer Phone # is required.")
        ElseIf Phone.Trim.Length > 30 Then
            Throw New Exception("Filer Phone # can not be more than " & 30 & " characters.")
        End If


        If Email.Trim.Length = 0 Then
            Throw New Exception("Filer Email is required.")
        ElseIf Email.Trim.Length > Constants.EMAIL_MAX_LEN Then
            Throw New Exception("Filer Email can not be more than " & Constants.EMAIL_MAX_LEN & " characters.")
        End If


        If Address.StreetAddress.Trim.Length = 0 Then
            Throw New Exception("Filer street address is required.")
        ElseIf Address.StreetAddress.Trim.Length > Constants.STREET_MAX_LEN Then
            Throw New Exception("Filer street address can not be more than " & Constants.STREET_MAX_LEN & " characters.")
        End If

        If Address.State.Trim.Length = 0 Then
            Throw New Exception("Filer state is required.")
        ElseIf Address.State.Trim.Length > Constants.STATE_MAX_LEN Then
            Throw New Exception("Filer state can not be more than " & Constants.STATE_MAX_LEN & " characters.")
        End If

        If Address.City.Trim.Length = 0 Then
            Throw New Exception("Filer city is required.")
        ElseIf Address.City.Trim.Length > Constants.CITY_MAX_LEN Then
            Throw New Exception("Filer city can not be more than " & Constants.CITY_MAX_LEN & " characters.")
        End If

        ' After trimming, the zip must be exactly ZIP_MIN_LEN or ZIP_MAX_LEN characters long. A
        ' length between the two also fails.
        If Address.Zip.Trim.Length = 0 Then
            Throw New Exception("Filer zip is required.")
        ElseIf Address.Zip.Trim.Length > 0 AndAlso _
                        Address.Zip.Trim.Length <> Constants.ZIP_MIN_LEN AndAlso _
                        Address.Zip.Trim.Length <> Constants.ZIP_MAX_LEN Then

            Throw New Exception("Filer zip must be " & Constants.ZIP_MIN_LEN & " or " & Constants.ZIP_MAX_LEN & " characters.")
        End If

        If FedID.Trim.Length = 0 Then
            Throw New Exception("Filer Fed ID # is required.")
        ElseIf FedID.Trim.Length <> Constants.TAXID_MAX_UNFORMATTED_LENGTH Then
            Throw New Exception("Filer Fed ID # must be " & Constants.TAXID_MAX_UNFORMATTED_LENGTH & " characters.")
        End If


        If FedIDType = Constants.TaxIdType.None Then Throw New Exception("Filer Fed ID Type is required.")
    End Sub

    ''' <summary>
    ''' Builds a fresh service request from the current values without validating them.
    ''' CreateAccount runs ValidateSavingData first.
    ''' </summary>
    Friend Function GetFilledWebSrvcFilerData(ByVal FilerPassword As String) As FilerDetail
        Dim objFilerData As FilerDetail = Nothing
        Dim objAddress As AddressDetail = Nothing

        objFilerData = New FilerDetail
        objAddress = New AddressDetail
        With objAddress
            .Address1 = Address.StreetAddress
            .City = Address.City
            .State = Address.State
            .Zip = Address.Zip
        End With

        With objFilerData
            .CompanyName = Company
            .ContactName = ContactName
            .ContactPhone = Phone
            .ContactEmail = Email
            .TaxID = FedID

            ' The password leaves this object only in encrypted form, with the key the other order calls use.
            .FillerPassword = ElbeZa.EncryptDecrypt.Encrypt(FilerPassword, "ENCRYPTION_KEY_PLACEHOLDER", False)
            .Address = objAddress
        End With

        Return objFilerData
    End Function

    ''' <summary>
    ''' This is the default property, so filer("Phone") returns the phone. Names match
    ''' case-sensitively: "email" works but "Email" throws. Company_, ContactName_, Phone_ and
    ''' Email_ start as "" and the setters never store Nothing, so an empty known field returns "",
    ''' while an unknown name leaves strVal Nothing.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim strVal As String = Nothing
            Select Case FieldName
                Case "FirmHeader"
                    strVal = Common.getFullAddress(Company_, _
                                                        Address_.StreetAddress, _
                                                        Address_.City, Address_.State, _
                                                        Address_.Zip, Constants.AddressCombinedType.StreetCityZip)
                Case "Company"
                    strVal = Company_

                Case "ContactName"
                    strVal = ContactName_

                ' VAddress and HAddress differ only in the combine style passed. Neither includes
                ' the company, unlike FirmHeader.
                Case "VAddress"
                    strVal = Common.getFullAddress("", _
                                                        Address_.StreetAddress, _
                                                        Address_.City, Address_.State, _
                                                        Address_.Zip, Constants.AddressCombinedType.StreetCityZip)

                Case "HAddress"
                    strVal = Common.getFullAddress("", _
                                                        Address_.StreetAddress, _
                                                        Address_.City, Address_.State, _
                                                        Address_.Zip, Constants.AddressCombinedType.CityStateZip)

                Case "Phone"
                    strVal = Phone_

                Case "email"
                    strVal = Email_
            End Select

            If strVal Is Nothing Then _
                Throw New Exception(FieldName & " Not an valid field tag.")
            Return strVal
        End Get
    End Property


End Class
