Imports System.Xml

''' <summary>
''' One purchase case. It builds every party and charge group once in the constructor, passing
''' itself as parent, and keeps them for the life of the case. The ledger, 1099-S and release
''' track objects stay Nothing until their create methods run.
''' </summary>
Public Class Purchase

#Region "Private Fields"

    Private CaseManager_ As CaseManager

    'Group of RegC
    Private grpBBO_ As grpB
    Private grpBorro_ As grpBorrower
    Private grpSeller_ As grpSeller
    Private grpLender_ As grpLender
    Private CaseLender2_ As grpLender

    'Group of RegD
    Private grpProperty_ As grpProperty
    Private grpSettleAgent_ As grpSettlementAgent

    'Group of RegE
    Private grp100_ As grp100
    Private grp200_ As grp200
    Private grp300_ As grp300
    Private grp400_ As grp400
    Private grp500_ As grp500
    Private grp600_ As grp600
    Private grp700_ As grp700
    Private grp800_ As grp800
    Private grp900_ As grp900
    Private grp1000_ As grp1000
    Private grp1100_ As grp1100
    Private grp1200_ As grp1200
    Private grp1300_ As grp1300
    Private grp1400_ As grp1400
    Private grp1500_ As grp1500
    Private grp1600_ As grp1600

    'Group of Contact 1
    Private MortComp1_ As MortgageCompany

    'Group of Contact 2
    Private MortComp2_ As MortgageCompany

    Private OtherAttorney_ As Attoney
    Private Firm_ As grpFirm
    Private Realtor1_ As Realtor
    Private Realtor2_ As Realtor
    Private Title_ As Title

    Private RecordingOffice_ As Office
    Private TaxOffice_ As Office
    Private Survey_ As Survey
    Private MiscParty1_ As OtherParty
    Private MiscParty2_ As OtherParty
    Private MiscParty3_ As OtherParty
    Private MiscTextFlds_ As MiscTextFlds
    Private MiscNumFlds_ As MiscNumberFlds
    Private MiscDateFlds_ As MiscDateFlds

    'tax proration is calculated using these proration fields
    Private TaxPro_ As TaxProration

    Private StateChg_ As StateCharges

    Private grpGFE_ As grpGFE
    Private grpManualGFE_ As grpManualGFE
    Private grpLoanTerm_ As grpLoanTerm
    Private grpSetOffs_ As SetOffs
    Private grpMiscItems_ As MiscItems
    Private OtherDocs_ As Documents
    Private grpTasks_ As grpTasks
    Private grpLinkedDocs_ As grpLinkedDocs

    Private grpLenderItems_ As LenderItems

    'these are used for future purpsose
    Private LedgerBO_ As Ledger
    ''' <summary>
    ''' These existence flags, not a Nothing check, decide whether Save writes the ledger,
    ''' 1099-S and release track objects.
    ''' </summary>
    Private LedExists_ As Boolean
    Private _1099sBO_ As _1099s
    Private s1099Exists_ As Boolean
    Private ReleaseTrackBO_ As ReleaseTrack
    Private ReleaseTrackExists_ As Boolean

#End Region

#Region "OnCharAllowed Event"

    Public Event OnCharAllowedChanged As EventHandler

#End Region

#Region "Private Methods"

    Private UnlimitedCharAllowed_ As Boolean
    Private CaseNotes_ As String = ""
    Private PrintBO_ As PrintBase

#End Region

#Region "Public Interfaces"

    ''' <summary>
    ''' Indicates true if UnlimitedCharAllowed, FALSE otherwise
    ''' </summary>
    Public Property UnlimitedCharAllowed() As Boolean
        Get
            Return UnlimitedCharAllowed_
        End Get
        Set(ByVal Value As Boolean)
            ' Returning on an equal value keeps repeated assignments from marking the case
            ' dirty or raising OnCharAllowedChanged.
            If UnlimitedCharAllowed_ = Value Then Exit Property

            Manager.MarkDirty = True
            UnlimitedCharAllowed_ = Value

            ' The event is held back while the manager is loading, so handlers react only to
            ' changes made after load. Sender and arguments are both Nothing, so handlers must
            ' not rely on them.
            If Manager.LoadingData = False Then
                RaiseEvent OnCharAllowedChanged(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Indicates Case Notaion values
    ''' </summary>
    Public Property CaseNotes() As String
        Get
            Return CaseNotes_
        End Get
        Set(ByVal Value As String)
            ' VB string equality treats Nothing and "" as equal, so clearing notes that were
            ' never set does not mark the case dirty.
            If CaseNotes_ = Value Then Exit Property

            Manager.MarkDirty = True
            CaseNotes_ = Value
        End Set
    End Property

    ''' <summary>
    ''' This will return LoadedFileType of the Purchase Case.This Property can be accessed
    ''' from the Manager.
    ''' </summary>
    ''' <remarks>This property can be accessed from the Manager.</remarks>
    Public ReadOnly Property LoadedFileType() As Constants.FileType
        Get
            Return Manager.LoadedFileType
        End Get
    End Property

    Friend ReadOnly Property Manager() As CaseManager
        Get
            Return CaseManager_
        End Get
    End Property

    ''' <summary>
    ''' Indicates true if any value in the business object has changed since the last save, FALSE otherwise
    ''' </summary>
    ''' <remarks>
    ''' This property can be accessed from the Manager.</remarks>
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return Manager.IsDirty
        End Get
    End Property

    ''' <summary>
    ''' Indicates the name of the case that is loaded.
    ''' </summary>
    ''' <remarks>
    ''' This property can be accessed from the Manager.
    ''' </remarks>
    Public ReadOnly Property LoadedFileName() As String
        Get
            Return Manager.LoadedFileName
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpB">grpB</see> object indicating the group object for B.
    ''' </summary>
    Public ReadOnly Property GroupB() As grpB
        Get
            Return grpBBO_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpBorrower">grpBorrower</see> object indicating the group object for
    ''' borrower-1.
    ''' </summary>
    Public ReadOnly Property Borrower() As grpBorrower
        Get
            Return grpBorro_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpSeller">grpSeller</see> object indicating the group object for
    ''' seller-1.
    ''' </summary>
    Public ReadOnly Property Seller() As grpSeller
        Get
            Return grpSeller_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpLender">grpLender</see> object indicating the group object for
    ''' Lender-1.
    ''' </summary>
    Public ReadOnly Property Lender() As grpLender
        Get
            Return grpLender_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpLender">grpLender</see> object indicating the group object for
    ''' Lender-2.
    ''' </summary>
    Public ReadOnly Property CaseLender2() As grpLender
        Get
            Return CaseLender2_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpProperty">grpProperty</see> object indicating the group object for
    ''' Property.
    ''' </summary>
    Public ReadOnly Property PropertyLocation() As grpProperty
        Get
            Return grpProperty_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpSettlementAgent">grpSettlementAgent</see> object indicating the group
    ''' object for Settlement Agent.
    ''' </summary>
    Public ReadOnly Property SettlementAgent() As grpSettlementAgent
        Get
            Return grpSettleAgent_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpFirm">grpFirm</see> object indicating attorney information
    ''' for Firm.
    ''' </summary>
    Public ReadOnly Property Firm() As grpFirm
        Get
            Return Firm_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp100">grp100</see> object indicating the item in 100 series.
    ''' </summary>
    Public ReadOnly Property Group100() As grp100
        Get
            Return grp100_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp200">grp200</see> object indicating the item in 200 series.
    ''' </summary>
    Public ReadOnly Property Group200() As grp200
        Get
            Return grp200_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp300">grp300</see> object indicating the item in 300 series.
    ''' </summary>
    Public ReadOnly Property Group300() As grp300
        Get
            Return grp300_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp400">grp400</see> object indicating the item in 400 series.
    ''' </summary>
    Public ReadOnly Property Group400() As grp400
        Get
            Return grp400_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp500">grp500</see> object indicating the item in 500 series.
    ''' </summary>
    Public ReadOnly Property Group500() As grp500
        Get
            Return grp500_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp600">grp600</see> object indicating the item in 600 series.
    ''' </summary>
    Public ReadOnly Property Group600() As grp600
        Get
            Return grp600_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp700">grp700</see> object indicating the item in 700 series.
    ''' </summary>
    Public ReadOnly Property Group700() As grp700
        Get
            Return grp700_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp800">grp800</see> object indicating the item in 800 series.
    ''' </summary>
    Public ReadOnly Property Group800() As grp800
        Get
            Return grp800_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp900">grp900</see> object indicating the item in 900 series.
    ''' </summary>
    Public ReadOnly Property Group900() As grp900
        Get
            Return grp900_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp1000">grp1000</see> object indicating the item in 1000 series.
    ''' </summary>
    Public ReadOnly Property Group1000() As grp1000
        Get
            Return grp1000_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp1100">grp1100</see> object indicating the item in 1100 series.
    ''' </summary>
    Public ReadOnly Property Group1100() As grp1100
        Get
            Return grp1100_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp1200">grp1200</see> object indicating the item in 1200 series.
    ''' </summary>
    Public ReadOnly Property Group1200() As grp1200
        Get
            Return grp1200_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp1300">grp1300</see> object indicating the item in 1300 series.
    ''' </summary>
    Public ReadOnly Property Group1300() As grp1300
        Get
            Return grp1300_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp1400">grp1400</see> object indicating the item in 1400 series.
    ''' </summary>
    Public ReadOnly Property Group1400() As grp1400
        Get
            Return grp1400_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp1500">grp1500</see> object indicating the item in 1500 series.
    ''' </summary>
    Public ReadOnly Property Group1500() As grp1500
        Get
            Return grp1500_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grp1600">grp1600</see> object indicating the item in 1600 series.
    ''' </summary>
    Public ReadOnly Property Group1600() As grp1600
        Get
            Return grp1600_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="StateCharges">StateCharges</see> object indicating the items in 1101-1199.
    ''' </summary>
    ''' <remarks>
    ''' This is read-only property. It just holds a reference to the shared items. It
    ''' should not be saved explicitely , since it is already saved in a 
    ''' separate textfile placed at directory called Config
    ''' </remarks>
    Public ReadOnly Property StateChargesMainCache() As StateCharges
        Get
            Return StateChg_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="MortgageCompany">MortgageCompany</see> object for Mortgage Company-1.
    ''' </summary>
    Public ReadOnly Property CaseMortgageCompany1() As MortgageCompany
        Get
            Return MortComp1_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="MortgageCompany">MortgageCompany</see> object for Mortgage Company-2.
    ''' </summary>
    Public ReadOnly Property CaseMortgageCompany2() As MortgageCompany
        Get
            Return MortComp2_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="Attoney">Attoney</see> object for OtherAttorney.
    ''' </summary>
    Public ReadOnly Property OtherAttorney() As Attoney
        Get
            Return OtherAttorney_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="Realtor">Realtor-1</see> object for real estate company.
    ''' </summary>
    Public ReadOnly Property Realtor1() As Realtor
        Get
            Return Realtor1_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="Realtor">Realtor-2</see> object for real estate company.
    ''' </summary>
    Public ReadOnly Property Realtor2() As Realtor
        Get
            Return Realtor2_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="Title">Title</see> object for Title.
    ''' </summary>
    Public ReadOnly Property CaseTitle() As Title
        Get
            Return Title_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="Office">Office</see> object for Recording Office.
    ''' </summary>
    Public ReadOnly Property RecordingOffice() As Office
        Get
            Return RecordingOffice_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="Office">Office</see> object for Tax Office.
    ''' </summary>
    Public ReadOnly Property TaxOffice() As Office
        Get
            Return TaxOffice_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="Survey">Survey</see> object for Survey.
    ''' </summary>
    Public ReadOnly Property Survey() As Survey
        Get
            Return Survey_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="OtherParty">OtherParty</see> object for MiscParty-1.
    ''' </summary>
    Public ReadOnly Property MiscParty1() As OtherParty
        Get
            Return MiscParty1_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="OtherParty">OtherParty</see> object for MiscParty-2.
    ''' </summary>
    Public ReadOnly Property MiscParty2() As OtherParty
        Get
            Return MiscParty2_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="OtherParty">OtherParty</see> object for MiscParty-3.
    ''' </summary>
    Public ReadOnly Property MiscParty3() As OtherParty
        Get
            Return MiscParty3_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="MiscTextFlds">MiscTextFlds</see> object for miscellaneous text property.
    ''' </summary>
    Public ReadOnly Property MiscTexts() As MiscTextFlds
        Get
            Return MiscTextFlds_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="MiscNumberFlds">MiscNumberFlds</see> object for miscellaneous number property.
    ''' </summary>
    Public ReadOnly Property MiscNumbers() As MiscNumberFlds
        Get
            Return MiscNumFlds_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="MiscDateFlds">MiscDateFlds</see> object for miscellaneous date property.
    ''' </summary>
    Public ReadOnly Property MiscDates() As MiscDateFlds
        Get
            Return MiscDateFlds_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="PrintBase">PrintBase</see> object for printing.
    ''' </summary>
    Public ReadOnly Property PrintBO() As PrintBase
        Get
            Return PrintBO_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="TaxProration">TaxProration</see> object for tax proration information.
    ''' </summary>
    Public ReadOnly Property TaxProration() As TaxProration
        Get
            Return TaxPro_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpGFE">grpGFE</see> object for GFE holding the settings for GFE.
    ''' </summary>
    Public ReadOnly Property GroupGFE() As grpGFE
        Get
            Return grpGFE_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpManualGFE">grpManualGFE</see> object for manually entered GFE (non GFE selected case).
    ''' </summary>
    Public ReadOnly Property GroupManualGFE() As grpManualGFE
        Get
            Return grpManualGFE_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpGFE">grpGFE</see> object , the current GFE of the case.
    ''' </summary>
    Public ReadOnly Property GFEPrint() As iGfePrint
        Get
            ' AutoGFEPrint decides which GFE object is current. Both are built in the
            ' constructor, so this never returns Nothing.
            If grpGFE_.AutoGFEPrint Then
                Return grpGFE_
            Else
                Return grpManualGFE_
            End If
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpLoanTerm">grpLoanTerm</see> object for Loan Term.
    ''' </summary>
    Public ReadOnly Property GroupLoanTerm() As grpLoanTerm
        Get
            Return grpLoanTerm_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="SetOffs">SetOffs</see> object for for Option or control data for document selection for printing.
    ''' </summary>
    Public ReadOnly Property GroupSetOffs() As SetOffs
        Get
            Return grpSetOffs_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="MiscItems">MiscItems</see> object for miscellaneous items information.
    ''' </summary>
    Public ReadOnly Property GroupMiscItems() As MiscItems
        Get
            Return grpMiscItems_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpTasks">grpTasks</see> object for task information.
    ''' </summary>
    Public ReadOnly Property GroupTasks() As grpTasks
        Get
            Return grpTasks_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="grpLinkedDocs">grpLinkedDocs</see> object for linked documents information.
    ''' </summary>
    Public ReadOnly Property GroupLinkedDocs() As grpLinkedDocs
        Get
            Return grpLinkedDocs_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="Documents">Documents</see> object for other documents information.
    ''' </summary>
    Public ReadOnly Property Documents() As Documents
        Get
            Return OtherDocs_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="LenderItems">LenderItems</see> object for Lender Items 2.
    ''' </summary>
    Public ReadOnly Property GroupLenderItems() As LenderItems
        Get
            Return grpLenderItems_
        End Get
    End Property

    Friend WriteOnly Property SetLedgerExist() As Boolean
        Set(ByVal Value As Boolean)
            LedExists_ = Value
        End Set
    End Property

    ''' <summary>
    ''' Indicates the <see cref="Ledger">Ledger</see> object for Ledger.
    ''' </summary>
    ''' <remarks>
    ''' This property can be accessed from the Manager.
    ''' </remarks>
    Public ReadOnly Property IsLedgerExist() As Boolean
        Get
            Return LedExists_
        End Get
    End Property

    ' This will create a Ledger object if it does not exist in the case
    Public Sub CreateLedger()
        'Destroy the object if it was already
        'created

        If LedgerBO Is Nothing = False Then

            'Note: since these objects are not destroyed in the 
            ' Load method of CaseManager, Therefore 
            ' islands should not be destroyed
            LedgerBO_ = Nothing
        End If

        ' The flag is cleared before building and set only after the transactions exist. If
        ' construction or CreateLedger throws, the flag stays False and Save skips the partly
        ' built ledger.
        SetLedgerExist = False
        LedgerBO_ = New Ledger(Me)

        'Create Transactions
        LedgerBO_.Transactions.CreateLedger()

        SetLedgerExist = True

    End Sub

    ''' <summary>
    ''' This property returns <see cref="Ledger">Ledger</see> business object when it exists for the case
    ''' </summary>
    ''' <remarks> When Fee Wizard is executed, Then this object is created in the Purchase object
    '''</remarks>
    Public ReadOnly Property LedgerBO() As Ledger
        Get
            Return LedgerBO_
        End Get
    End Property

    Friend WriteOnly Property Set1099sExist() As Boolean
        Set(ByVal Value As Boolean)
            s1099Exists_ = Value
        End Set
    End Property

    ''' <summary>
    ''' Indicates the <see cref="_1099s">_1099s</see> object.
    ''' </summary>
    ''' <remarks>
    ''' This property can be accessed from the Manager.
    ''' </remarks>
    Public ReadOnly Property Is1099Exist() As Boolean
        Get
            Return s1099Exists_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="_1099s">_1099s</see> object.
    ''' </summary>
    ''' <remarks>
    ''' This property can be accessed from the Manager.
    ''' </remarks>
    Public ReadOnly Property _1099sBO() As _1099s
        Get
            Return _1099sBO_
        End Get
    End Property

    ''' <remarks>
    ''' This property can be accessed from the Manager.
    ''' </remarks>
    Public Sub ReCreate1099()
        ' see if Title 1099 value is modified, then throw an error
        ' WARNING. Can not import 1099 Info from the Transactions
        ' Since 1099 Information has already been submitted to the
        ' Audit Company. The only solution is to clear the Submit 1099
        ' check mark
        Dim err_msg As String = "Can not Re-create 1099-S." & vbCrLf & _
        "1099-S information has already been submitted."

        ' A submitted 1099-S must not be rebuilt. The exception leaves the existing object and
        ' its flag untouched.
        If _1099sBO_ IsNot Nothing AndAlso _1099sBO_.Is1099Submitted Then
            Throw New Exception(err_msg)
        End If


        If _1099sBO_ Is Nothing = False Then
            _1099sBO_ = Nothing
        End If

        ' Same flag order as CreateLedger: a failing ImportData leaves Is1099Exist False, so
        ' Save does not write the new object.
        Set1099sExist = False
        _1099sBO_ = New _1099s(Me)

        _1099sBO_.ImportData()

        Set1099sExist = True
    End Sub

    Friend WriteOnly Property SetReleaseTrackExist() As Boolean
        Set(ByVal Value As Boolean)
            ReleaseTrackExists_ = Value
        End Set
    End Property

    ''' <summary>
    ''' Indicates the the <see cref="ReleaseTrack">ReleaseTrack</see> object.
    ''' </summary>
    ''' <remarks>
    ''' This property can be accessed from the Manager.
    ''' </remarks>
    Public ReadOnly Property IsReleaseTrackExist() As Boolean
        Get
            Return ReleaseTrackExists_
        End Get
    End Property

    ''' <summary>
    ''' Indicates the <see cref="ReleaseTrack">ReleaseTrack</see> object.
    ''' </summary>
    ''' <remarks>
    ''' This property can be accessed from the Manager.
    ''' </remarks>
    Public ReadOnly Property ReleaseTrackBO() As ReleaseTrack
        Get
            Return ReleaseTrackBO_
        End Get
    End Property

    ''' <remarks>
    ''' This property can be accessed from the Manager.
    ''' </remarks>
    Public Sub ReCreateReleaseTrack()
        ' see if Release Track value is modified, then throw an error
        ' WARNING. Can not import Release Track Info from the Transactions
        ' Since Release Track Information has already been submitted.
        ' The only solution is to clear the Submit
        ' check mark
        Dim err_msg As String = "Can not Re-create Release Track Order." & vbCrLf & _
        "Release Track Order information has already been submitted."

        ' A submitted release track order must not be rebuilt. The existing object is kept as
        ' it is when this throws.
        If ReleaseTrackBO_ IsNot Nothing AndAlso ReleaseTrackBO_.IsReleaseTrackSubmitted Then
            Throw New Exception(err_msg)
        End If


        If ReleaseTrackBO_ Is Nothing = False Then
            ReleaseTrackBO_ = Nothing
        End If

        ' The flag becomes True only after ImportData finishes; until then Save skips the
        ' release track.
        SetReleaseTrackExist = False
        ReleaseTrackBO_ = New ReleaseTrack(Me)

        ReleaseTrackBO_.ImportData()

        SetReleaseTrackExist = True
    End Sub

#End Region

#Region "Friend Interfaces"

    ''' <summary>
    ''' Returns the later of the settlement and funding dates. If only one exists, that one is
    ''' returned; if neither exists, today is used.
    ''' </summary>
    Friend Function GetTransactionDate() As Date
        With SettlementAgent

            If .SettlementDateExists = False And _
                                    .FundingDateExists = False Then
                Return Today.ToShortDateString
            End If

            If .FundingDateExists = False Then
                Return .SettlementDate
            End If

            If .SettlementDateExists = False Then
                Return .FundingDate
            End If

            ' DateDiff counts days from SettlementDate to FundingDate. For example, funding
            ' two days after settlement gives 2, so the funding date wins. A tie or an earlier
            ' funding date returns the settlement date.
            If DateDiff(DateInterval.Day, CDate(.SettlementDate), CDate(.FundingDate)) > 0 Then
                Return .FundingDate
            Else
                Return .SettlementDate
            End If
        End With

    End Function


#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Copy the source address to the destination address object
    ''' </summary>
    ''' <param name="Source">source <see cref="Address">Address</see> object </param>
    ''' <param name="Destination"> destination <see cref="Address">Address</see> object</param>
    ''' <remarks>
    ''' This function can be accessed from the Manager.
    ''' </remarks>
    Public Sub CopyAddress(ByVal Source As Address, ByVal Destination As Address)
        ' All five fields are overwritten, including with empty values from Source. Neither
        ' argument may be Nothing.
        With Destination
            .Address1 = Source.Address1
            .Address2 = Source.Address2
            .City = Source.City
            .State = Source.State
            .Zip = Source.Zip
        End With
    End Sub

#End Region

#Region "Private methods"

    ''' <summary>
    ''' Copies saved defaults into a new case. Any exception ends the method without being
    ''' reported, and every default after the failing step stays unapplied, so the order of the
    ''' steps matters.
    ''' </summary>
    Private Sub LoadDefaultValues()
        Try
            Dim Defaults As New DefaultSettings

            'grpSettlementAgent
            With SettlementAgent
                .Name1 = Defaults.SettlementAgent.Name1
                .Phone = Defaults.SettlementAgent.Phone
                .TIN = Defaults.SettlementAgent.TIN

                With .Address
                    .Address1 = Defaults.SettlementAgent.Address.Address1
                    .City = Defaults.SettlementAgent.Address.City
                    .State = Defaults.SettlementAgent.Address.State
                    .Zip = Defaults.SettlementAgent.Address.Zip
                End With

                With .SettlementPlace
                    .Address1 = Defaults.SettlementAgent.SettlementPlace.Address1
                    .Address2 = Defaults.SettlementAgent.SettlementPlace.Address2
                    .City = Defaults.SettlementAgent.SettlementPlace.City
                    .State = Defaults.SettlementAgent.SettlementPlace.State
                    .Zip = Defaults.SettlementAgent.SettlementPlace.Zip
                End With
            End With

            ' The 1400 group's settlement agent text and the lot and block captions are taken
            ' from the settlement agent defaults, not from the firm defaults.
            With Defaults.SettlementAgent
                Group1400.SettlementAgent = .Name2

                PropertyLocation.LotCaption = .LotCaption
                PropertyLocation.BlockCaption = .BlockCaption

            End With

            'Firm has to be set before Default Realtor1 is applied
            'This creates correct sequence of events that happen
            'when Realtor1 Name1 is changing.
            'In PurchaseTextBoxes it checks if this is the
            'only attorney on the case or were there more than 1 
            'when changing Realtor1.Name1.
            'We need Firm to have Name2 set before Realtor1.Name1 gets set
            'if default is applied to Realtor1.

            With Firm
                .Name1 = Defaults.FirmSettings.Name1
                .Name2 = Defaults.FirmSettings.Name2
                .Phone = Defaults.FirmSettings.Phone
                .Fax = Defaults.FirmSettings.Fax
                .Email = Defaults.FirmSettings.Email
                .TIN = Defaults.FirmSettings.TIN
                .County = Defaults.FirmSettings.County
                .WebSite = Defaults.FirmSettings.WebSite
                .Paralegal = Defaults.FirmSettings.Paralegal

                With .Address
                    .Address1 = Defaults.FirmSettings.Address.Address1
                    .Address2 = Defaults.FirmSettings.Address.Address2
                    .City = Defaults.FirmSettings.Address.City
                    .State = Defaults.FirmSettings.Address.State
                    .Zip = Defaults.FirmSettings.Address.Zip
                End With
            End With

            ' An empty default jurisdiction leaves CurrentState unchanged and loads no state
            ' data.
            If Defaults.DefaultJuridiction.Length > 0 Then
                Group1200.CurrentState = _
                            Me.StateChargesMainCache.PurchaseBO.StateChargesMainCache.GetStateID(Defaults.DefaultJuridiction)

                ' State data is loaded only for an ID above -1. A negative ID is stored in
                ' CurrentState all the same, but no state charges are loaded for it.
                If Group1200.CurrentState > -1 Then ' # 311254
                    ' load current state data only if state is not problem state
                    StateChargesMainCache.PurchaseBO.StateChargesMainCache.LoadDataFromDB(Group1200.CurrentState)
                End If
            End If

            'Initialize the flag as True 
            Dim AutoCalculate1101 As Boolean = True

            'Check the value from the settings
            If Defaults.AutoCalculate1101.Trim.Length > 0 Then
                ' Only the exact text of Constants.YesNo.No after trimming turns
                ' auto-calculation off. Empty, differently cased or any other text keeps it
                ' on.
                If Defaults.AutoCalculate1101.Trim = Constants.YesNo.No.ToString Then
                    'assign as False if the value is equal to No
                    AutoCalculate1101 = False
                End If
            End If

            'assign the value to the case level property
            Group1100.AutoCalcLine1BorroAmount = AutoCalculate1101

        Catch ex As Exception


        End Try
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Writes the HUD root element and its attributes, then one child element set per business
    ''' object. Attributes must come before any child Save, because XmlTextWriter cannot add
    ''' attributes to an element once content has been written into it.
    ''' </summary>
    Friend Sub Save()
        'write the case object's data to the xml file

        Dim xmlWriter As XmlTextWriter = CaseManager_.TextWriter

        xmlWriter.WriteStartElement("HUD")

        xmlWriter.WriteAttributeString("document_type", "hud")

        'update the version number for each release (exe versions)	
        xmlWriter.WriteAttributeString("versionNumber", CStr(600))
        ' The enum and the Boolean below are converted to text implicitly. The enum is written
        ' as its underlying number and the Boolean as True or False.
        xmlWriter.WriteAttributeString("FileType", LoadedFileType)

        xmlWriter.WriteAttributeString("e_SellerTin", grpSeller_.TIN)

        xmlWriter.WriteAttributeString("g_lot_Caption", grpProperty_.LotCaption)
        xmlWriter.WriteAttributeString("g_lot", grpProperty_.LotDescription)
        xmlWriter.WriteAttributeString("g_Block_Caption", grpProperty_.BlockCaption)
        xmlWriter.WriteAttributeString("g_Block", grpProperty_.BlockDescription)

        xmlWriter.WriteAttributeString("h_AgentTin", grpSettleAgent_.TIN)
        ' Date.ToString formats with the current culture, so the text of these dates depends
        ' on the machine that saves the case.
        xmlWriter.WriteAttributeString("fundingDate", grpSettleAgent_.FundingDate.ToString)
        xmlWriter.WriteAttributeString("i_settlementDate", grpSettleAgent_.SettlementDate.ToString)

        'Added on 26, March 2007
        xmlWriter.WriteAttributeString("placeOfSettlement", grpSettleAgent_.SettlementPlace.Address1)
        xmlWriter.WriteAttributeString("placeOfSettlementCity", grpSettleAgent_.SettlementPlace.City)
        xmlWriter.WriteAttributeString("placeOfSettlementState", grpSettleAgent_.SettlementPlace.State)
        xmlWriter.WriteAttributeString("placeOfSettlementZip", grpSettleAgent_.SettlementPlace.Zip)

        xmlWriter.WriteAttributeString("UnlimitedCharAllowed", UnlimitedCharAllowed)
        xmlWriter.WriteAttributeString("CaseNotes", CaseNotes)

        ' Only the local reference is dropped. The manager's writer stays open, and the child
        ' saves below keep writing into the HUD element.
        xmlWriter = Nothing

        'save all the other business objects 
        grpBBO_.Save()
        grpBorro_.Save()

        grpSeller_.Save()
        ' Objects of the same type get different name arguments, which keeps their saved data
        ' apart, such as the two lenders, two mortgage companies, two realtors and two
        ' offices.
        grpLender_.Save("f")
        CaseLender2_.Save("case_lender_2")
        grpProperty_.Save()
        grpSettleAgent_.Save()
        grp100_.Save()
        grp200_.Save()
        grp400_.Save()
        grp500_.Save()
        grp700_.Save()
        grp800_.Save()
        grp900_.Save()
        grp1000_.Save()
        grp1100_.Save()
        grp1200_.Save()
        grp1300_.Save()
        grp1400_.Save()
        grp1500_.Save()
        grp1600_.Save()
        MortComp1_.Save("MortComp1")
        MortComp2_.Save("MortComp2")
        OtherAttorney_.Save("OtherAttorney")

        Firm_.Save("YourFirm")

        Realtor1_.Save("Realtor1")
        Realtor2_.Save("Realtor2")
        Title_.Save("Title")
        RecordingOffice.Save("Recording_Office")
        TaxOffice.Save("Tax_Office")
        Survey_.Save("Survey")
        MiscParty1_.Save("MiscParty1")
        MiscParty2_.Save("MiscParty2")
        MiscParty3_.Save("MiscParty3")
        MiscTextFlds_.Save()
        MiscNumFlds_.Save()
        MiscDateFlds_.Save()
        TaxPro_.Save(Me)
        grpGFE_.Save()
        grpManualGFE_.Save()
        grpLoanTerm_.Save()
        grpSetOffs_.Save()
        grpMiscItems_.Save()
        StateChargesMainCache.Save()

        'SAVE Ledger, 1099s and Release Track only if they are created 
        'Remember, these constructors are not called in the new Purchase
        'object
        If IsLedgerExist = True Then
            'This will save the Ledger object on if object already exists
            LedgerBO.Save()
        End If

        If Is1099Exist = True Then
            'This will save the 1099s object on if object already exists
            _1099sBO_.Save()
        End If

        If IsReleaseTrackExist = True Then
            'This will save the ReleaseTrack object on if object already exists
            ReleaseTrackBO_.Save()
        End If

        OtherDocs_.Save()
        grpTasks_.Save()
        grpLinkedDocs_.Save()

        GroupLenderItems.Save()
        ' Closes the HUD element, so it must stay last, and every child Save above must close
        ' its own elements.
        CaseManager_.TextWriter.WriteEndElement()
    End Sub

#End Region

#Region "New and Load"

    ''' <summary>
    ''' CaseManager_ is assigned first so anything reached during construction finds the
    ''' manager. Every group, including the state charges cache, is built before
    ''' LoadDefaultValues, which writes through several of them.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager)
        'Create the case manager object
        CaseManager_ = CManager
        'Create Group B object
        grpBBO_ = New grpB(Me)
        grpBorro_ = New grpBorrower(Me)
        grpSeller_ = New grpSeller(Me)

        grpLender_ = New grpLender(Me)
        CaseLender2_ = New grpLender(Me)

        grpProperty_ = New grpProperty(Me)
        grpSettleAgent_ = New grpSettlementAgent(Me)
        grp100_ = New grp100(Me)
        grp200_ = New grp200(Me)
        grp300_ = New grp300(Me)
        grp400_ = New grp400(Me)
        grp500_ = New grp500(Me)
        grp600_ = New grp600(Me)
        grp700_ = New grp700(Me)
        grp800_ = New grp800(Me)
        grp900_ = New grp900(Me)
        grp1000_ = New grp1000(Me)
        grp1100_ = New grp1100(Me)
        grp1200_ = New grp1200(Me)
        grp1300_ = New grp1300(Me)
        grp1400_ = New grp1400(Me)
        grp1500_ = New grp1500(Me)
        grp1600_ = New grp1600(Me)

        MortComp1_ = New MortgageCompany(Me)
        MortComp2_ = New MortgageCompany(Me)
        OtherAttorney_ = New Attoney(Me)

        Firm_ = New grpFirm(Me)

        Realtor1_ = New Realtor(Me, grp700_.Line1)
        Realtor2_ = New Realtor(Me, grp700_.Line2)
        Title_ = New Title(Me)
        RecordingOffice_ = New Office(Me)
        TaxOffice_ = New Office(Me)
        Survey_ = New Survey(Me)
        MiscParty1_ = New OtherParty(Me)
        MiscParty2_ = New OtherParty(Me)
        MiscParty3_ = New OtherParty(Me)
        MiscTextFlds_ = New MiscTextFlds(Me)
        MiscNumFlds_ = New MiscNumberFlds(Me)
        MiscDateFlds_ = New MiscDateFlds(Me)
        TaxPro_ = New TaxProration()

        StateChg_ = New StateCharges(Me)

        grpGFE_ = New grpGFE(Me)
        ' The HUD lines tell the GFE compare grid which of its rows to bring up to date.
        AddHandler grp800_.GFENeedRefresh, AddressOf grpGFE_.RefreshRowData
        AddHandler grp900_.GFENeedRefresh, AddressOf grpGFE_.RefreshRowData
        AddHandler grp1000_.GFENeedRefresh, AddressOf grpGFE_.RefreshRowData
        AddHandler grp1100_.GFENeedRefresh, AddressOf grpGFE_.RefreshRowData
        AddHandler grp1200_.GFENeedRefresh, AddressOf grpGFE_.RefreshRowData
        AddHandler grp1300_.GFENeedRefresh, AddressOf grpGFE_.RefreshRowData
        AddHandler grp800_.GFEGroupNeedRefresh, AddressOf grpGFE_.RefreshGroupData
        AddHandler grp900_.GFEGroupNeedRefresh, AddressOf grpGFE_.RefreshGroupData
        ' The charges of sections 700-1300 reach line 1400, and from there lines 120 and 520; the
        ' totals of 100/200 and 400/500 reach the cash lines 303 and 603; line 203 reaches 503.
        AddHandler grp700_.BorrowerAmountChanged, AddressOf grp1400_.OnBorrowerAmountChange
        AddHandler grp800_.BorrowerAmountChanged, AddressOf grp1400_.OnBorrowerAmountChange
        AddHandler grp900_.BorrowerAmountChanged, AddressOf grp1400_.OnBorrowerAmountChange
        AddHandler grp1000_.BorrowerAmountChanged, AddressOf grp1400_.OnBorrowerAmountChange
        AddHandler grp1100_.BorrowerAmountChanged, AddressOf grp1400_.OnBorrowerAmountChange
        AddHandler grp1200_.BorrowerAmountChanged, AddressOf grp1400_.OnBorrowerAmountChange
        AddHandler grp1300_.BorrowerAmountChanged, AddressOf grp1400_.OnBorrowerAmountChange
        AddHandler grp700_.SellerAmountChanged, AddressOf grp1400_.OnSellerAmountChange
        AddHandler grp800_.SellerAmountChanged, AddressOf grp1400_.OnSellerAmountChange
        AddHandler grp900_.SellerAmountChanged, AddressOf grp1400_.OnSellerAmountChange
        AddHandler grp1000_.SellerAmountChanged, AddressOf grp1400_.OnSellerAmountChange
        AddHandler grp1100_.SellerAmountChanged, AddressOf grp1400_.OnSellerAmountChange
        AddHandler grp1200_.SellerAmountChanged, AddressOf grp1400_.OnSellerAmountChange
        AddHandler grp1300_.SellerAmountChanged, AddressOf grp1400_.OnSellerAmountChange
        AddHandler grp1400_.BorrowerAmountChanged, AddressOf grp100_.OnBorrowerAmountChange
        AddHandler grp1400_.SellerAmountChanged, AddressOf grp500_.OnSellerAmountChange
        AddHandler grp100_.UserNeedRefresh, AddressOf grp300_.OnLine120or220Change
        AddHandler grp200_.UserNeedRefresh, AddressOf grp300_.OnLine120or220Change
        AddHandler grp400_.UserNeedRefresh, AddressOf grp600_.OnLine120or220Change
        AddHandler grp500_.UserNeedRefresh, AddressOf grp600_.OnLine120or220Change
        AddHandler grp200_.ExistingLoanAmtChanged, AddressOf grp500_.OnExistingLoanAmtChange
        ' The contract sales price (101) reaches line 401 (and so 420, 601, 603), the assessed
        ' value, the brokerage sale price and line 1205; personal property (102) reaches 402.
        AddHandler grp100_.SalesPriceChanged, AddressOf grp400_.OnSalesPriceChange
        AddHandler grp100_.SalesPriceChanged, AddressOf grpProperty_.OnSalesPriceChange
        AddHandler grp100_.SalesPriceChanged, AddressOf grp700_.OnSalesPriceChange
        AddHandler grp100_.SalesPriceChanged, AddressOf StateChg_.OnSalesPriceChange
        AddHandler grp100_.PersonalPropertyAmtChanged, AddressOf grp400_.OnPersonalPropertyAmtChange
        grpManualGFE_ = New grpManualGFE(Me)
        grpLoanTerm_ = New grpLoanTerm(Me)
        grpSetOffs_ = New SetOffs(Me)
        grpMiscItems_ = New MiscItems(Me)
        OtherDocs_ = New Documents(Me)
        grpTasks_ = New grpTasks(Me)
        grpLinkedDocs_ = New grpLinkedDocs(Me)
        grpLenderItems_ = New LenderItems(Me)
        ' The file reader fills these when a file holds them; IsLedgerExist, Is1099Exist and
        ' IsReleaseTrackExist stay False until CreateLedger/ReCreate1099/ReCreateReleaseTrack or the
        ' reader sets them.
        LedgerBO_ = New Ledger(Me)
        _1099sBO_ = New _1099s(Me)
        ReleaseTrackBO_ = New ReleaseTrack(Me)
        If Manager.LoadedFileType = Constants.FileType.Refinance Then PrintBO_ = New PrintRef(Me) Else PrintBO_ = New PrintHUD(Me)

        ' New cases start without a ledger, 1099-S or release track, so Save skips those until
        ' they are created.
        LedExists_ = False
        s1099Exists_ = False
        ReleaseTrackExists_ = False
        LoadDefaultValues()

        ' Assigned to the field directly, so this default neither marks the case dirty nor
        ' raises OnCharAllowedChanged.
        UnlimitedCharAllowed_ = False 'Default will be false


    End Sub

#End Region

End Class
