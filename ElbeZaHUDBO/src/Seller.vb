'Seller 1099-s BO Class
Public Class Seller
    Implements ComponentModel.IEditableObject, I1099sXml

    ''' <summary>
    ''' Holds a GUID string that SellersList.AddNew assigns. SellersList's string indexer looks
    ''' sellers up by it, and SaveData writes it as transferorGuid.
    ''' </summary>
    Private TransID_ As String = ""
    ''' <summary>
    ''' A blank value means this seller is not yet submitted. Once it is non-blank, CanModifyMe
    ''' returns False outside data loading, the guarded setters ignore new values, and
    ''' SellersList.Remove refuses to delete the seller.
    ''' </summary>
    Private ConfirmationID_ As String = ""

    Private _1099sSubmitionType_ As Constants.Seller1099SubmitionType = Constants.Seller1099SubmitionType.Orignal
    Private TaxID_ As String = ""
    Private Name1_ As String = ""
    Private Name2_ As String = ""
    ''' <summary>
    ''' Declared WithEvents so that the BeforeDataChange and OnDataChanged handlers below are wired
    ''' to this address.
    ''' </summary>
    Private WithEvents Address_ As S1099Address
    Private ForeignAddress_ As Boolean = False

    ''' <summary>
    ''' The amount and the percent are kept in step as amount = GrossProceed * pct / 100. The
    ''' constructor starts the amount at the full gross proceed, which matches the default of 100
    ''' percent.
    ''' </summary>
    Private GrossAllocation_ As Double = 0
    Private GrossAllocationPct_ As Double = 100
    Private PropertyExchange_ As Boolean = False
    Private AccountNum_ As String = ""

    ''' <summary>
    ''' Supplies TransInfo, which holds the gross proceed and closing details, and receives the
    ''' dirty and submitted flags.
    ''' </summary>
    Private s1099BO_ As _1099s
    ''' <summary>
    ''' Supplies Manager, which gives LoadingData and the shared TextWriter. It also supplies the
    ''' Seller and Group100 data that ImportData reads.
    ''' </summary>
    Private ParentBO_ As Purchase
    ''' <summary>
    ''' SellersList sets this when the seller is inserted into the list or replaces another. It
    ''' clears it when the seller is removed or the list is cleared.
    ''' </summary>
    Public ParentList As SellersList

    ''' <summary>
    ''' Raised when the amount or the percent is worked out from the other, so the box bound to it
    ''' shows the new value (a binding hears its property's Changed event) and does not write its
    ''' old one back.
    ''' </summary>
    Public Event GrossAllocationChanged As EventHandler
    Public Event GrossAllocationPctChanged As EventHandler

    ''' <summary>
    ''' Only SellersList.AddNew constructs sellers in this code, passing a new GUID. Because the
    ''' amount starts at the gross proceed, a single new seller is fully allocated.
    ''' </summary>
    Friend Sub New(ByVal ID As String, ByVal s1099BO As _1099s, ByVal Parent As Purchase)
        TransID_ = ID
        s1099BO_ = s1099BO
        ParentBO_ = Parent
        Address_ = New S1099Address
        GrossAllocation_ = s1099BO_.TransInfo.GrossProceed
    End Sub

    ''' <summary>
    ''' While the manager is loading data, every change is allowed, so stored values can be restored
    ''' even for submitted sellers. Otherwise edits are allowed only while ConfirmationID is blank.
    ''' </summary>
    Friend ReadOnly Property CanModifyMe() As Boolean
        Get
            Dim Modify As Boolean = False
            If ParentBO_.Manager.LoadingData Then
                Modify = True
            Else
                Modify = ConfirmationID.Trim = ""
            End If
            Return Modify
        End Get
    End Property

    ''' <summary>
    ''' Forwards to the 1099 object's dirty flag. In this class it is only ever set to True.
    ''' </summary>
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal Value As Boolean)
            s1099BO_.MarkDirty = Value
        End Set
    End Property

    Public Property TransID() As String
        Get
            Return TransID_
        End Get
        Friend Set(ByVal Value As String)
            TransID_ = Value
        End Set
    End Property
    Public ReadOnly Property ConfirmationID() As String
        Get
            Return ConfirmationID_
        End Get
    End Property
    ''' <summary>
    ''' Exposed as Integer while the field holds the enum, so assignments convert implicitly. Like
    ''' the setters that follow, the setter changes the value and marks the 1099 dirty only when the
    ''' new value differs and CanModifyMe allows it.
    ''' </summary>
    Public Property _1099sSubmitionType() As Integer
        Get
            Return _1099sSubmitionType_
        End Get
        Set(ByVal Value As Integer)
            If _1099sSubmitionType_ <> Value AndAlso CanModifyMe Then
                DataChanged = True
                _1099sSubmitionType_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stores the value as given. SetTaxID is the path that filters and trims a raw TIN before
    ''' calling this setter.
    ''' </summary>
    Public Property TaxID() As String
        Get
            Return TaxID_
        End Get
        Set(ByVal Value As String)
            If TaxID_ <> Value AndAlso CanModifyMe Then
                DataChanged = True
                TaxID_ = Value
            End If
        End Set
    End Property
    Public Property Name1() As String
        Get
            Return Name1_
        End Get
        Set(ByVal Value As String)
            If Name1_ <> Value AndAlso CanModifyMe Then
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
            If Name2_ <> Value AndAlso CanModifyMe Then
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
    Public Property ForeignAddress() As Boolean
        Get
            Return ForeignAddress_
        End Get
        Set(ByVal Value As Boolean)
            If ForeignAddress_ <> Value AndAlso CanModifyMe Then
                DataChanged = True
                ForeignAddress_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Outside data loading, setting the amount recomputes the percent. For example, with a gross
    ''' proceed of 200000 and an amount set to 50000, the percent becomes 25.00. During loading,
    ''' both stored values are kept exactly as read.
    ''' </summary>
    Public Property GrossAllocation() As Double
        Get
            Return GrossAllocation_
        End Get
        Set(ByVal Value As Double)
            If GrossAllocation_ <> Value AndAlso CanModifyMe Then
                DataChanged = True
                GrossAllocation_ = Value
                If Not ParentBO_.Manager.LoadingData Then
                    CalcGrossAllocationPct()
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Outside loading, setting the percent recomputes the amount. For example, 25 percent of a
    ''' 200000 gross proceed gives 50000.00. The recalculation writes the private field, so the
    ''' amount setter does not run and the two setters do not trigger each other.
    ''' </summary>
    Public Property GrossAllocationPct() As Double
        Get
            Return GrossAllocationPct_
        End Get
        Set(ByVal Value As Double)
            If GrossAllocationPct_ <> Value AndAlso CanModifyMe Then
                DataChanged = True
                GrossAllocationPct_ = Value
                If Not ParentBO_.Manager.LoadingData Then
                    CalcGrossAllocation()
                End If
            End If
        End Set
    End Property
    Public Property PropertyExchange() As Boolean
        Get
            Return PropertyExchange_
        End Get
        Set(ByVal Value As Boolean)
            If PropertyExchange_ <> Value AndAlso CanModifyMe Then
                DataChanged = True
                PropertyExchange_ = Value
            End If
        End Set
    End Property
    Public Property AccountNumber() As String
        Get
            Return AccountNum_
        End Get
        Set(ByVal Value As String)
            If AccountNum_ <> Value AndAlso CanModifyMe Then
                DataChanged = True
                AccountNum_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns early when the gross proceed is 0 to avoid dividing by zero, leaving the percent at
    ''' its old value. Format rounds to two decimals as text, which converts back to Double. For
    ''' example, 33333 / 100000 * 100 = 33.333, which becomes "33.33" and then 33.33.
    ''' </summary>
    Private Sub CalcGrossAllocationPct()
        If ParentBO_.Manager.LoadingData Then
            Exit Sub
        End If
        If s1099BO_.TransInfo.GrossProceed = 0 Then
            Exit Sub
        End If
        GrossAllocationPct_ = Format((GrossAllocation / s1099BO_.TransInfo.GrossProceed) * 100, "0.00")
        ' Tells the bound percent box to refresh, because the field was changed without going
        ' through the property setter.
        RaiseEvent GrossAllocationPctChanged(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Friend so that SellersList.CalcGrossAllocation can recompute every seller from its percent.
    ''' It has no zero check, so a gross proceed of 0 gives an amount of 0.00. It writes the field
    ''' directly, without the CanModifyMe check or a dirty mark.
    ''' </summary>
    Friend Sub CalcGrossAllocation()
        If ParentBO_.Manager.LoadingData Then
            Exit Sub
        End If
        ' For example, 100000 * 33.33 / 100 = 33330, which is stored as 33330.00.
        GrossAllocation_ = Format((s1099BO_.TransInfo.GrossProceed * GrossAllocationPct / 100), "0.00")
        RaiseEvent GrossAllocationChanged(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Hands CanModifyMe back through the ByRef flag, so address edits follow the same lock as the
    ''' seller's own fields.
    ''' </summary>
    Private Sub Address__BeforeDataChange(ByRef CanChange As Boolean) Handles Address_.BeforeDataChange
        CanChange = CanModifyMe
    End Sub

    ''' <summary>
    ''' Any address change marks the 1099 dirty, just as the seller's own setters do.
    ''' </summary>
    Private Sub Address__OnDataChanged() Handles Address_.OnDataChanged
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Edits are applied at once through the setters, and these bodies keep no snapshot. A binder's
    ''' CancelEdit therefore leaves the values as they were set.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
    End Sub

    ''' <summary>
    ''' Writes the field directly rather than through a guarded setter, so it works even when the
    ''' seller is locked. A non-blank value also sets Submitted1099 on the 1099 object. A blank
    ''' value unlocks the seller but leaves Submitted1099 as it was.
    ''' </summary>
    Friend Sub UpdateConfirmationID(ByVal Value As String)
        ConfirmationID_ = Value
        DataChanged = True
        If ConfirmationID_.Trim.Length > 0 Then
            s1099BO_.Submitted1099 = True
        End If
    End Sub
    ''' <summary>
    ''' Reduces the input to its digits and dashes, cuts it to TAXID_MAX_LEN, and then assigns it
    ''' through the guarded TaxID setter, so a locked seller keeps its old value. For example,
    ''' "12-345 6789x" becomes "12-3456789".
    ''' </summary>
    Private Sub SetTaxID(ByVal Value As String)
        Dim ValueStr As String

        ValueStr = Value
        ValueStr = GetTaxFormatString(ValueStr)

        If ValueStr.Trim.Length > Constants.TAXID_MAX_LEN Then
            ValueStr = ValueStr.Substring(0, Constants.TAXID_MAX_LEN)
        End If
        TaxID = ValueStr
    End Sub

    ''' <summary>
    ''' Keeps the first nine digits and the first two dashes in their original order and drops
    ''' everything else. For example, "123-45-6789-0" gives "123-45-6789": the third dash is skipped
    ''' because DashCounter is already 2, and the tenth digit is skipped because NumCounter is 9.
    ''' </summary>
    Private Function GetTaxFormatString(ByVal Value As String) As String
        Dim Ch() As Char = Value.ToCharArray
        Dim NewVal As String
        Dim NumCounter As Integer
        Dim DashCounter As Integer
        Dim i As Integer

        NewVal = ""
        NumCounter = 0 : DashCounter = 0
        For i = 0 To Ch.Length - 1
            If IsNumeric(Ch(i)) And NumCounter < 9 Then
                NewVal &= Ch(i)
                NumCounter += 1
            End If
            If Ch(i) = "-" And DashCounter < 2 Then
                NewVal &= Ch(i)
                DashCounter += 1
            End If
        Next

        Return NewVal
    End Function
    ''' <summary>
    ''' Fills the seller from the purchase data. The names and TIN go through the guarded setters.
    ''' The amount is written to the field directly, so neither a percent recalculation nor a dirty
    ''' mark follows from it.
    ''' </summary>
    Friend Sub ImportData() Implements I1099sXml.ImportData
        With ParentBO_.Seller
            Name1 = .Name1
            Name2 = .Name2
            SetTaxID(.TIN)
            CopySellerForwarAddress()
        End With
        With ParentBO_.Group100
            ' Format rounds the line amount to cents as text, which then converts back to Double.
            GrossAllocation_ = Format(.Line1Amount, "0.00")
        End With
    End Sub
    ''' <summary>
    ''' Copies the forwarding address only when the combined street fits STREET_MAX_LEN and the city
    ''' fits CITY_MAX_LEN. If either is too long, it returns before touching Address. Any exception
    ''' is caught and dropped, so an import continues with whatever fields had already been set.
    ''' </summary>
    Private Sub CopySellerForwarAddress()
        Dim AddString As String = ""
        Dim ZipStr As String = ""
        Dim StateFilter As String
        Dim StateTable As DataTable
        Dim StateDRList() As DataRow

        Try
            With ParentBO_.Seller
                AddString = getCombinedAdd1Add2(.ForwardingAddress.Address1, _
                                .ForwardingAddress.Address2, _
                                Constants.AddressCombinedType.OnlyAdd)
                If AddString.Trim.Length > Constants.STREET_MAX_LEN Then Exit Sub

                If .ForwardingAddress.City.Trim.Length > Constants.CITY_MAX_LEN Then Exit Sub

                If .ForwardingAddress.Zip.Trim.Length > 0 Then
                    ZipStr = .ForwardingAddress.Zip
                End If

                If .ForwardingAddress.State.Trim.Length > 0 Then
                    StateTable = Get1099sStateList(False)

                    ' Matches the state exactly on StateID. A code not found in the state list
                    ' leaves Address.State unchanged, while street, city and zip are still copied.
                    StateFilter = "StateID = '" & .ForwardingAddress.State.Trim & "'"
                    StateDRList = StateTable.Select(StateFilter)
                    If StateDRList.Length > 0 Then
                        Address.State = .ForwardingAddress.State.Trim
                    End If
                End If
                Address.StreetAddress = AddString.Trim
                Address.City = .ForwardingAddress.City.Trim
                If ZipStr.Trim.Length > 0 Then
                    ' Dashes are removed, so "12345-6789" is stored as "123456789".
                    Address.Zip = ZipStr.Replace("-", "")
                Else
                    Address.Zip = ""
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the account number to the field, not through AccountNumber. After
    ''' UpdateConfirmationID stores a non-blank value, CanModifyMe is False outside loading, and the
    ''' setter would ignore the change.
    ''' </summary>
    Friend Sub SetConfirmationNumber(ByVal ConfirmationNum As String)
        Dim ErrMsg As String = ""
        Dim WarnMsg As String = ""
        UpdateConfirmationID(ConfirmationNum)
        AccountNum_ = ConfirmationNum
    End Sub
    ''' <summary>
    ''' Writes one transferor element onto the manager's shared writer. SellersList.SaveData must
    ''' already have opened the enclosing transferors element. The amount and percent are written
    ''' with two decimals.
    ''' </summary>
    Friend Sub SaveData() Implements I1099sXml.SaveData
        Dim iStateCount As Integer = 0
        Dim ErrMSg As String = ""
        Dim WarnMsg As String = ""
        Dim TW As Xml.XmlTextWriter = ParentBO_.Manager.TextWriter
        TW.WriteStartElement("transferor")
        TW.WriteAttributeString("transferorGuid", TransID)
        TW.WriteAttributeString("confirmationNum", ConfirmationID)
        TW.WriteAttributeString("name1", Name1)
        TW.WriteAttributeString("name2", Name2)
        TW.WriteAttributeString("Address", Address.StreetAddress)
        TW.WriteAttributeString("city", Address.City)
        TW.WriteAttributeString("state", Address.State)
        TW.WriteAttributeString("zip", Address.Zip)
        TW.WriteAttributeString("account_no", AccountNumber)
        TW.WriteAttributeString("grossAllocation", Format(GrossAllocation, "0.00"))
        TW.WriteAttributeString("grossAllocationPct", Format(GrossAllocationPct, "0.00"))
        If PropertyExchange Then
            TW.WriteAttributeString("exchangeOption", Constants.PropertyExchangeOption.IsPropertyExchange)
        Else
            TW.WriteAttributeString("exchangeOption", Constants.PropertyExchangeOption.IsNotPropertyExchange)
        End If
        If ForeignAddress Then
            TW.WriteAttributeString("foreignAddrOption", Constants.ForeignAddressOption.IsForeignAddress)
        Else
            TW.WriteAttributeString("foreignAddrOption", Constants.ForeignAddressOption.IsDomesticAddress)
        End If
        TW.WriteAttributeString("submitType", _1099sSubmitionType)
        TW.WriteAttributeString("transferor_id", TaxID)
        TW.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Builds the web-service request from the current values plus the transaction info. CDate
    ''' throws if ClosingDate cannot be read as a date. The percent and account number are not part
    ''' of the request.
    ''' </summary>
    Friend Function GetFilledClientData() As WebSvcHUD1099s.ClientData
        Dim ClientDataObj As WebSvcHUD1099s.ClientData = Nothing
        Dim ClientAddress As WebSvcHUD1099s.AddressData = Nothing

        ClientDataObj = New WebSvcHUD1099s.ClientData
        ClientAddress = New WebSvcHUD1099s.AddressData
        With ClientAddress
            .StreetAddress = Address.StreetAddress
            .City = Address.City
            .State = Address.State
            .Zip = Address.Zip
        End With
        With ClientDataObj
            .ConfirmationID = ConfirmationID
            .Name1 = Name1
            .Name2 = Name2
            .TaxID = TaxID
            .GrossAllocation = GrossAllocation
            .ForeignAddress = ForeignAddress
            .PropertyExchange = PropertyExchange
            .CaseFileNum = s1099BO_.TransInfo.FileNum
            .ClosingDate = CDate(s1099BO_.TransInfo.ClosingDate)
            .PropDescription = s1099BO_.TransInfo.PropDescription
            .SellerPrePaidTaxCredit = s1099BO_.TransInfo.SellerPrePaidTaxCredit
            .Address = ClientAddress
        End With

        Return ClientDataObj
    End Function

    ''' <summary>
    ''' LoadXml throws an XmlException when the text is not well-formed XML.
    ''' </summary>
    Private Function ConvertNodeStringtoXmlDocument(ByVal NodeString As String) As Xml.XmlDocument
        Dim Document As New Xml.XmlDocument

        Document.LoadXml(NodeString)
        Return Document
    End Function

    ''' <summary>
    ''' Throws at the first failing check. Every length is measured after trimming. An empty zip
    ''' passes, but any other zip must be exactly ZIP_MIN_LEN or ZIP_MAX_LEN long.
    ''' </summary>
    Friend Sub ValidateSavingData() Implements I1099sXml.ValidateSavingData
        If Name1.Trim.Length > Constants.NAME_MAX_LEN Then
            Throw New Exception("Seller Name1 can not be more than " & Constants.NAME_MAX_LEN & " characters.")
        End If
        If Name2.Trim.Length > Constants.NAME_MAX_LEN Then
            Throw New Exception("Seller Name2 can not be more than " & Constants.NAME_MAX_LEN & " characters.")
        End If

        If Address.StreetAddress.Trim.Length > Constants.STREET_MAX_LEN Then
            Throw New Exception("Seller Address can not be more than " & Constants.STREET_MAX_LEN & " characters.")
        End If

        If Address.State.Trim.Length > Constants.STATE_MAX_LEN Then
            Throw New Exception("Seller State can not be more than " & Constants.STATE_MAX_LEN & " characters.")
        End If
        If Address.City.Trim.Length > Constants.CITY_MAX_LEN Then
            Throw New Exception("Seller City can not be more than " & Constants.CITY_MAX_LEN & " characters.")
        End If
        If Address.Zip.Trim.Length > 0 AndAlso _
            Address.Zip.Trim.Length <> Constants.ZIP_MIN_LEN AndAlso _
            Address.Zip.Trim.Length <> Constants.ZIP_MAX_LEN Then
            Throw New Exception("Seller Zip must be " & Constants.ZIP_MIN_LEN & " or " & Constants.ZIP_MAX_LEN & " characters.")
        End If
        If AccountNumber.Trim.Length > Constants.ACCT_NUM_MAX_LEN Then
            Throw New Exception("Seller Account # can not be more than " & Constants.ACCT_NUM_MAX_LEN & " characters.")
        End If
        ' A non-empty TaxID must pass three checks. Its length must be within range. It must hold
        ' exactly TAXID_MAX_UNFORMATTED_LENGTH digits. It must come through GetTaxFormatString
        ' unchanged, so any letter or a third dash makes it invalid.
        If TaxID.Trim.Length > 0 Then
            If TaxID.Trim.Length < Constants.TAXID_MAX_UNFORMATTED_LENGTH Or TaxID.Trim.Length > Constants.TAXID_MAX_LEN Then
                Throw New Exception("Invalid Seller Tax ID #.")
            End If
            If GetNumberString(TaxID.Trim).Trim.Length <> Constants.TAXID_MAX_UNFORMATTED_LENGTH Then
                Throw New Exception("Invalid Seller Tax ID #.")
            End If
            If TaxID.Trim <> GetTaxFormatString(TaxID.Trim) Then
                Throw New Exception("Invalid Seller Tax ID #.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gathers every missing-field message through setErrorMessage and throws once with all of
    ''' them. Name1, TaxID and a positive amount are always required. Exemption adds no further
    ''' checks. Substitute also requires a street, and for a domestic address it requires state,
    ''' city and zip. SellersList uses SellerID to choose this seller.
    ''' </summary>
    Friend Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, _
                                    ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData
        Dim ErrMsg As String = ""

        If Name1.Trim.Length = 0 Then
            ErrMsg = setErrorMessage(ErrMsg, "Seller Name1 is missing.")
        End If
        If TaxID.Trim.Length = 0 Then
            ErrMsg = setErrorMessage(ErrMsg, "Seller Tax ID # is missing.")
        End If
        If GrossAllocation <= 0 Then
            ErrMsg = setErrorMessage(ErrMsg, "Gross allocation amount is missing.")
        End If
        Select Case PrintOption
            Case I1099sXml.PrintingForm.Exemption
            Case I1099sXml.PrintingForm.Substitute
                If Address.StreetAddress.Trim.Length = 0 Then
                    ErrMsg = setErrorMessage(ErrMsg, "Seller Address is missing.")
                End If
                If Not ForeignAddress Then
                    If Address.State.Trim.Length = 0 Then
                        ErrMsg = setErrorMessage(ErrMsg, "Seller State is missing.")
                    End If
                    If Address.City.Trim.Length = 0 Then
                        ErrMsg = setErrorMessage(ErrMsg, "Seller City is missing.")
                    End If
                    If Address.Zip.Trim.Length = 0 Then
                        ErrMsg = setErrorMessage(ErrMsg, "Seller Zip is missing.")
                    End If
                End If
        End Select

        If ErrMsg.Trim.Length > 0 Then
            Throw New Exception(ErrMsg)
        End If
    End Sub

    ''' <summary>
    ''' Maps form field tags to text. An unmatched tag leaves Temp as Nothing and throws. Boolean
    ''' values become "True" or "False". The amount gets group separators, so 1234.5 becomes
    ''' "1,234.50".
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Temp As String = Nothing

            Select Case FieldName
                Case "Name", "Name1"
                    Temp = Name1
                Case "Name2"
                    Temp = Name2
                Case "Names"
                    Temp = GetNames(Name1, Name2, Common.NameSeperator.Slash)
                Case "Address"
                    Temp = Address.StreetAddress
                Case "CityStateZip"
                    Temp = Address.getCityStateZip
                Case "AccountNum"
                    Temp = AccountNumber
                Case "GrossAllocation"
                    Temp = Format(GrossAllocation, "#,##0.00")
                Case "PropertyExchange"
                    Temp = PropertyExchange
                Case "TaxID"
                    Temp = TaxID
                Case "ConfirmationID"
                    Temp = ConfirmationID
                Case "SubmissionType"
                    ' Only CorrectedSubmission gives "True". Every other submission type gives
                    ' "False".
                    If _1099sSubmitionType = Constants.Seller1099SubmitionType.CorrectedSubmission Then
                        Temp = True
                    Else
                        Temp = False
                    End If
            End Select
            If Temp Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
            Return Temp
        End Get
    End Property
End Class
