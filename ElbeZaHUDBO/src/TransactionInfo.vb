' Holds the transaction part of a 1099 print: case file number, closing date, gross proceeds,
' property description, lot, block, seller tax credit and a property address object. ImportData
' fills it from the parent Purchase (property location, GroupB, SettlementAgent, Group100 and
' Group400), and SaveData writes it as one XML element through the parent manager's writer. The
' two Validate methods check it before saving or printing, and GetFieldData serves print fields by
' name. Every TransactionInfo setter consults the owning _1099s object's CanModifyData and reports
' changes through its MarkDirty. The Address class at the end keeps five address strings and
' raises events whenever one changes.
Option Explicit On
Imports ElbeZa.HUD.Common
''' <summary>
''' class to hold the Transaction Information for the 1099 Print.
''' </summary>
Public Class TransactionInfo
    Implements I1099sXml

#Region " Events Area "
    ''' <summary>
    ''' Raised only when GrossProceed changes through its setter outside data loading, after the
    ''' sellers' gross allocation has been recalculated.
    ''' </summary>
    Event OnGrossProceedChange()
#End Region

#Region " Nested Classes "
    Private Enum TransNodeKey
        caseFileNum
        closing_date
        gross_proceed
        propertyAddress
        propertyStreet
        propertyCity
        propertyState
        propertyZip
        propertyLot
        propertyBlock
        sellersTaxCredit
    End Enum

#End Region

#Region " Private BO's Members "
    Private FileNum_, PropDesc_, PropLot_, PropBlock_ As String
    Private CloseDt_ As Date
    ''' <summary>
    ''' Set only through ClosingDateExists, whose getter tests CloseDt_ against the default Date
    ''' instead of reading this flag.
    ''' </summary>
    Private CloseDtExists_ As Boolean
    Private GrossProceed_, SellerPrePaidTaxCredit_ As Double
    ''' <summary>
    ''' Declared WithEvents so the handlers near the end of the class can veto address edits through
    ''' BeforeDataChange and mark the 1099 data dirty through OnDataChanged.
    ''' </summary>
    Private WithEvents Address_ As S1099Address
    ''' <summary>
    ''' Owning 1099 object: its CanModifyData gates every setter here and its MarkDirty receives the
    ''' change notices.
    ''' </summary>
    Private s1099BO_ As _1099s

    'holds the parent's BO to track transaction.parent.
    Private ParentBO_ As Purchase
#End Region

#Region " Internal Constructors "
    ''' <summary>
    ''' CloseDt_ starts at the default Date, which ClosingDateExists reports as no closing date; the
    ''' address object is created here and is not replaced anywhere in this class.
    ''' </summary>
    Friend Sub New(ByVal s1099BO As _1099s, ByVal Parent As Purchase)
        FileNum_ = ""
        PropDesc_ = ""
        PropLot_ = ""
        PropBlock_ = ""
        CloseDt_ = Nothing
        GrossProceed_ = 0
        CloseDtExists_ = False
        SellerPrePaidTaxCredit_ = 0
        s1099BO_ = s1099BO
        ParentBO_ = Parent
        Address_ = New S1099Address()
    End Sub
#End Region

#Region " Private Property "

    ''' <summary>
    ''' Forwards straight to s1099BO_.MarkDirty; nothing is stored locally, so the flag cannot be
    ''' read back from here.
    ''' </summary>
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal Value As Boolean)
            s1099BO_.MarkDirty = Value
        End Set
    End Property

#End Region

#Region " Public Properties "
    Public Property FileNum() As String
        Get
            Return (FileNum_)
        End Get
        Set(ByVal Value As String)
            ' An assignment is silently ignored when the value is unchanged or the owning 1099
            ' object forbids edits; the other setters follow the same guard.
            If (FileNum_ <> Value) AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                FileNum_ = Value
            End If
        End Set
    End Property

    Public Property ClosingDate() As String
        Get
            ' Culture-dependent short date; with no closing date this is the short form of the
            ' default Date rather than an empty string.
            Return CloseDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Value must convert to a Date or the cast throws; comparing short date strings
            ' ignores any time of day, and the round trip through ToShortDateString keeps only the
            ' date part.
            If CloseDt_.ToShortDateString <> CType(Value, Date).ToShortDateString AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                CloseDt_ = CType(CType(Value, Date).ToShortDateString, Date)
            End If
        End Set
    End Property

    Public Property ClosingDateExists() As Boolean
        Get
            ' A closing date exists whenever CloseDt_ differs from the default Date value,
            ' whatever CloseDtExists_ holds.
            Return Not CloseDt_.ToShortDateString = CType(Nothing, Date).ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If CloseDtExists_ <> Value AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                CloseDtExists_ = Value
            End If
            ' Clearing the flag resets the stored date to the default Date, which the getter then
            ' reports as absent; this runs even if the flag itself did not change, though the
            ' ClosingDate setter still applies its own CanModifyData check.
            If Not CloseDtExists_ Then
                ClosingDate = CType(Nothing, Date).ToShortDateString
            End If
        End Set
    End Property

    Public Property GrossProceed() As Double
        Get
            Return (GrossProceed_)
        End Get
        Set(ByVal Value As Double)
            If (GrossProceed_ <> Value) AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                GrossProceed_ = Value
                ' During data loading the new value is stored and marked dirty, but no allocation
                ' recalculation or event follows.
                If Not ParentBO_.Manager.LoadingData Then
                    'Recalculated the Gross Allocation, and put this information to d105
                    s1099BO_.SellersList.CalcGrossAllocation()
                    RaiseEvent OnGrossProceedChange()
                End If

            End If
        End Set
    End Property

    Public Property PropDescription() As String
        Get
            Return (PropDesc_)
        End Get
        Set(ByVal Value As String)
            If (PropDesc_ <> Value) AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                PropDesc_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Address() As S1099Address
        Get
            Return (Address_)
        End Get
    End Property

    Public Property PropLot() As String
        Get
            Return (PropLot_)
        End Get
        Set(ByVal Value As String)
            If (PropLot_ <> Value) AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                PropLot_ = Value
            End If
        End Set
    End Property

    Public Property PropBlock() As String
        Get
            Return (PropBlock_)
        End Get
        Set(ByVal Value As String)
            If (PropBlock_ <> Value) AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                PropBlock_ = Value
            End If
        End Set
    End Property

    Public Property SellerPrePaidTaxCredit() As Double
        Get
            Return (SellerPrePaidTaxCredit_)
        End Get
        Set(ByVal Value As Double)
            If (SellerPrePaidTaxCredit_ <> Value) AndAlso s1099BO_.CanModifyData Then
                DataChanged = True
                SellerPrePaidTaxCredit_ = Value
            End If
        End Set
    End Property

#End Region

#Region " Private function "
    '**********************************************************************
    ' Purpose :	Create the complete address in one string.
    ' Outputs : String with Complete address.
    '**********************************************************************
    Private Function GetPropertyDescription() As String
        ' Joins only the non-empty parts as Address1, Address2, City, State and Zip; for example
        ' "12 Main St", "Apt 4", "Springfield" and "NJ" give "12 Main St, Apt 4, Springfield, NJ",
        ' followed by the formatted zip.
        Dim POAddress1, POAddress2, POCity, POState, POZip As String
        POAddress1 = ""
        With Me.ParentBO_.PropertyLocation.Address
            POAddress1 = .Address1.Trim()
            POAddress2 = .Address2
            If (POAddress2.Trim.Length > 0) Then
                POAddress1 = POAddress1.Trim & ", " & POAddress2.Trim
            End If

            POCity = .City.Trim()
            If (POCity.Trim.Length > 0) Then
                If POAddress1.Trim().Length > 0 Then
                    POAddress1 = POAddress1.Trim & ", " & POCity.Trim
                Else
                    POAddress1 = POCity.Trim()
                End If
            End If

            POState = .State
            If (POState.Trim.Length > 0) Then
                ' The comma before the state is added only after a city, so without a city the
                ' state follows the street after a space, e.g. "12 Main St NJ".
                If POCity.Trim.Length > 0 Then
                    POAddress1 = POAddress1.Trim & ","
                End If
                POAddress1 = POAddress1.Trim & " " & POState.Trim
            End If

            ' Zip goes through Common.GetNumberString before the emptiness test, and only a
            ' non-empty result is formatted and appended.
            POZip = Common.GetNumberString(.Zip)
            If (POZip.Trim.Length > 0) Then
                POAddress1 = POAddress1.Trim & " " & Common.GetFormattedZip(POZip.Trim)
            End If
        End With
        Return POAddress1.Trim
    End Function

    ''' <summary>
    ''' Sets ClosingDate only when strDate is non-blank, converts to a Date and is later than the
    ''' default Date; a failed conversion is swallowed by the empty Catch and leaves the current
    ''' date unchanged, and the initial Today value is overwritten before it could reach
    ''' ClosingDate.
    ''' </summary>
    Private Sub SetClosingDate(ByVal strDate As String)
        Dim CloseDate As Date = Today.ToShortDateString
        If strDate.Trim.Length > 0 Then
            Try
                If CType(strDate, Date) > Nothing Then
                    CloseDate = CType(strDate, Date)
                    ClosingDate = CType(CloseDate, String)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

#Region " Internal functions "

    ''' <summary>
    ''' Most fields are assigned through their setters, so each assignment still depends on
    ''' CanModifyData and marks the 1099 data dirty when the value changes.
    ''' </summary>
    Friend Sub ImportData() Implements I1099sXml.ImportData
        'Get the Property Description
        PropDescription = GetPropertyDescription()

        Dim TempStr As String

        With ParentBO_
            With .PropertyLocation
                With .Address
                    'Build the property street field with the property address adding address2
                    TempStr = .Address1
                    Dim sttAddress2 As String = .Address2
                    If sttAddress2.Trim.Length > 0 Then
                        TempStr = TempStr.Trim & ", " & sttAddress2.Trim
                    End If
                    Address.StreetAddress = TempStr
                    Address.City = .City
                    Address.State = .State
                    Address.Zip = Common.GetNumberString(.Zip)
                End With
                'Initializing the propLot and propBlock
                TempStr = ""
                'Put the information according with the settingsDataSet.
                TempStr = .LotCaption + " " + .LotDescription
                PropLot = TempStr.Trim

                TempStr = .BlockCaption + " " + .BlockDescription
                PropBlock = TempStr.Trim
            End With
            'Put the information according with the settingsDataSet.
            FileNum = .GroupB.FileNum
            ' A blank or unparsable settlement date leaves the closing date as it was.
            Me.SetClosingDate(.SettlementAgent.SettlementDate)
            ' Writes the field directly, bypassing the setter: no CanModifyData check, no dirty
            ' mark, no gross allocation recalculation and no OnGrossProceedChange event.
            ' Formatting to "0.00" and parsing back rounds to cents, e.g. 1234.567 becomes
            ' 1234.57.
            GrossProceed_ = CType(Format(.Group100.Line1Amount, "0.00"), Double)
            Dim Line406Amount, Line407Amount As Double
            Line406Amount = .Group400.Line6.Amount
            Line407Amount = .Group400.Line7.Amount
            ' The Line6 and Line7 amounts of Group400 are summed, and a total of zero or less
            ' gives no credit; e.g. 120.50 and -200 sum to -79.50, so the credit is 0.
            If (Line406Amount + Line407Amount) > 0 Then
                SellerPrePaidTaxCredit = CType(Format(Line406Amount + Line407Amount, "0.00"), Double)
            Else
                SellerPrePaidTaxCredit = 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes one transaction_info element with every value as an attribute, nested inside whatever
    ''' element the shared writer has open; both amounts use "0.00", so they carry no thousands
    ''' separator.
    ''' </summary>
    Friend Sub SaveData() Implements I1099sXml.SaveData
        With ParentBO_.Manager.TextWriter
            .WriteStartElement("transaction_info")
            .WriteAttributeString("fileNo_6", Me.FileNum)
            .WriteAttributeString("closing_date", Me.ClosingDate)
            .WriteAttributeString("gross_proceed", Format(Me.GrossProceed, "0.00"))
            .WriteAttributeString("propertyAddress", Me.PropDescription)
            .WriteAttributeString("propertyStreet", Me.Address.StreetAddress)
            .WriteAttributeString("propertyCity", Me.Address.City)
            .WriteAttributeString("propertyState", Me.Address.State)
            .WriteAttributeString("propertyZip", Me.Address.Zip)
            .WriteAttributeString("propertyLot", Me.PropLot)
            .WriteAttributeString("propertyBlock", Me.PropBlock)
            .WriteAttributeString("sellersTaxCredit", Format(Me.SellerPrePaidTaxCredit, "0.00"))
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Throws at the first limit exceeded, so only one problem is reported per call; all lengths
    ''' are measured after trimming.
    ''' </summary>
    Friend Sub ValidateSavingData() Implements I1099sXml.ValidateSavingData
        If PropDescription.Trim.Length > Constants.PROP_DESC_MAX_LENGTH Then
            Throw New Exception("Property description can not be more than " & Constants.PROP_DESC_MAX_LENGTH & " characters.")
        End If

        If PropLot.Trim.Length > Constants.PROP_LOT_BLOCK_MAX_LENGTH Then
            Throw New Exception("Property Lot can not be more than " & Constants.PROP_LOT_BLOCK_MAX_LENGTH & " characters.")
        End If

        If PropBlock.Trim.Length > Constants.PROP_LOT_BLOCK_MAX_LENGTH Then
            Throw New Exception("Property Block can not be more than " & Constants.PROP_LOT_BLOCK_MAX_LENGTH & " characters.")
        End If

        If (Address.StreetAddress.Trim.Length > Constants.STREET_MAX_LEN) Then
            Throw New Exception("Property Address can not be more than " & Constants.STREET_MAX_LEN & " characters.")
        End If

        If (Address.State.Trim.Length > Constants.STATE_MAX_LEN) Then
            Throw New Exception("Property State can not be more than " & Constants.STATE_MAX_LEN & " characters.")
        End If

        If (Address.City.Trim.Length > Constants.CITY_MAX_LEN) Then
            Throw New Exception("Property City can not be more than " & Constants.CITY_MAX_LEN & " characters.")
        End If

        ' A blank zip passes; otherwise its trimmed length must equal ZIP_MIN_LEN or ZIP_MAX_LEN
        ' exactly, so a length between the two also fails.
        If (Address.Zip.Trim.Length > 0) AndAlso (Address.Zip.Trim.Length <> Constants.ZIP_MIN_LEN) AndAlso (Address.Zip.Trim.Length <> Constants.ZIP_MAX_LEN) Then
            Throw New Exception("Property Zip must be " & Constants.ZIP_MIN_LEN & " or " & Constants.ZIP_MAX_LEN & " characters.")
        End If

        If (FileNum.Trim.Length > Constants.FILE_NUM_MAX_LEN) Then
            Throw New Exception("Case File # can not be more than " & Constants.FILE_NUM_MAX_LEN & " characters.")
        End If
    End Sub

    ''' <summary>
    ''' Unlike ValidateSavingData, this collects every problem through Main.setErrorMessage and
    ''' throws once with the combined message.
    ''' </summary>
    Friend Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData
        Dim Message As String = ""
        ' Substitute needs only the description and Exemption needs the four address parts; any
        ' other option adds no checks in this block.
        Select Case PrintOption
            Case I1099sXml.PrintingForm.Substitute
                If PropDescription.Trim().Length = 0 Then
                    Message = Main.setErrorMessage(Message, "Property description is missing.")
                End If
            Case I1099sXml.PrintingForm.Exemption
                If (Address.StreetAddress.Trim.Length = 0) Then
                    Message = Main.setErrorMessage(Message, "Property Address is missing.")
                End If

                If (Address.State.Trim.Length = 0) Then
                    Message = Main.setErrorMessage(Message, "Property State is missing.")
                End If

                If (Address.City.Trim.Length = 0) Then
                    Message = Main.setErrorMessage(Message, "Property City is missing.")
                End If

                If (Address.Zip.Trim.Length = 0) Then
                    Message = Main.setErrorMessage(Message, "Property Zip is missing.")
                End If
        End Select

        ' Checked for every print option; a zero or negative gross proceed counts as missing.
        If GrossProceed <= 0 Then
            Message = Main.setErrorMessage(Message, "Gross Proceed amount is missing.")
        End If

        If (Message.Trim().Length > 0) Then
            Throw New Exception(Message)
        End If

    End Sub

#End Region

#Region " Address_ Events Members "
    ''' <summary>
    ''' Lets the address object refuse an edit whenever the owning 1099 object does not allow
    ''' modification, matching the guard on this class's own setters.
    ''' </summary>
    Private Sub Address__BeforeDataChange(ByRef CanChange As Boolean) Handles Address_.BeforeDataChange
        CanChange = s1099BO_.CanModifyData
    End Sub

    ''' <summary>
    ''' Any address change marks the 1099 data dirty.
    ''' </summary>
    Private Sub Address__OnDataChanged() Handles Address_.OnDataChanged
        DataChanged = True
    End Sub
#End Region

#Region " Private Methods "
    '**********************************************************************
    ' Purpose : get the full Property address with Lot and Block.
    ' Outputs : full Property Address.
    '**********************************************************************
    Private Function GetFullPropertyAddress() As String
        ' Appends lot and block on a new line after the S1099Address text, and returns only the
        ' address when both are blank; if just one of them is set, the appended text keeps a
        ' leading or trailing space, because only the combined pair is trimmed for the test.
        Dim POFullAddress, sttLotBlock As String
        POFullAddress = ""
        sttLotBlock = ""
        'getting the full Property address
        POFullAddress = Address.getFullAddress

        sttLotBlock = PropLot.Trim & " " & PropBlock.Trim
        If sttLotBlock.Trim.Length > 0 Then
            If sttLotBlock.Trim.Length > 0 Then
                POFullAddress &= vbCrLf
            End If
            POFullAddress &= sttLotBlock
        End If

        Return (POFullAddress)
    End Function

#End Region

#Region " Friend Overridable Function "
    '**********************************************************************
    ' Purpose : this function will return a data (string) of a field 
    '           passed as parameter.
    ' Inputs  : FieldName: field that will be looked up.
    '**********************************************************************
    Friend Default ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            ' Resolves a name in three passes: the named values first, then TaxYear, then
            ' SignDate, which is filled with today's date whatever the earlier passes produced.
            Dim Result As String = Nothing

            Select Case FieldName
                Case "ClosingDate"
                    Result = ClosingDate
                Case "PropDescription"
                    Result = PropDescription
                Case "Address"
                    Result = GetFullPropertyAddress()
                Case "SellerPrePaidTax"
                    ' Uses thousands grouping, e.g. 1234.5 gives "1,234.50" under a culture with
                    ' comma grouping and a period decimal mark.
                    Result = Format(SellerPrePaidTaxCredit, "#,##0.00")
            End Select

            ' With no closing date the result becomes an empty string for every name, so nothing
            ' can stay Nothing and no unknown-name exception is raised in that case.
            If ClosingDateExists Then
                Select Case FieldName
                    Case "TaxYear"
                        ' The year number is implicitly converted to its string form.
                        Result = CloseDt_.Year
                End Select
            Else
                Result = ""
            End If


            Select Case FieldName
                Case "SignDate"
                    Result = Today.ToShortDateString
            End Select

            ' Reached only when a closing date is present and no pass matched the name.
            If Result Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If

            Return Result
        End Get
    End Property

#End Region

End Class

''' <summary>
''' Plain five-part address without permission checks; each setter compares by value, raises
''' DataChanged before storing and raises its own specific event after.
''' </summary>
Public Class Address
#Region " Events Area "
    Friend Event DataChanged()
    Friend Event Add1Changed()
    Friend Event Add2Changed()
    Friend Event CityChanged()
    Friend Event StateChanged()
    Friend Event ZipChanged()
#End Region

#Region " Private BO's Members "
    Private Add1_, Add2_, City_, State_, Zip_ As String
#End Region

#Region " Friend Constructors "
    ''' <summary>
    ''' Fields start as empty strings; because VB string comparison treats Nothing as equal to an
    ''' empty string, assigning Nothing to an empty field stores nothing and raises no events.
    ''' </summary>
    Friend Sub New()
        Add1_ = ""
        Add2_ = ""
        City_ = ""
        State_ = ""
        Zip_ = ""
    End Sub
#End Region

#Region " Private Property "
    ''' <summary>
    ''' The value passed is ignored; any assignment simply raises DataChanged.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            RaiseEvent DataChanged()
        End Set
    End Property

#End Region

#Region " Public Properties "
    Public Property Address1() As String
        Get
            Return (Add1_)
        End Get
        Set(ByVal Value As String)
            If (Add1_ <> Value) Then
                ' DataChanged fires while Add1_ still holds the old value, and Add1Changed fires
                ' only after the new value is stored; the other setters keep the same order.
                MarkDirty = True
                Add1_ = Value
                RaiseEvent Add1Changed()
            End If
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return (Add2_)
        End Get
        Set(ByVal Value As String)
            If (Add2_ <> Value) Then
                MarkDirty = True
                Add2_ = Value
                RaiseEvent Add2Changed()
            End If
        End Set
    End Property

    Public Property City() As String
        Get
            Return (City_)
        End Get
        Set(ByVal Value As String)
            If (City_ <> Value) Then
                MarkDirty = True
                City_ = Value
                RaiseEvent CityChanged()
            End If
        End Set
    End Property

    Public Property State() As String
        Get
            Return (State_)
        End Get
        Set(ByVal Value As String)
            If (State_ <> Value) Then
                MarkDirty = True
                State_ = Value
                RaiseEvent StateChanged()
            End If
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return (Zip_)
        End Get
        Set(ByVal Value As String)
            If (Zip_ <> Value) Then
                MarkDirty = True
                Zip_ = Value
                RaiseEvent ZipChanged()
            End If
        End Set
    End Property
#End Region

#Region " Public Indexed Properties "

    ''' <summary>
    ''' Default property, so indexing an instance with a combined type returns the joined address
    ''' built by Common.getFullAddress.
    ''' </summary>
    Public Default ReadOnly Property getFullAddress(ByVal CombinedType As Constants.AddressCombinedType) As String
        Get
            Return Common.getFullAddress(Address1, Address2, City, State, Zip, CombinedType)
        End Get
    End Property

    ''' <summary>
    ''' Returns exactly what getFullAddress returns for the same combined type.
    ''' </summary>
    Public ReadOnly Property AddressCombined(ByVal CombinedType As Constants.AddressCombinedType) As String
        Get
            Return getFullAddress(CombinedType)
        End Get
    End Property

    ''' <summary>
    ''' Same result as getFullAddress for the given combined type.
    ''' </summary>
    Public ReadOnly Property GetAddressCombinedForCD(ByVal CombinedType As Constants.AddressCombinedType) As String
        Get
            Return getFullAddress(CombinedType)
        End Get
    End Property

    ''' <summary>
    ''' NoWraping and OneLine give the address on one line; TwoLines puts the city, state and zip
    ''' on a second line.
    ''' </summary>
    Public ReadOnly Property GetAddress(ByVal Wraping As Constants.TextWraping) As String
        Get
            If Wraping = Constants.TextWraping.TwoLines Then Return getFullAddress(Constants.AddressCombinedType.Address1CommaAddress2)
            Return getFullAddress(Constants.AddressCombinedType.Flat)
        End Get
    End Property

    ''' <summary>
    ''' Throws for any name other than the five address parts; a field holding Nothing would also
    ''' throw, though the constructor starts them all as empty strings.
    ''' </summary>
    Public ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            Select Case FieldName
                Case "Address1"
                    Result = Address1
                Case "Address2"
                    Result = Address2
                Case "City"
                    Result = City
                Case "State"
                    Result = State
                Case "Zip"
                    Result = Zip
            End Select
            If Result Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
            Return Result
        End Get
    End Property
#End Region

End Class
