' Holds one lien of a release-track order as editable fields, lets most edits through only while
' the lien is unconfirmed, and moves the lien's data between mortgage-company records, an XML
' writer and web-service lien records. Every accepted change sets MarkDirty on the ReleaseTrack
' passed in at construction, and the owning TracksList hands that same ReleaseTrack to each Track
' it creates. CanModifyMe allows edits while the Purchase's Manager is loading data or while
' ConfirmationID is blank, and UpdateLienConfirmationID is what sets that ID. ValidateLienData
' enforces the required-field and date rules that SaveData and GetFilledWebSrvcLienData do not
' check. The default GetFieldData indexer turns fields into display text chosen by tag name.
Imports System.Xml
Imports ElbeZa.HUD.BO.WebSrvcRelTrack

Public Class Track
    Implements System.ComponentModel.IEditableObject
    ''' <summary>
    ''' Both events carry no arguments and are raised only from the two flag setters below, and only
    ''' when data is not loading, so a listener must read the Track again to see what changed.
    ''' </summary>
    Delegate Sub RefreshPayOffEntityEventHandler()
    Public Shadows Event RefreshPayOffEntity As RefreshPayOffEntityEventHandler
    Delegate Sub RefreshRecordingMoneyEventHandler()
    Public Shadows Event RefreshRecordingMoney As RefreshRecordingMoneyEventHandler

    ''' <summary>
    ''' The ID becomes LienID, which the TracksList string indexer and the web-service response
    ''' matching look up; TracksList.AddNew passes a new GUID string. A fresh Address is created so
    ''' ImportData and SaveData can read and write its parts without a null check.
    ''' </summary>
    Friend Sub New(ByVal ID As String, ByVal ReleaseTrackBO As ReleaseTrack, ByVal Parent As Purchase)
        LienHolderAddress_ = New Address
        LienID_ = ID
        RTrackBO_ = ReleaseTrackBO
        ParentBO_ = Parent
    End Sub

    ''' <summary>
    ''' During a data load the gate is open whatever the confirmation state, so loading can fill
    ''' confirmed liens. Otherwise a ConfirmationID made only of spaces still counts as unconfirmed
    ''' because of the Trim.
    ''' </summary>
    Friend ReadOnly Property CanModifyMe() As Boolean
        Get
            'a lien can be modified if the lien has not been confirmed
            If ParentBO_.Manager.LoadingData = True Then Return True
            Return ConfirmationID.Trim = ""
        End Get
    End Property


    Private ParentBO_ As Purchase

    Public ParentList As TracksList

    Private RTrackBO_ As ReleaseTrack

    ''' <summary>
    ''' Only the value True is ever passed here in this class. The ReleaseTrack is shared by the
    ''' list and all of its Tracks, so a change to one lien flags the whole order as changed.
    ''' </summary>
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal value As Boolean)
            RTrackBO_.MarkDirty = value
        End Set
    End Property

    Private LienID_ As String = ""
    Public Property LienID() As String
        Get
            Return LienID_
        End Get
        Friend Set(ByVal value As String)
            LienID_ = value
        End Set
    End Property

    Private ConfirmationID_ As String = ""
    Public ReadOnly Property ConfirmationID() As String
        Get
            Return ConfirmationID_
        End Get
    End Property

    Private LienHolder_ As String = ""
    Public Property LienHolder() As String
        Get
            Return LienHolder_
        End Get
        Set(ByVal value As String)
            ' The string, amount and flag setters all follow this pattern. An equal value is
            ' ignored, and a differing value is dropped without any exception when CanModifyMe is
            ' False, so a confirmed lien keeps its old value and does not mark the order dirty.
            If LienHolder_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    LienHolder_ = value
                End If
            End If
        End Set
    End Property

    Private LienHolderAddress_ As Address = Nothing
    Public ReadOnly Property LienHolderAddress() As Address
        Get
            Return LienHolderAddress_
        End Get
    End Property

    ''' <summary>
    ''' A Date's Nothing is Date.MinValue, which LienDateExists reads as "no date entered".
    ''' </summary>
    Private LienDt_ As Date = Nothing
    ''' <summary>
    ''' Exposed as text in the current culture's short date format, and CDate throws on text it
    ''' cannot convert. Passing the value through ToShortDateString drops the time, so a value
    ''' carrying an afternoon time is stored as midnight of that day and compared by day only. This
    ''' setter does not consult CanModifyMe.
    ''' </summary>
    Public Property LienDate() As String
        Get
            Return LienDt_.ToShortDateString
        End Get
        Set(ByVal value As String)
            If LienDt_.ToShortDateString <> CDate(value).ToShortDateString Then
                DataChanged = True
                LienDt_ = CDate(CDate(value).ToShortDateString)
            End If
        End Set
    End Property

    'LienDtExists_ is for generali propose case the release track haven not 
    'check or input orginal lien date yet.
    'impacted Modules:
    'ReleaseTrack UI
    Private LienDtExists_ As Boolean = False
    Public Property LienDateExists() As Boolean
        Get
            ' The getter ignores LienDtExists_ and decides from the date itself: it returns True
            ' only when the stored day differs from Date.MinValue's day.
            Return (LienDt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal value As Boolean)
            If LienDtExists_ <> value Then
                DataChanged = True
                LienDtExists_ = value
            End If
            ' Turning the flag off resets the date to MinValue through the LienDate setter, so the
            ' getter then reports False. Turning it on leaves the date as it is, so the getter
            ' stays False until a real date is assigned.
            If LienDtExists_ = False Then
                LienDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Private Volume_ As String = ""
    Public Property Volume() As String
        Get
            Return Volume_
        End Get
        Set(ByVal value As String)
            If Volume_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    Volume_ = value
                End If
            End If
        End Set
    End Property

    Private Page_ As String = ""
    Public Property Page() As String
        Get
            Return Page_
        End Get
        Set(ByVal value As String)
            If Page_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    Page_ = value
                End If
            End If
        End Set
    End Property

    Private DocumentNum_ As String = ""
    Public Property DocumentNum() As String
        Get
            Return DocumentNum_
        End Get
        Set(ByVal value As String)
            If DocumentNum_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    DocumentNum_ = value
                End If
            End If
        End Set
    End Property

    Private AssignInfo_ As String = ""
    Public Property AssignInfo() As String
        Get
            Return AssignInfo_
        End Get
        Set(ByVal value As String)
            If AssignInfo_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    AssignInfo_ = value
                End If
            End If
        End Set
    End Property

    Private PayoffDt_ As Date = Nothing
    ''' <summary>
    ''' Works like LienDate: day-only text in the short date format, with the time stripped and no
    ''' CanModifyMe check.
    ''' </summary>
    Public Property PayoffDate() As String
        Get
            Return PayoffDt_.ToShortDateString
        End Get
        Set(ByVal value As String)
            If PayoffDt_.ToShortDateString <> CDate(value).ToShortDateString Then
                DataChanged = True
                PayoffDt_ = CDate(CDate(value).ToShortDateString)
            End If
        End Set
    End Property

    'PayoffDtExists_ is for generali propose case the release track haven not 
    'check or input payoff date yet.
    'impacted Modules:
    'ReleaseTrack UI
    Private PayoffDtExists_ As Boolean = False
    Public Property PayoffDateExists() As Boolean
        Get
            ' Like LienDateExists, this is derived from PayoffDt_ and not from PayoffDtExists_;
            ' clearing the flag resets the payoff date to MinValue.
            Return (PayoffDt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal value As Boolean)
            If PayoffDtExists_ <> value Then
                DataChanged = True
                PayoffDtExists_ = value
            End If
            If PayoffDtExists_ = False Then
                PayoffDate = System.DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Private PayoffEntity_ As String = ""
    Public Property PayoffEntity() As String
        Get
            Return PayoffEntity_
        End Get
        Set(ByVal value As String)
            If PayoffEntity_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    PayoffEntity_ = value
                End If
            End If
        End Set
    End Property

    Private PayoffAmt_ As Double = 0
    Public Property PayoffAmt() As Double
        Get
            Return PayoffAmt_
        End Get
        Set(ByVal value As Double)
            ' The amount is compared as an exact Double, so any difference at all counts as a
            ' change.
            If PayoffAmt_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    PayoffAmt_ = value
                End If
            End If
        End Set
    End Property

    Private LoanNum_ As String = ""
    Public Property LoanNum() As String
        Get
            Return LoanNum_
        End Get
        Set(ByVal value As String)
            If LoanNum_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    LoanNum_ = value
                End If
            End If
        End Set
    End Property

    Private RecordingMoneyToValdaLor_ As Boolean = False
    Public Property RecordingMoneyToValdaLor() As Boolean
        Get
            Return RecordingMoneyToValdaLor_
        End Get
        Set(ByVal value As Boolean)
            If RecordingMoneyToValdaLor_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    RecordingMoneyToValdaLor_ = value
                    ' When not loading, the recording amount is set to 0 directly, bypassing the
                    ' RecordingAmt setter, and listeners are told to refresh. With the flag on,
                    ' ValidateLienData rejects that 0 until a new amount is entered. During a load
                    ' both values arrive separately, so neither one is reset.
                    If ParentBO_.Manager.LoadingData = False Then
                        RecordingAmt_ = 0
                        RaiseEvent RefreshRecordingMoney()
                    End If
                End If
            End If
        End Set
    End Property

    Private RecordingAmt_ As Double = 0
    Public Property RecordingAmt() As Double
        Get
            Return RecordingAmt_
        End Get
        Set(ByVal value As Double)
            If RecordingAmt_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    RecordingAmt_ = value
                End If
            End If
        End Set
    End Property

    Private OrgLienHolderSameAsCurrentFlag_ As Boolean = False
    Public Property OrgLienHolderSameAsCurrentFlag() As Boolean
        Get
            Return OrgLienHolderSameAsCurrentFlag_
        End Get
        Set(ByVal value As Boolean)
            If OrgLienHolderSameAsCurrentFlag_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    OrgLienHolderSameAsCurrentFlag_ = value
                    ' When not loading, LienHolder_ is blanked directly. While the flag is on,
                    ' ValidateLienData and GetFilledWebSrvcLienData take the original lien holder
                    ' from PayoffEntity.
                    If ParentBO_.Manager.LoadingData = False Then
                        LienHolder_ = ""
                        RaiseEvent RefreshPayOffEntity()
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as Constants.LenderFundTransferType but exposed as Integer. Nothing here is the
    ''' enum's zero value, which ValidateLienData treats as "no transfer method chosen".
    ''' </summary>
    Private FundToLenderViaID_ As Constants.LenderFundTransferType = Nothing
    Public Property FundToLenderViaID() As Integer
        Get
            Return FundToLenderViaID_
        End Get
        Set(ByVal value As Integer)
            If FundToLenderViaID_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    FundToLenderViaID_ = value
                End If
            End If
        End Set
    End Property

    Private AdditionalInfo_ As String = ""
    Public Property AdditionalInfo() As String
        Get
            Return AdditionalInfo_
        End Get
        Set(ByVal value As String)
            If AdditionalInfo_ <> value Then
                If CanModifyMe Then
                    DataChanged = True
                    AdditionalInfo_ = value
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The IEditableObject methods are empty, so setters apply changes at once and CancelEdit
    ''' restores nothing.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
    End Sub

    ''' <summary>
    ''' Called from TracksList.UpdateAllLienConfirmation. Once the ID is non-blank, CanModifyMe
    ''' returns False outside loading, so the gated setters stop taking changes and
    ''' TracksList.Remove refuses this lien.
    ''' </summary>
    Friend Sub UpdateLienConfirmationID(ByVal ConfirmationNum As String)
        ConfirmationID_ = ConfirmationNum
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Blanking the ID reopens the lien for edits; like the update, it marks the order dirty.
    ''' </summary>
    Friend Sub ClearLienConfirmationID()
        ConfirmationID_ = ""
        DataChanged = True
    End Sub

#Region " Save data to Web Service "
    ''' <summary>
    ''' Copies the name, amount and account number from a mortgage-company record by writing the
    ''' backing fields directly, so neither CanModifyMe nor DataChanged is involved.
    ''' TracksList.ImportData calls this on a freshly added Track.
    ''' </summary>
    Friend Sub ImportData(ByVal MortCompany As MortgageCompany, _
                          ByVal PayOffDate As Date)
        With MortCompany
            PayoffEntity_ = .Name2
            PayoffAmt_ = .Acct1Amount
            LoanNum_ = .Account1

            LienHolderAddress_.Address1 = .Address.Address1
            LienHolderAddress_.Address2 = .Address.Address2
            LienHolderAddress_.City = .Address.City
            ' The state is kept only if a row of Common.Get1099sStateList has that StateID. Single
            ' quotes are doubled because DataTable.Select parses the string as a filter
            ' expression. An unmatched state leaves LienHolderAddress_.State as it was.
            If .Address.State.Trim.Length > 0 Then
                Dim dt As DataTable = Common.Get1099sStateList(False)
                Dim SearchString As String = _
                    "StateID = " & _
                    "'" & .Address.State.Trim().Replace("'", "''") & "'"
                Dim foundRows() As DataRow = dt.Select(SearchString)
                If foundRows.Length > 0 Then LienHolderAddress_.State = .Address.State.Trim()
            End If
            Dim Zip As String = ""
            ' Dashes are removed, so "12345-6789" is stored as "123456789", and a blank zip
            ' becomes "".
            If .Address.Zip.Trim.Length > 0 Then
                Zip = .Address.Zip
            End If
            If Zip.Trim.Length > 0 Then
                LienHolderAddress_.Zip = Zip.Replace("-", "")
            Else
                LienHolderAddress_.Zip = ""
            End If

            ' TracksList passes MinValue when it found neither a funding date nor a settlement
            ' date; in that case the payoff date stays unset.
            If PayOffDate <> System.DateTime.MinValue Then
                PayoffDtExists_ = True
                PayoffDt_ = PayOffDate
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes one Track element into the Manager's shared XmlTextWriter. It opens and closes only
    ''' its own element, so it belongs inside the Tracks element that TracksList.SaveData opens.
    ''' Setting the local variable to Nothing leaves the writer open.
    ''' </summary>
    Friend Sub SaveData()
        Dim TextWriter As XmlTextWriter
        TextWriter = ParentBO_.Manager.TextWriter
        With TextWriter
            .WriteStartElement("Track")

            .WriteAttributeString("LienGuid", LienID)
            .WriteAttributeString("confirmationNum", ConfirmationID)
            .WriteAttributeString("LienHolder", LienHolder)
            ' Dates are written as short date strings, so an unset date appears as Date.MinValue's
            ' short date.
            .WriteAttributeString("LienDate", LienDate)
            .WriteAttributeString("Volume", Volume)
            .WriteAttributeString("Page", Page)
            .WriteAttributeString("DocumentNum", DocumentNum)
            .WriteAttributeString("AssignInfo", AssignInfo)
            .WriteAttributeString("PayoffDate", PayoffDate)
            .WriteAttributeString("PayoffEntity", PayoffEntity)
            ' Amounts use two fixed decimals (1234.5 is written as "1234.50"), and the two flags
            ' are written as 1 or 0.
            .WriteAttributeString("PayoffAmt", Format(PayoffAmt, "0.00"))
            .WriteAttributeString("loanNum", LoanNum)
            If RecordingMoneyToValdaLor = True Then
                .WriteAttributeString("RecordingMoneyToES", 1)
            Else
                .WriteAttributeString("RecordingMoneyToES", 0)
            End If
            .WriteAttributeString("RecordingAmt", Format(RecordingAmt, "0.00"))
            If OrgLienHolderSameAsCurrentFlag = True Then
                .WriteAttributeString("OrgLienHolderSameAsCurrent", 1)
            Else
                .WriteAttributeString("OrgLienHolderSameAsCurrent", 0)
            End If
            ' The enum value is converted to text as its number.
            .WriteAttributeString("FundToLenderType", FundToLenderViaID_)
            .WriteAttributeString("AdditionalInfo", AdditionalInfo)

            .WriteStartElement("LienHolderAddress")
            .WriteAttributeString("address1", LienHolderAddress_.Address1)
            .WriteAttributeString("address2", LienHolderAddress_.Address2)
            .WriteAttributeString("city", LienHolderAddress_.City)
            .WriteAttributeString("state", LienHolderAddress_.State)
            .WriteAttributeString("zip", LienHolderAddress_.Zip)
            .WriteEndElement()

            .WriteEndElement()
        End With
        TextWriter = Nothing
    End Sub

    ''' <summary>
    ''' Throws on the first rule that fails, and every message starts with "Lien N: ".
    ''' TracksList.ValidateSavingData numbers the liens from 1, so a missing payoff date on the
    ''' second lien gives "Lien 2: Payoff date is required."
    ''' </summary>
    Friend Sub ValidateLienData(ByVal LienNum As Integer)
        Dim OrgLienHolder As String = LienHolder.Trim
        Dim PreMsg As String = "Lien " & LienNum & ": "
        ' With the flag on, the payoff entity stands in for the original lien holder, matching
        ' what GetFilledWebSrvcLienData sends.
        If OrgLienHolderSameAsCurrentFlag = True Then OrgLienHolder = PayoffEntity.Trim

        If OrgLienHolder.Length = 0 Then
            Throw New Exception(PreMsg & "Original lien holder is required.")
        ElseIf OrgLienHolder.Length > 255 Then
            Throw New Exception(PreMsg & "Original lien holder can not be more than " & 255 & " characters.")
        End If

        If LienDateExists = False Then
            Throw New Exception(PreMsg & "Original Lien Date is required.")
        End If

        If PayoffDateExists = False Then
            Throw New Exception(PreMsg & "Payoff date is required.")
        End If

        ' The rule is strict: a lien date on the same day as the payoff date is rejected as well
        ' as a later one.
        If LienDt_ >= PayoffDt_ Then
            Throw New Exception(PreMsg & "Original Lien Date can not be same or later than Payoff Date.")
        End If

        ' Nothing is the enum's zero value, so any non-zero transfer type passes.
        If FundToLenderViaID_ = Nothing Then
            Throw New Exception(PreMsg & "How Payoff is being sent to Lender is required.")
        End If

        If RecordingMoneyToValdaLor = True And RecordingAmt = 0 Then
            Throw New Exception(PreMsg & "Recording Fee can not 0.")
        End If
    End Sub

    ''' <summary>
    ''' Builds one web-service LienDetail. CDate parses the LienDate and PayoffDate text back into
    ''' dates, so both carry no time, and an unset date becomes Date.MinValue instead of failing.
    ''' </summary>
    Friend Function GetFilledWebSrvcLienData() As ElbeZa.HUD.BO.WebSrvcRelTrack.LienDetail
        Dim SingleLien As ElbeZa.HUD.BO.WebSrvcRelTrack.LienDetail = Nothing
        SingleLien = New ElbeZa.HUD.BO.WebSrvcRelTrack.LienDetail
        With SingleLien

            .FileLienID = LienID
            If OrgLienHolderSameAsCurrentFlag Then
                .OrgLienHolder = PayoffEntity
            Else
                .OrgLienHolder = LienHolder
            End If
            .LienDate = CDate(LienDate)
            .Volume = Volume
            .Page = Page
            .DocNum = DocumentNum
            .AssignmentInfo = AssignInfo
            .PayoffDate = CDate(PayoffDate)
            .PayoffEntity = PayoffEntity
            .PayoffAmt = PayoffAmt
            .LoanNum = LoanNum
            .SendingRecFeeToES = RecordingMoneyToValdaLor
            .RecordingAmt = RecordingAmt
            .AdditionalNotes = AdditionalInfo


        End With
        Return SingleLien
    End Function

#End Region

    ''' <summary>
    ''' The default indexer gives display text by tag name. Tags must match exactly and are
    ''' case-sensitive, and any other tag throws because ReturnValue stays Nothing.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim ReturnValue As String = Nothing
            Dim AllAddess As String
            Select Case FieldName
                Case "PayoffDate"
                    ' "MMMM dd, yyyy" spells out the month name in full.
                    ReturnValue = _
                        Format(CDate(PayoffDate), "MMMM dd, yyyy")
                Case "DocumentNum"
                    ReturnValue = DocumentNum_
                Case "NamesAddress"
                    AllAddess = ""
                    With LienHolderAddress_
                        AllAddess = _
                             Common.getFullAddress(.Address1, .Address2, .City, _
                             .State, .Zip, Constants.AddressCombinedType.MultiLine)
                    End With
                    ' The payoff entity comes first, then the lien holder's multi-line address,
                    ' joined by a newline.
                    ReturnValue = _
                        Common.ConcatenateString(PayoffEntity_, AllAddess, vbNewLine)
                Case "loanNum"
                    ReturnValue = LoanNum_
                Case "PayoffLang"
                    ' Starting from "" means a transfer type other than the two below returns
                    ' empty text instead of throwing. For example, a TrustAcctCheck lien with
                    ' PayoffAmt 1234.5 and LoanNum "A1" gives "Trust account check in the sum of:
                    ' $1,234.50, which represents payment in full for account #: A1."
                    ReturnValue = ""
                    Select Case FundToLenderViaID_
                        Case Constants.LenderFundTransferType.TrustAcctCheck
                            ReturnValue = "Trust account check in the sum of: " & _
                                Format(PayoffAmt, "$#,##0.00") & ", which represents payment in full for account #: " & LoanNum_ & "."
                        Case Constants.LenderFundTransferType.WireTransfer
                            ReturnValue = "Funds sent by wire in the sum of: " & _
                               Format(PayoffAmt, "$#,##0.00") & ", which represents payment in full for account #: " & LoanNum_ & "."
                    End Select
            End Select
            If ReturnValue Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
            Return ReturnValue
        End Get
    End Property


End Class
