' Holds the release-tracking order for one purchase: the order type, the confirmation number, the
' statutory language settings, contact and charge details returned by the web service, the invoice
' and mailing addresses, the parties, and the property and seller forwarding addresses. Data comes
' in from the parent Purchase through ImportData and from the service response through
' UpdateOrderSubmitionInfo. It goes out as a service request through GetFilledWebSrvcOrder, as XML
' through SaveData, and as formatted strings through the default GetFieldData indexer. Property
' setters and the confirmation methods mark the owning ReleaseTrack dirty through DataChanged.
' Once a confirmation number is set, CanModifyMe blocks order-type changes unless the manager is
' loading data, and ClearOrderConfirmationID returns the order to its unsubmitted state.
Imports System.Xml
Imports ElbeZa.HUD.BO.WebSrvcRelTrack
Public Class ReleaseOrderInfo
    ''' <summary>
    ''' Owning ReleaseTrack. It receives the dirty and submitted flags, decides through
    ''' CanModifyData whether addresses may be edited, and supplies TracksList for the charge
    ''' totals.
    ''' </summary>
    Private RTrackBO_ As ReleaseTrack
    ''' <summary>
    ''' Parent purchase. It supplies the Manager (loading state and shared XML writer), the borrower
    ''' and seller data, the property location and the GroupB file details.
    ''' </summary>
    Private ParentBO_ As Purchase

    ''' <summary>
    ''' Starts as LienRelease. ImportData switches it to TitleInsurance only for refinance
    ''' transactions, and nothing here switches it back.
    ''' </summary>
    Private OrderType_ As Constants.RTOrderType = Constants.RTOrderType.LienRelease
    ''' <summary>
    ''' A blank or whitespace value means the order has not been submitted. A non-blank value locks
    ''' OrderType through CanModifyMe.
    ''' </summary>
    Private ConfirmationID_ As String = ""

    ''' <summary>
    ''' ClearOrderConfirmationID replaces these objects rather than clearing them, so a reference
    ''' obtained earlier from InvoicePaymentAddress or ReleaseMailingAddress keeps the old values.
    ''' </summary>
    Private InvAdd_ As Address = Nothing
    Private ReleaseMailingAdd_ As Address = Nothing

    ''' <summary>
    ''' These three fields work together: whenever the mandatory flag becomes True, the include flag
    ''' is forced to True as well.
    ''' </summary>
    Private IncludeStatuaryFlag_ As Boolean = False
    Private StatuaryLanguage_ As String = ""
    Private StatuaryMandatoryFlag_ As Boolean = False

    Private ValdaLorPhone_ As String = ""
    Private ValdaLorEmail_ As String = ""
    Private ValdaLorFax_ As String = ""

    Private VendorPhone_ As String = ""
    Private VendorEmail_ As String = ""
    Private VendorFax_ As String = ""
    ''' <summary>
    ''' The charge for one lien. GetFieldData multiplies it by the number of tracks in the owning
    ''' ReleaseTrack.
    ''' </summary>
    Private PerLienTrackChargeAmt_ As Double = 0


    Private WithEvents Buyer1_ As RTParty = Nothing
    Private WithEvents Buyer2_ As RTParty = Nothing
    Private WithEvents Seller1_ As RTParty = Nothing
    Private WithEvents Seller2_ As RTParty = Nothing
    ''' <summary>
    ''' Only the two address objects have event handlers in this class. Their BeforeDataChange and
    ''' OnDataChanged events are routed to the handlers at the end of the class.
    ''' </summary>
    Private WithEvents PropAddress_ As RTAddress = Nothing
    Private WithEvents SelForwardAddress_ As RTAddress = Nothing

    ''' <summary>
    ''' Holds any borrowers and sellers beyond the first two. The FName and LName rows in their
    ''' DataTable are appended to the names built in GetCombinedNames.
    ''' </summary>
    Private WithEvents grpBorrowers_ As RTBorrSellMoreBase
    Private WithEvents grpSellers_ As RTBorrSellMoreBase

    ''' <summary>
    ''' Creates every address, party and group up front, so no member property returns Nothing. The
    ''' parties and groups all share the same parent purchase.
    ''' </summary>
    Friend Sub New(ByVal ReleaseTrackBO As ReleaseTrack, ByVal Parent As Purchase)
        RTrackBO_ = ReleaseTrackBO
        ParentBO_ = Parent
        Me.InvAdd_ = New Address
        Me.ReleaseMailingAdd_ = New Address
        PropAddress_ = New RTAddress
        SelForwardAddress_ = New RTAddress

        Buyer1_ = New RTParty(ParentBO_)
        Buyer2_ = New RTParty(ParentBO_)
        Seller1_ = New RTParty(ParentBO_)
        Seller2_ = New RTParty(ParentBO_)

        grpBorrowers_ = New RTBorrSellMoreBase(ParentBO_)
        grpSellers_ = New RTBorrSellMoreBase(ParentBO_)
    End Sub

    ''' <summary>
    ''' Write-only bridge to the ReleaseTrack dirty flag. This class only ever sets it to True and
    ''' leaves clearing it to the ReleaseTrack.
    ''' </summary>
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal Value As Boolean)
            RTrackBO_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True while the manager is loading, so a saved order that has already been submitted
    ''' can be restored. Otherwise it returns True only while the confirmation number is blank after
    ''' trimming.
    ''' </summary>
    Friend ReadOnly Property CanModifyMe() As Boolean
        Get
            Dim bln As Boolean = False
            If (ParentBO_.Manager.LoadingData = True) Then
                bln = True
            Else
                bln = Me.ConfirmationID.Trim = ""
            End If

            Return bln
        End Get
    End Property
    Public Property OrderType() As Constants.RTOrderType
        Get
            Return OrderType_
        End Get
        Set(ByVal Value As Constants.RTOrderType)
            ' A change made after submission is silently ignored rather than rejected. For
            ' example, with ConfirmationID "ABC" and no load in progress, assigning TitleInsurance
            ' leaves OrderType_ unchanged and raises no exception.
            If OrderType_ <> Value AndAlso CanModifyMe = True Then
                DataChanged = True
                OrderType_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property ConfirmationID() As String
        Get
            Return ConfirmationID_
        End Get
    End Property

    Public Property IncludeStatuaryFlag() As Boolean
        Get
            Return IncludeStatuaryFlag_
        End Get
        Set(ByVal Value As Boolean)
            ' The change is recorded and then overridden when the mandatory flag is on. Setting
            ' False while the mandatory flag is True still marks the track dirty, but the field
            ' ends up True.
            If IncludeStatuaryFlag_ <> Value Then
                DataChanged = True
                IncludeStatuaryFlag_ = Value
                If StatuaryMandatoryFlag_ = True Then
                    IncludeStatuaryFlag_ = StatuaryMandatoryFlag_
                End If
            End If
        End Set
    End Property

    Public Property StatuaryMandatoryFlag() As Boolean
        Get
            Return StatuaryMandatoryFlag_
        End Get
        Friend Set(ByVal Value As Boolean)
            If StatuaryMandatoryFlag_ <> Value Then
                DataChanged = True
                StatuaryMandatoryFlag_ = Value
                If StatuaryMandatoryFlag_ = True Then
                    IncludeStatuaryFlag_ = StatuaryMandatoryFlag_
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property StatuaryLanguageExists() As Boolean
        Get
            ' Language that is only whitespace counts as absent.
            Return StatuaryLanguage_.Trim.Length > 0
        End Get
    End Property

    Friend Property StatuaryLanguage() As String
        Get
            Return StatuaryLanguage_
        End Get
        Set(ByVal Value As String)
            If StatuaryLanguage_ <> Value Then
                DataChanged = True
                StatuaryLanguage_ = Value
            End If
        End Set
    End Property

    Friend Property ValdaLorPhone() As String
        Get
            Return ValdaLorPhone_
        End Get
        Set(ByVal Value As String)
            If ValdaLorPhone_ <> Value Then
                DataChanged = True
                ValdaLorPhone_ = Value
            End If
        End Set
    End Property

    Friend Property ValdaLorEmail() As String
        Get
            Return ValdaLorEmail_
        End Get
        Set(ByVal Value As String)
            If ValdaLorEmail_ <> Value Then
                DataChanged = True
                ValdaLorEmail_ = Value
            End If
        End Set
    End Property

    Friend Property ValdaLorFax() As String
        Get
            Return ValdaLorFax_
        End Get
        Set(ByVal Value As String)
            If ValdaLorFax_ <> Value Then
                DataChanged = True
                ValdaLorFax_ = Value
            End If
        End Set
    End Property

    Friend Property VendorPhone() As String
        Get
            Return VendorPhone_
        End Get
        Set(ByVal Value As String)
            If VendorPhone_ <> Value Then
                DataChanged = True
                VendorPhone_ = Value
            End If
        End Set
    End Property

    Friend Property VendorEmail() As String
        Get
            Return VendorEmail_
        End Get
        Set(ByVal Value As String)
            If VendorEmail_ <> Value Then
                DataChanged = True
                VendorEmail_ = Value
            End If
        End Set
    End Property

    Friend Property VendorFax() As String
        Get
            Return VendorFax_
        End Get
        Set(ByVal Value As String)
            If VendorFax_ <> Value Then
                DataChanged = True
                VendorFax_ = Value
            End If
        End Set
    End Property

    Friend Property PerLienTrackChargeAmt() As Double
        Get
            Return PerLienTrackChargeAmt_
        End Get
        Set(ByVal Value As Double)
            If PerLienTrackChargeAmt_ <> Value Then
                DataChanged = True
                PerLienTrackChargeAmt_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the live object, so a caller that edits its fields does so without raising
    ''' DataChanged.
    ''' </summary>
    Friend ReadOnly Property InvoicePaymentAddress() As Address
        Get
            Return InvAdd_
        End Get

    End Property

    Friend ReadOnly Property ReleaseMailingAddress() As Address
        Get
            Return ReleaseMailingAdd_
        End Get
    End Property
    Public ReadOnly Property Buyer1() As RTParty
        Get
            Return Buyer1_
        End Get
    End Property
    Public ReadOnly Property Buyer2() As RTParty
        Get
            Return Buyer2_
        End Get
    End Property
    Public ReadOnly Property Seller1() As RTParty
        Get
            Return Seller1_
        End Get
    End Property
    Public ReadOnly Property Seller2() As RTParty
        Get
            Return Seller2_
        End Get
    End Property
    Public ReadOnly Property PropertyAddress() As RTAddress
        Get
            Return PropAddress_
        End Get
    End Property
    Public ReadOnly Property SellerForwardAddress() As RTAddress
        Get
            Return SelForwardAddress_
        End Get
    End Property
    Public ReadOnly Property MoreBorrowers() As RTBorrSellMoreBase
        Get
            Return grpBorrowers_
        End Get
    End Property
    Public ReadOnly Property MoreSellers() As RTBorrSellMoreBase
        Get
            Return grpSellers_
        End Get
    End Property

    ''' <summary>
    ''' Applies a service response to this order. The confirmation number is set first, which marks
    ''' the track dirty and flags it submitted when the number is non-blank. The remaining values
    ''' are written to the backing fields directly, so the setters' change checks and
    ''' mandatory-forcing logic do not run.
    ''' </summary>
    Friend Sub UpdateOrderSubmitionInfo(ByVal ResponseData As WebSrvcRelTrack.ResposeOrder)
        Dim R As WebSrvcRelTrack.ResposeOrder = ResponseData
        UpdateOrderConfirmationID(R.OrderConfirmationNo)

        Me.StatuaryLanguage_ = R.StatuaryLanguage
        'DO Not remove because update from updateconfirmationid
        'sets mandatory flag to true, and we may want to allow user to
        'change this mandstory flag when in Synched-only state
        Me.StatuaryMandatoryFlag_ = R.StatuaryMandatoryFlag
        ' The include flag depends only on whether language came back, not on the mandatory flag.
        ' With empty language and mandatory True it is False, yet the Statuary field tag still
        ' checks the mandatory flag separately.
        Me.IncludeStatuaryFlag_ = (Me.StatuaryLanguage_.Trim.Length > 0)

        ValdaLorPhone_ = R.ESPhone
        ValdaLorEmail_ = R.ESEmail
        ValdaLorFax_ = R.ESFax

        VendorPhone_ = R.VendorPhone
        VendorEmail_ = R.VendorEmail
        VendorFax_ = R.VendorFax
        PerLienTrackChargeAmt_ = R.PerLienChargeAmt

        ' Copies field by field into the existing Address objects, so references already handed
        ' out see the new values.
        CopyAddress(R.InvoicePaymentAddress, InvAdd_)
        CopyAddress(R.ReleaseMailAddress, ReleaseMailingAdd_)
        R = Nothing
    End Sub

    Private Sub CopyAddress(ByVal Source As WebSrvcRelTrack.ResposeAddress, _
                            ByVal Destination As Address)
        With Destination
            .Address1 = Source.Address1
            .Address2 = Source.Address2
            .City = Source.City
            .State = Source.State
            .Zip = Source.Zip
        End With
    End Sub

    ''' <summary>
    ''' Marks the track dirty even when the value has not changed. It only ever sets
    ''' SubmittedReleaseTrack to True: a blank value leaves that flag as it was, and clearing it is
    ''' left to ClearOrderConfirmationID.
    ''' </summary>
    Friend Sub UpdateOrderConfirmationID(ByVal Value As String)
        Me.ConfirmationID_ = Value
        DataChanged = True
        If ConfirmationID_.Trim.Length > 0 Then
            RTrackBO_.SubmittedReleaseTrack = True
        End If
    End Sub

    ''' <summary>
    ''' Resets every value that came from a service response to its default and flags the track as
    ''' no longer submitted. OrderType, the parties, the groups and the property and forwarding
    ''' addresses keep their values.
    ''' </summary>
    Friend Sub ClearOrderConfirmationID()
        ValdaLorPhone_ = ""
        ValdaLorEmail_ = ""
        ValdaLorFax_ = ""

        VendorPhone_ = ""
        VendorEmail_ = ""
        VendorFax_ = ""
        PerLienTrackChargeAmt_ = 0.0

        IncludeStatuaryFlag_ = False
        StatuaryLanguage_ = ""
        StatuaryMandatoryFlag_ = False

        InvAdd_ = New Address
        ReleaseMailingAdd_ = New Address

        ConfirmationID_ = ""
        DataChanged = True
        RTrackBO_.SubmittedReleaseTrack = False
    End Sub

    ''' <summary>
    ''' Pulls party, group and address data from the parent purchase. Because OrderType goes through
    ''' its setter, the refinance switch is ignored on a submitted order, and a non-refinance
    ''' transaction leaves the current order type as it is.
    ''' </summary>
    Friend Sub ImportData()
        Dim Add1 As String = ""
        Dim Add2 As String = ""
        With ParentBO_
            If .GroupB.TransactionType = Constants.CaseTransType.Refinance Then
                OrderType = Constants.RTOrderType.TitleInsurance
            End If

            '' import data from group A borrower data
            Buyer1_.Import(.Borrower.Name1)
            ' The first and second names of the borrower and of the seller fill the four
            ' single-party slots, and the More lists fill the groups.
            Buyer2_.Import(.Borrower.Name2)
            Seller1_.Import(.Seller.Name1)
            Seller2_.Import(.Seller.Name2)

            Me.grpBorrowers_.Import(.Borrower.More)
            Me.grpSellers_.Import(.Seller.More)

            CopySellerForwarAddress()

            With .PropertyLocation
                'add 2 text to add 1 cos add 2 not a part in web service
                Dim A As Address = .Address
                Add1 = A.Address1
                Add2 = A.Address2
                ' Address2 is joined only when it is non-blank. For example, "12 Main St " and "
                ' Apt 4" give "12 Main St, Apt 4", while a blank Address2 leaves Address1
                ' untrimmed.
                If (Add2.Trim.Length > 0) Then
                    Add1 = Add1.Trim & ", " & Add2.Trim
                End If
                PropertyAddress.StreetAddress = Add1
                PropertyAddress.City = A.City
                PropertyAddress.State = A.State
                ' The zip goes through GetNumberString before it is stored, unlike the forwarding
                ' zip, which only has its dashes removed.
                PropertyAddress.Zip = GetNumberString(A.Zip)
                A = Nothing

                PropertyAddress.County = .County
            End With
        End With
    End Sub

    ''' <summary>
    ''' Copies the seller's forwarding address into SellerForwardAddress. If the combined street or
    ''' the city is longer than 40 characters after trimming, it returns before writing anything,
    ''' and the previous forwarding address stays. Any exception is swallowed, so a failure part way
    ''' through can leave some fields updated and others unchanged.
    ''' </summary>
    Private Sub CopySellerForwarAddress()
        Dim Add1 As String = ""
        Dim zip As String = ""
        Try
            With Me.ParentBO_.Seller
                Add1 = getCombinedAdd1Add2(.ForwardingAddress.Address1, _
                                           .ForwardingAddress.Address2, _
                                           Constants.AddressCombinedType.AddAdd2ToAdd1)


                If Add1.Trim.Length > 40 Then
                    Return
                End If
                If (.ForwardingAddress.City.Trim.Length > 40) Then
                    Return
                End If

                ' A zip that is only whitespace is treated as missing, and the stored zip becomes
                ' empty.
                If (.ForwardingAddress.Zip.Trim.Length > 0) Then
                    zip = .ForwardingAddress.Zip
                End If

                Dim T As DataTable
                Dim FilterPhrase As String
                Dim Rows() As DataRow
                ' The state is copied only when it matches a StateID row in the 1099 state list.
                ' An unknown or blank state leaves the previously stored state in place.
                If (.ForwardingAddress.State.Trim.Length > 0) Then
                    T = Get1099sStateList(False)
                    ' Single quotes are doubled so that a quote in the state text cannot break the
                    ' DataTable.Select filter expression.
                    FilterPhrase = "StateID = '" & .ForwardingAddress.State.Trim.Replace("'", "''") & "'"
                    Rows = T.Select(FilterPhrase)
                    If (Rows.Length > 0) Then
                        Me.SellerForwardAddress.State = .ForwardingAddress.State.Trim
                    End If
                End If

                SellerForwardAddress.StreetAddress = Add1.Trim
                SellerForwardAddress.City = .ForwardingAddress.City.Trim
                If zip.Trim.Length > 0 Then
                    ' Dashes are removed, so "12345-6789" is stored as "123456789".
                    SellerForwardAddress.Zip = zip.Replace("-", "")
                Else
                    SellerForwardAddress.Zip = ""
                End If

            End With
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Writes a ReleaseOrder element to the manager's shared XML writer, with the order's scalar
    ''' values as attributes followed by nested address, party and group elements. The writer must
    ''' already be positioned where this element belongs.
    ''' </summary>
    Friend Sub SaveData()
        Dim oWrite As XmlTextWriter = ParentBO_.Manager.TextWriter
        oWrite.WriteStartElement("ReleaseOrder")
        ' The order type is stored as its integer value.
        oWrite.WriteAttributeString("RTOrderType", CInt(OrderType_))
        oWrite.WriteAttributeString("confirmationNum", ConfirmationID)

        If Me.IncludeStatuaryFlag_ = True Then
            oWrite.WriteAttributeString("IncludeStatuary", CInt(Constants.BooleanDBValues.True))
        Else
            oWrite.WriteAttributeString("IncludeStatuary", CInt(Constants.BooleanDBValues.False))
        End If

        oWrite.WriteAttributeString("StatuaryLanguage", StatuaryLanguage)
        ' The Boolean is converted to text here, while IncludeStatuary above is written as a
        ' numeric database value.
        oWrite.WriteAttributeString("StatuaryMandatoryFlag", StatuaryMandatoryFlag)

        oWrite.WriteAttributeString("ES_PHONE", ValdaLorPhone_)
        oWrite.WriteAttributeString("ES_EMAIL", ValdaLorEmail_)
        oWrite.WriteAttributeString("ES_FAX", ValdaLorFax_)
        oWrite.WriteAttributeString("VENDOR_PHONE", VendorPhone_)
        oWrite.WriteAttributeString("VENDOR_EMAIL", VendorEmail_)
        oWrite.WriteAttributeString("VENDOR_FAX", VendorFax_)
        ' Formatted to two decimals, so 12.5 is written as "12.50".
        oWrite.WriteAttributeString("PerLienESCharge", Format(PerLienTrackChargeAmt, "0.00"))
        oWrite.WriteStartElement("InvPayAddress")
        oWrite.WriteAttributeString("address1", InvAdd_.Address1)
        oWrite.WriteAttributeString("address2", InvAdd_.Address2)
        oWrite.WriteAttributeString("city", InvAdd_.City)
        oWrite.WriteAttributeString("state", InvAdd_.State)
        oWrite.WriteAttributeString("zip", InvAdd_.Zip)
        oWrite.WriteEndElement()   'end InvPayAddress

        oWrite.WriteStartElement("ReleaseMailAddress")
        oWrite.WriteAttributeString("address1", ReleaseMailingAdd_.Address1)
        oWrite.WriteAttributeString("address2", ReleaseMailingAdd_.Address2)
        oWrite.WriteAttributeString("city", ReleaseMailingAdd_.City)
        oWrite.WriteAttributeString("state", ReleaseMailingAdd_.State)
        oWrite.WriteAttributeString("zip", ReleaseMailingAdd_.Zip)
        oWrite.WriteEndElement()   'end releaseMailAddress
        'property address
        oWrite.WriteStartElement("propertyAddress")
        oWrite.WriteAttributeString("address1", PropertyAddress.StreetAddress)
        oWrite.WriteAttributeString("city", PropertyAddress.City)
        oWrite.WriteAttributeString("county", PropertyAddress.County)
        oWrite.WriteAttributeString("state", PropertyAddress.State)
        oWrite.WriteAttributeString("zip", PropertyAddress.Zip)
        oWrite.WriteEndElement()   'end propertyAddress

        ' The forwarding address has no second line and no county, so only four attributes are
        ' written.
        oWrite.WriteStartElement("SellerForwardAddress")
        oWrite.WriteAttributeString("address1", SellerForwardAddress.StreetAddress)
        oWrite.WriteAttributeString("city", SellerForwardAddress.City)
        oWrite.WriteAttributeString("state", SellerForwardAddress.State)
        oWrite.WriteAttributeString("zip", SellerForwardAddress.Zip)
        oWrite.WriteEndElement()   'end sellerForwardAddress


        Buyer1_.SaveElement("Borrower1")
        Buyer2_.SaveElement("Borrower2")
        Seller1_.SaveElement("Seller1")
        Seller2_.SaveElement("Seller2")

        Me.grpBorrowers_.Save("MoreBorrowers")
        Me.grpSellers_.Save("MoreSellers")

        ' Closes ReleaseOrder. It has to come after every child element so that they nest inside
        ' it.
        oWrite.WriteEndElement()
        oWrite = Nothing
    End Sub

    ''' <summary>
    ''' Throws on the first rule that fails: the property address checks run first, then the name
    ''' checks. The zip is optional, but when present its trimmed length must equal ZIP_MIN_LEN or
    ''' ZIP_MAX_LEN exactly.
    ''' </summary>
    Friend Sub ValidateSavingData()
        Dim pAdd As RTAddress = PropertyAddress
        Dim P1 As RTParty = Nothing
        Dim P2 As RTParty = Nothing

        If pAdd.StreetAddress.Trim.Length = 0 Then
            Throw New Exception("Property street address is required.")
        End If

        If pAdd.StreetAddress.Trim.Length > 255 Then
            Throw New Exception("Property address can not be more than " & 255 & " characters.")
        End If

        If pAdd.State.Trim.Length = 0 Then
            Throw New Exception("Property state is required.")
        End If

        If pAdd.State.Trim.Length > Constants.STATE_MAX_LEN Then
            Throw New Exception("Property state can not be more than " & Constants.STATE_MAX_LEN & " characters.")
        End If

        If pAdd.City.Trim.Length = 0 Then
            Throw New Exception("Property city is required.")
        End If

        If pAdd.City.Trim.Length > 255 Then
            Throw New Exception("Property city can not be more than " & 255 & " characters.")
        End If

        If pAdd.County.Trim.Length = 0 Then
            Throw New Exception("Property county is required.")
        End If

        If pAdd.County.Trim.Length > 255 Then
            Throw New Exception("Property county can not be more than " & 255 & " characters.")
        End If

        If (pAdd.Zip.Trim.Length > 0 AndAlso _
           pAdd.Zip.Trim.Length <> Constants.ZIP_MIN_LEN AndAlso _
           pAdd.Zip.Trim.Length <> Constants.ZIP_MAX_LEN) Then
            Throw New Exception("Property zip must be " & Constants.ZIP_MIN_LEN & " or " & Constants.ZIP_MAX_LEN & " characters.")
        End If

        pAdd = Nothing
        P1 = Nothing
        P2 = Nothing
        ' Sellers are checked for a lien release and buyers for a title insurance order. The error
        ' text says "Borrower" in both cases.
        Select Case OrderType_
            Case Constants.RTOrderType.LienRelease
                P1 = Seller1_
                P2 = Seller2_
            Case Constants.RTOrderType.TitleInsurance
                P1 = Buyer1_
                P2 = Buyer2_
        End Select
        ' Each rule needs at least one of the two parties to have the name part. The first name
        ' and last name may come from different parties, so Seller1 with only a first name and
        ' Seller2 with only a last name passes.
        If (P1.FirstName.Trim.Length = 0 And P2.FirstName.Trim.Length = 0) Then
            Throw New Exception("Borrower First Name is required.")
        End If

        If (P1.LastName.Trim.Length = 0 And P2.LastName.Trim.Length = 0) Then
            Throw New Exception("Borrower Last Name is required.")
        End If
    End Sub

    ''' <summary>
    ''' Builds the web service request. The borrower names always come from the buyers and the extra
    ''' borrowers, whatever the order type. The seller names are added only for a lien release,
    ''' while the seller forwarding address is always attached.
    ''' </summary>
    Friend Function GetFilledWebSrvcOrder() As WebSrvcRelTrack.OrderDetail
        Dim Order As New WebSrvcRelTrack.OrderDetail
        Dim pAddress As New WebSrvcRelTrack.AddressDetail
        Dim sfAdd As New WebSrvcRelTrack.AddressDetail

        With pAddress
            .Address1 = Me.PropertyAddress.StreetAddress
            .City = Me.PropertyAddress.City
            .County = Me.PropertyAddress.County
            .State = Me.PropertyAddress.State
            .Zip = Me.PropertyAddress.Zip
        End With

        With sfAdd
            .Address1 = Me.SellerForwardAddress.StreetAddress
            .City = Me.SellerForwardAddress.City
            .State = Me.SellerForwardAddress.State
            .Zip = Me.SellerForwardAddress.Zip
        End With

        Dim Fname As String = ""
        Dim LName As String = ""

        With Order
            .PropertyAddress = pAddress
            ' Fname and LName are filled by reference and then reused, so the seller call further
            ' down overwrites them after they have been copied into the order.
            GetCombinedNames(CombineNameFor.Buyer, Fname, LName)
            .FileNum = ParentBO_.GroupB.FileNum
            .BorrowerFirstName = Fname
            .BorrowerLastName = LName

            Select Case OrderType_
                Case Constants.RTOrderType.LienRelease
                    GetCombinedNames(CombineNameFor.Seller, Fname, LName)
                    .SellerFirstName = Fname
                    .SellerLastName = LName
            End Select

            .SellerForwardAddress = sfAdd
        End With
        Return Order
    End Function

    Private Enum CombineNameFor
        Buyer = 1
        Seller = 2
    End Enum
    ''' <summary>
    ''' Joins the first party's and second party's names, then each extra row from the matching
    ''' group, using GetNames with a comma separator. First names and last names are built as two
    ''' separate strings.
    ''' </summary>
    Private Sub GetCombinedNames(ByVal CombineFor As CombineNameFor, _
                                 ByRef FirstName As String, _
                                 ByRef LastName As String)
        Dim Dr As DataRow
        Dim Grp As RTBorrSellMoreBase = Nothing
        Select Case CombineFor
            Case CombineNameFor.Buyer
                FirstName = GetNames(Buyer1_.FirstName, _
                                     Buyer2_.FirstName, _
                                     NameSeperator.Comma)
                LastName = GetNames(Buyer1_.LastName, _
                                    Buyer2_.LastName, _
                                    NameSeperator.Comma)
                Grp = Me.grpBorrowers_
            Case CombineNameFor.Seller
                FirstName = GetNames(Seller1_.FirstName, _
                                 Seller2_.FirstName, _
                                 NameSeperator.Comma)
                LastName = GetNames(Seller1_.LastName, _
                                    Seller2_.LastName, _
                                    NameSeperator.Comma)
                Grp = Me.grpSellers_
        End Select

        ' Grp stays Nothing only for a CombineFor value outside the two cases, and then just the
        ' two single parties are joined.
        If Not Grp Is Nothing Then
            For Each Dr In Grp.DataTable.Rows
                FirstName = GetNames(FirstName, Dr.Item("FName").ToString, NameSeperator.Comma)
                LastName = GetNames(LastName, Dr.Item("LName").ToString, NameSeperator.Comma)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Vetoes edits to either address using the ReleaseTrack's CanModifyData rule, not this class's
    ''' CanModifyMe.
    ''' </summary>
    Private Sub Address__BeforeDataChange(ByRef CanChange As Boolean) Handles PropAddress_.BeforeDataChange, SelForwardAddress_.BeforeDataChange
        CanChange = RTrackBO_.CanModifyData
    End Sub

    ''' <summary>
    ''' Marks the track dirty after an edit to either address has been accepted.
    ''' </summary>
    Private Sub Address__OnDataChanged() Handles PropAddress_.OnDataChanged, SelForwardAddress_.OnDataChanged
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Default indexer that maps a field tag to a display string. Matching is exact and
    ''' case-sensitive, so "propertyAddress" must start with a lowercase p. If no case assigns a
    ''' value, Val stays Nothing and the tag is reported as invalid.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Val As String = Nothing
            Select Case FieldName
                Case "confirmationNum"
                    Val = ConfirmationID_
                Case "LienTrackCharge"
                    ' Example: a charge of 25 with three tracks gives "$75.00".
                    Val = Format(Me.PerLienTrackChargeAmt * Me.RTrackBO_.TracksList.Count, "$#,##0.00")
                Case "RecordingFee"
                    Dim RecAmt As Double = 0
                    For Each T As Track In Me.RTrackBO_.TracksList
                        ' Only recording amounts flagged to be paid to ValdaLor are counted.
                        If (T.RecordingMoneyToValdaLor = True) Then
                            RecAmt = RecAmt + T.RecordingAmt
                        End If
                    Next
                    Val = Format(RecAmt, "$#,##0.00")
                Case "TotalInvAmt"
                    ' Equals the LienTrackCharge amount plus the RecordingFee amount. For example,
                    ' 25 × 2 tracks plus one flagged recording of 10 and one unflagged recording
                    ' of 15 gives "$60.00".
                    Dim TotalAmt As Double = Me.PerLienTrackChargeAmt * Me.RTrackBO_.TracksList.Count
                    For Each T As Track In Me.RTrackBO_.TracksList
                        If (T.RecordingMoneyToValdaLor = True) Then
                            TotalAmt = TotalAmt + T.RecordingAmt
                        End If
                    Next
                    Val = Format(TotalAmt, "$#,##0.00")
                Case "Borrower"
                    Dim P1 As RTParty = Nothing
                    Dim P2 As RTParty = Nothing
                    ' Sellers are used for a lien release and buyers for title insurance. This
                    ' mirrors the party choice made in ValidateSavingData.
                    Select Case OrderType_
                        Case Constants.RTOrderType.LienRelease
                            P1 = Me.Seller1_
                            P2 = Me.Seller2_
                        Case Constants.RTOrderType.TitleInsurance
                            P1 = Me.Buyer1_
                            P2 = Me.Buyer2_
                    End Select

                    Val = ConcatenateString(P1.FirstName, P1.LastName, " ")
                    ' The ", " separator is always inserted between the two parties, even when the
                    ' second party's name parts are empty.
                    Val = Val & ", " & ConcatenateString(P2.FirstName, P2.LastName, " ")
                Case "BorrowerAddress"
                    Dim A As RTAddress
                    ' A lien release shows the seller forwarding address and title insurance shows
                    ' the property address. In both cases the street is passed as the second
                    ' address line with an empty first line.
                    Select Case OrderType_
                        Case Constants.RTOrderType.LienRelease
                            A = Me.SelForwardAddress_
                            Val = getFullAddress("", A.StreetAddress, A.City, A.State, A.Zip, Constants.AddressCombinedType.AddAdd1ToAdd2)
                        Case Constants.RTOrderType.TitleInsurance
                            A = Me.PropAddress_
                            Val = getFullAddress("", A.StreetAddress, A.City, A.State, A.Zip, Constants.AddressCombinedType.AddAdd1ToAdd2)
                    End Select
                Case "Statuary"
                    Val = ""
                    ' The language is shown when either flag is set, so a mandatory statement
                    ' appears even if the include flag was left False.
                    If (Me.StatuaryMandatoryFlag_ = True) Or (Me.IncludeStatuaryFlag = True) Then
                        Val = Me.StatuaryLanguage_
                    End If
                Case "ESPhone"
                    Val = Me.ValdaLorPhone_

                Case "ESEmail"
                    Val = Me.ValdaLorEmail_

                Case "ESFax"
                    Val = Me.ValdaLorFax_

                Case "VendorPhone"
                    Val = Me.VendorPhone_

                Case "VendorEmail"
                    Val = Me.VendorEmail_

                Case "VendorFax"
                    Val = Me.VendorFax_
                Case "InvPayAddress"
                    With Me.InvAdd_
                        ' NoCombine keeps Address1 and Address2 as separate lines instead of
                        ' joining them.
                        Val = getFullAddress(.Address1, .Address2, .City, .State, .Zip, Constants.AddressCombinedType.NoCombine)
                    End With
                Case "ReleaseMailAddress"
                    With Me.ReleaseMailingAdd_
                        Val = getFullAddress(.Address1, .Address2, .City, .State, .Zip, Constants.AddressCombinedType.NoCombine)
                    End With
                Case "propertyAddress"
                    Dim A As RTAddress = Me.PropAddress_
                    Val = getFullAddress("", A.StreetAddress, A.City, A.State, A.Zip, Constants.AddressCombinedType.AddAdd1ToAdd2)
            End Select
            If Val Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
            Return Val
        End Get
    End Property

End Class
