''' <summary>
''' Subclasses supply withholding recalculation, the actual allowance, and how the other parent's
''' overnights follow a change here.
''' </summary>
Public MustInherit Class MainParty
Inherits Party
    '*************************************************
    'Purpose: This class represents the additional information 
    'about custodial and non-custodial party

#Region "Private Constants"

    'Constant for "OrgParent"
    Private Const OrgParent As String = "op"
    ''' <summary>
    ''' These strings are the field names matched in GetFieldData. Any name not listed here falls
    ''' through to GetPartyFieldData.
    ''' </summary>
    Private Const ODD As String = "ODD"
    Private Const OverNightsNum As String = "OverNightNum"
    Private Const OverNightsPercent As String = "PerOverNight"
    Private Const AdjustedTimeExp As String = "AdjTimeExp"
    Private Const ParentTimePer As String = "ParentTimePer"
    Private Const OrgParentFullName As String = "opFullName"
    Private Const Net_Tax_Income_WithODD As String = "oddNetTaxIncome"
    Private Const Net_Income_WithODD As String = "oddNetIncome"
    Private Const PercentIncome_WithODD As String = "oddPerIncome"
    Private Const SupportObligation_WithOdd As String = "oddSupOblig"

#End Region

#Region "Events"

    'Event to notify user interface that the risult of
    'calculation has to refresh
    Public Event UserNeedRefresh As EventHandler

    ''' <summary>
    ''' Raised only from the OverrideCSAmt setter, on an actual change and while data is not
    ''' loading.
    ''' </summary>
    Public Event OnCSOverrideAmtFlagChanged As EventHandler


#End Region

#Region "Private Fields"

    'Oher parent party
    Private WithEvents OtherParent_ As OtherParent

    'Child care cost including ODD
    Private WithEvents ChildCareCostWithODD_ As CISCalcAmount

    'Health care cost including ODD
    Private WithEvents HealthCareWithODD_ As HealthCare

    'Overnight info
    Private WithEvents Overnight_ As OvernightCalculator

    'Numver of over nights
    Private WithEvents NumOfOverNights_ As CISNumericAmount

    'Override Child Support Amount
    Private OverrideCSAmt_ As Boolean = False

    'Manual CS Amount
    Private WithEvents ManualCSAmt_ As CISNumericAmount

    'Number of children in child care cost with ODD
    Private WithEvents NumOfChildrenInCCWithODD_ As CISNumericAmount

    'Case manager object
    Private Manager_ As CaseManager

#End Region

#Region "Constructors"

    Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
        MyBase.New(Manager, WorksheetBO)

        OtherParent_ = New OtherParent(Manager, WorksheetBO, Me)
        ChildCareCostWithODD_ = New CISCalcAmount(Manager)
        HealthCareWithODD_ = New HealthCare(Manager)
        Overnight_ = New OvernightCalculator(Manager)
        NumOfOverNights_ = New CISNumericAmount(Manager)
        NumOfChildrenInCCWithODD_ = New CISNumericAmount(Manager)
        ManualCSAmt_ = New CISNumericAmount(Manager)

        Manager_ = Manager
    End Sub

#End Region

#Region "Properties"

#Region "Public Properties"

    '**********************************************************************
    'Get a reference to the other parent
    Public ReadOnly Property OtherDependent() As OtherParent
        Get
            Return OtherParent_
        End Get
    End Property

    'Get a reference to the overnight(s)
    Public ReadOnly Property Overnight() As OvernightCalculator
        Get
            Return Overnight_
        End Get
    End Property
    '**********************************************************************
    'Get the net taxable income
    Public Overrides ReadOnly Property NetTaxableIncome() As Integer
        Get
            Dim NetTaxIncome As Integer = 0
            Dim AdjGrossTaxableIncome As Integer = AdjustedGrossTaxableIncome
            Dim AGIAdjustmentByWitholding As Integer = AGIAdjustment.Total
            Dim ChildSupportOblig As Integer = ChildSupportObligationAmountWithODD

            ' The obligation with other dependents is subtracted, e.g. 50,000 - 8,000 - 2,000 =
            ' 40,000. This does not loop, because that obligation is worked out from
            ' NetTaxableIncomeWithODD and never from this property.
            NetTaxIncome = AdjGrossTaxableIncome - AGIAdjustmentByWitholding - ChildSupportOblig

            Return NetTaxIncome
        End Get
    End Property
    '**********************************************************************
    'Get the net combined income
    Overrides ReadOnly Property NetCombinedIncome() As Integer
        Get
            Dim CombinedIncome As Integer = 0
            With WorksheetBO_

                ' Both parents' net incomes come from the worksheet, so the custodial and
                ' non-custodial objects return the same total.
                CombinedIncome = .Custodial.NetIncome + .NonCustodial.NetIncome

            End With

            Return CombinedIncome
        End Get
    End Property
    '**********************************************************************
    'Get Basic Child Support Amount
    Public Overrides ReadOnly Property BasicChildSupportAmount() As Integer
        Get
            Dim BasicSupportAmount As Integer = 0
            With WorksheetBO_.CustNonCustGrp

                ' The child counts come from the shared custodial/non-custodial group, so both
                ' parents get the same basic amount.
                BasicSupportAmount = BasicCSAmount(CInt(.NumOfChildren.GetAmount), CInt(.ChildrenOver12.GetAmount))

            End With

            Return BasicSupportAmount
        End Get
    End Property
    '**********************************************************************
    'Get the combined child care cost
    Overrides ReadOnly Property CombinedChildCareCost() As Integer
        Get
            Dim CombinedCareCost As Integer = 0
            With WorksheetBO_
                CombinedCareCost = .Custodial.ChildCareMain.NetWeeklyCareCost + _
                                        .NonCustodial.ChildCareMain.NetWeeklyCareCost
            End With

            Return CombinedCareCost
        End Get
    End Property
    '**********************************************************************
    'Get the combined health care cost
    Overrides ReadOnly Property CombinedHealthCarePremium() As Integer
        Get
            Dim Premium As Integer = 0

            With WorksheetBO_
                ' The two amounts are added before CInt, so the sum is rounded once rather than
                ' each part separately.
                Premium = CInt(.Custodial.HealthCareMain.ChildsShareInsPremium.GetAmount + _
                          .NonCustodial.HealthCareMain.ChildsShareInsPremium.GetAmount)
            End With

            Return Premium
        End Get
    End Property
    '**********************************************************************
    'Get Unreimbursed Health care for all children
    Overrides ReadOnly Property UnreimbursedHealthCareExp() As Integer
        Get
            Dim UnReimbursedExp As Integer = 0

            With WorksheetBO_
                UnReimbursedExp = CInt(.Custodial.HealthCareMain.UnreimbursedHealthCareExp.GetAmount + _
                                  .NonCustodial.HealthCareMain.UnreimbursedHealthCareExp.GetAmount)
            End With

            Return UnReimbursedExp
        End Get
    End Property
    '**********************************************************************
    'Get court approved health care expenses
    Overrides ReadOnly Property CourtHealthCareExp() As Integer
        Get
            Dim CourtHealthExp As Integer = 0

            With WorksheetBO_
                CourtHealthExp = CInt(.Custodial.HealthCareMain.CourtApprovedExp.GetAmount + _
                                 .NonCustodial.HealthCareMain.CourtApprovedExp.GetAmount)
            End With

            Return CourtHealthExp
        End Get
    End Property
    '**********************************************************************
    'Get govt. health care benift
    Overrides ReadOnly Property GovtHealthCareBenift() As Integer
        Get
            Dim GovHealthBenift As Integer = 0

            With WorksheetBO_
                GovHealthBenift = CInt(.Custodial.HealthCareMain.GovernmentBenefits.GetAmount + _
                                  .NonCustodial.HealthCareMain.GovernmentBenefits.GetAmount)
            End With

            Return GovHealthBenift
        End Get
    End Property
    '**********************************************************************
    'Get the net taxable income
    Public ReadOnly Property NetTaxableIncomeWithODD() As Integer
        Get
            Dim NetTaxableIncome As Integer = 0
            Dim AdjGrossTaxableIncome As Integer = AdjustedGrossTaxableIncome
            Dim AGIAdjustmentByWitholding As Integer = AGIAdjustment.Total

            ' Unlike NetTaxableIncome, the obligation is not subtracted here.
            ' ChildSupportObligationAmountWithODD reads this value through NetIncomeWithODD and
            ' IncomePercentageWithODD, so subtracting it would make these properties call each
            ' other without end.
            NetTaxableIncome = AdjGrossTaxableIncome - AGIAdjustmentByWitholding

            Return NetTaxableIncome
        End Get
    End Property
    '**********************************************************************
    'Get Net Income - Net Take home pay plus non-taxable income for the parent.
    Public ReadOnly Property NetIncomeWithODD() As Integer
        Get
            Dim NetInc As Integer = 0
            With Me
                NetInc = NetTaxableIncomeWithODD + .NonTaxableIncome.GrossIncome
            End With
            Return NetInc
        End Get
    End Property
    '**********************************************************************
    'Get Income Percentage - The dollar amount entered in section 9.a.(1)
    '  as Net Income divided by the combined net incomes in II .
    Public ReadOnly Property IncomePercentageWithODD() As Double
        Get
            ' The denominator is the other dependent's combined income, not this class's
            ' NetCombinedIncome.
            Dim CombNetIncome As Integer = OtherParent_.NetCombinedIncome
            Return IncomePercentage(NetIncomeWithODD, CombNetIncome)
        End Get
    End Property
    '**********************************************************************
    Public ReadOnly Property TaxCreditWithODD() As Integer
        Get
            Dim CreditAmount As Integer = 0

            With Me
                ' The credit lookup uses the child care cost and children counted with other
                ' dependents, but this party's own ChildCareMain AGI.
                CreditAmount = Manager_.DataProvider.GetCCTaxCredit(CInt(.ChildCareCostWithODD.GetAmount), .ChildCareMain.AGI, CInt(.NumOfChildrenInCCWithODD.GetAmount))
            End With

            Return CreditAmount

        End Get
    End Property
    '**********************************************************************
    Public ReadOnly Property NetAnnualCareCostWithODD() As Integer
        Get
            Return CInt(Me.ChildCareCostWithODD.GetAmount - Me.TaxCreditWithODD)

        End Get
    End Property
    '**********************************************************************
    Public ReadOnly Property NetWeeklyCareCostWithODD() As Integer
        Get
            ' The annual cost is spread over 52 weeks and rounded to whole dollars, e.g. 5,000 /
            ' 52 = 96.15, which becomes 96.
            Return CInt(Format(NetAnnualCareCostWithODD / VersionDataProvider.WEEKS_PER_YEAR, "0"))
        End Get
    End Property
    '**********************************************************************
    Public Overrides ReadOnly Property ChildCareCostWithODD() As CISCalcAmount
        Get
            Return ChildCareCostWithODD_
        End Get
    End Property
    '**********************************************************************
    Public Overrides ReadOnly Property HealthCareWithODD() As HealthCare
        Get
            Return HealthCareWithODD_
        End Get
    End Property
    '**********************************************************************
    'Number of children in child care cost with other dependent dependent
    Public ReadOnly Property NumOfChildrenInCCWithODD() As CISNumericAmount
        Get
            Return NumOfChildrenInCCWithODD_
        End Get
    End Property
    '**********************************************************************
    'Get Child Support Obligation Amount - Child support obligation amount.
    Public ReadOnly Property ChildSupportObligationAmountWithODD() As Integer
        Get
            Dim ChildSupportOblig As Double = 0

            ' With the override on, the manual amount is used as entered and the income percentage
            ' is ignored.
            If OverrideCSAmt Then
                ChildSupportOblig = ManualCSAmt.GetAmount
            Else
                Dim IncomePercWithODD As Double = IncomePercentageWithODD
                ' IncomePercentageWithODD is on a 0-100 scale, hence the division by 100, e.g. 800
                ' * 62.5 / 100 = 500.
                ChildSupportOblig = OtherDependent.TotalChildSupportAmount * IncomePercWithODD / 100
            End If

            ' Format "0" rounds to whole dollars before CInt, e.g. 493.6 becomes 494.
            Return CInt(Format(ChildSupportOblig, "0"))
        End Get
    End Property
    '***********************************************************************
    Public ReadOnly Property AgeAdjustmentSupportAmount() As Integer  'ChildOver12Percentage 
        Get
            Dim AgeSupportAmount As Integer = 0
            'calculating the Numerator 
            Dim BasicChildSupportTable As Integer = 0


            With WorksheetBO_.CustNonCustGrp
                ' The table is looked up by combined net income and number of children; the
                ' children over 12 are applied in the next call.
                BasicChildSupportTable = Manager_.DataProvider.GetBasicChildSupportAmount( _
                    NetCombinedIncome, _
                    CInt(.NumOfChildren.GetAmount))
                'Denominator
                AgeSupportAmount = ChildOver12SupportAdjustmentAmount( _
                    CInt(.NumOfChildren.GetAmount), _
                    CInt(.ChildrenOver12.GetAmount), _
                    BasicChildSupportTable)
            End With

            Return AgeSupportAmount


        End Get
    End Property

    Public Property OverrideCSAmt() As Boolean
        Get
            Return OverrideCSAmt_
        End Get
        Set(ByVal Value As Boolean)
            ' Only a real change marks the object dirty or raises OnCSOverrideAmtFlagChanged, so
            ' setting the same value again has no effect.
            If OverrideCSAmt_ <> Value Then
                OverrideCSAmt_ = Value
                MarkDirty = True

                'While loading data from file or batch loading, do not notify user interface
                If Not Manager_.LoadingData Then RaiseEvent OnCSOverrideAmtFlagChanged(Nothing, Nothing)
            End If
        End Set
    End Property

    Public ReadOnly Property ManualCSAmt() As CISNumericAmount
        Get
            Return ManualCSAmt_
        End Get
    End Property

    '***********************************************************************
    Public ReadOnly Property NumOfOverNights() As CISNumericAmount
        Get
            Return NumOfOverNights_
        End Get
    End Property
    '***********************************************************************
    'Get over night percentage
    Public ReadOnly Property OverNightsPercentage() As Double
        Get
            Dim OverNightsPerc As Double = 0
            Dim NumOfOverNightsTotal As Integer = CInt(WorksheetBO_.CaseInfo.NumOfOverNights_Total.GetAmount)

            ' A total of zero or less leaves the percentage at 0 instead of dividing by it.
            If NumOfOverNightsTotal > 0 Then
                ' The result is rounded to two decimals, e.g. 73 of 365 nights gives 20.00.
                OverNightsPerc = _
                    CDbl(Format(((NumOfOverNights.GetAmount / NumOfOverNightsTotal) * 100), "0.00"))
            End If

            Return OverNightsPerc
        End Get
    End Property
    '***********************************************************************
    Public ReadOnly Property ParentingTimeExp() As Integer
        Get
            Dim ParentTimeExp As Integer = 0
            Dim OverNightsPerc As Double = OverNightsPercentage

            ' The rounded overnight percentage from OverNightsPercentage is used. For example,
            ' basic amount 1,000 at 30% gives 1,000 * 0.30 * 0.37 = 111.
            ParentTimeExp = CInt(Format((BasicChildSupportAmount * (OverNightsPerc / 100) * VersionDataProvider.Parenting_Time_Factor), "0"))
            Return ParentTimeExp
        End Get
    End Property
    '***********************************************************************
    'Determine if W/H is lower
    Friend ReadOnly Property IsWitholdingNumberLower() As Boolean
        Get
            Dim IsWithHoldingLower As Boolean = False

            With Me
                Dim ActualWitholdingNum As Integer

                ' With automatic allowance calculation on, the result is always False.
                If .AutoCalcAllowence = False Then
                    ActualWitholdingNum = .GetActualWitholdingAllowence
                    ' Only an entered number strictly below the calculated allowance counts as
                    ' lower.
                    IsWithHoldingLower = .NumOfWitholdingAllowances.GetAmount < ActualWitholdingNum
                End If
            End With

            Return IsWithHoldingLower
        End Get
    End Property
    '**********************************************************************
    'Is IXH > MAX
    Friend ReadOnly Property IsIXH_IncomeAboveTaxTable() As Boolean
        Get
            Dim IsIXH_AboveTaxTable As Boolean = False

            With Me

                Dim taxMethod As Common.TaxMethodType = CType(.TaxMethod, Common.TaxMethodType)

                Select Case taxMethod
                    Case Common.TaxMethodType.IXH
                        ' Only the IXH method is checked; every other tax method returns False.
                        ' Income equal to IXHTableEndAt counts as above the table.
                        IsIXH_AboveTaxTable = .AdjustedGrossTaxableIncome >= Manager_.DataProvider.IXHTableEndAt
                    Case Else

                End Select
            End With

            Return IsIXH_AboveTaxTable
        End Get
    End Property
    '**********************************************************************
    'Is IXH < Min
    Friend ReadOnly Property IsIXH_IncomeBelowTaxTable() As Boolean
        Get
            Dim IsIXHBelowTaxTable As Boolean = False

            With Me

                Dim taxMethod As Common.TaxMethodType = CType(.TaxMethod, Common.TaxMethodType)

                Select Case taxMethod
                    Case Common.TaxMethodType.IXH
                        ' Income equal to IXHTableStartFrom does not count as below the table.
                        IsIXHBelowTaxTable = .AdjustedGrossTaxableIncome < Manager_.DataProvider.IXHTableStartFrom

                    Case Else

                End Select
            End With

            Return IsIXHBelowTaxTable
        End Get
    End Property
    '**********************************************************************
#End Region

#Region "Friend Properties"

    'Read info from OrgParent objects
    Friend ReadOnly Property GetODDFieldData(ByVal SubObjName1 As String, _
                                             ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing        'Temporary variable

            Select Case SubObjName1

                Case OrgParent
                    ' "op" reads from this object through the default GetFieldData property. Any
                    ' other object name, Nothing included, is passed to the other dependent.
                    FieldValue = Me(FieldName)

                Case Else
                    FieldValue = OtherDependent(FieldName)

            End Select

            Return FieldValue
        End Get
    End Property

#End Region

#End Region

#Region "Methods"

#Region "Private methods"
    '**********************************************************************
    'First name and last name of the original parent
    Private Function GetOrignalParentName() As String
        Dim FullName As String = Nothing
        Dim CustParentIs As Common.CustodialParentIs = CType(WorksheetBO_.CaseInfo.CustodialParentIs, Common.CustodialParentIs)

        ' The name chosen depends on both the subclass and CustodialParentIs. With AffectedParty,
        ' the custodial side gets the defendant and the non-custodial side gets the plaintiff;
        ' otherwise the two are swapped. The two parties therefore always get opposite names.
        If TypeOf Me Is Custodial Then

            Select Case CustParentIs

                Case Common.CustodialParentIs.AffectedParty

                    With Manager_.DefendantInfoBO
                        FullName = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                    End With

                Case Else

                    With Manager_.PlaintiffInfoBO
                        FullName = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                    End With

            End Select


        Else

            Select Case CustParentIs

                Case Common.CustodialParentIs.AffectedParty
                    With Manager_.PlaintiffInfoBO
                        FullName = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                    End With

                Case Else
                    With Manager_.DefendantInfoBO
                        FullName = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                    End With

            End Select

        End If

        Return FullName
    End Function

#End Region

#Region "Public methods"
    '**********************************************************************
    'Note  
    'Having OverNight defined in the Custodial Parent Class 
    'seems to be a better approach
    'Event handler for over night controls
    '*********************************************************************
    'Note OverNight Business Logic
    ''sum of the overnight(s) for the custodial and noncustodial parents
    ''equals the total number of overnights entered in section 3.b.(2)
    ''on the Worksheet. If the Override Number of Over Nights checkbox
    ''is checked, an individual parents upto total number of overnights
    ''entered in section 3.b.(2) can be entered.
    ''in the case of ODD, the custodial number of overnights should 
    ''change automatically if the noncustodial number of overnights is changed
    ''and the automatic checkbox is checked.
    'This logic has been implemented in the OnNumOverNightChanged
    'Implementation of this logic in this location may seam not to be 
    'the best option, however that is the only right way I can approach it
    'due to lack of proper design information 
    'NOTE ends here
    Private Sub NumOfOverNights__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumOfOverNights_.AmountChanged
        'If the class is loading a file, no need to recaclculate and raise the 
        'UserNeedRefreshEvent
        If Manager_.LoadingData Then Exit Sub

        ' The counterpart parent's overnights are updated before the refresh event so the user
        ' interface shows both new values.
        OnNumOverNightChanged()
        'Now see whether the user interface needs refreshing
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    '***********************************************************************
    'Income changed, user interface needs refresh
    Protected Overrides Sub OnIncomeChanged()
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    '***********************************************************************
    'ODD data changed
    Private Sub ODD__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherParent_.UserNeedRefresh
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    '***********************************************************************
    'Overnight changed
    Private Sub Overnight__ApplyChangesToParent(ByVal sender As Object, ByVal e As System.EventArgs) Handles Overnight_.ApplyChangesToParent
        NumOfOverNights.Amount = Overnight.Total
    End Sub
    '***********************************************************************
    'If the child care cost changes with ODD, user interface needs refresh
    Private Sub DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChildCareCostWithODD_.AmountChanged, _
                                                                                        NumOfChildrenInCCWithODD_.AmountChanged
        'If the class is loading a file, no need to regenerate user interface, thereby generating unnecessary events
        If Manager_.LoadingData Then Exit Sub

        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    '**********************************************************************
    'If taxable income is changed it may cause W/h to change.
    'This method recalculates W/H and check to see whether the
    'userinterface needs to be refreshed
    Protected Overrides Sub OnTaxableIncomeChanged()

        ' The child count is always taken from the shared group, never from this party.
        RecalculateWitholding(CInt(WorksheetBO_.CustNonCustGrp.NumOfChildren.GetAmount))

    End Sub
    '**********************************************************************
    'If MaritalStatus is changed it may cause W/h to change.
    'This method recalculates W/H and check to see whether the
    'userinterface needs to be refreshed
    Protected Overrides Sub OnMaritalStatusChanged()

        RecalculateWitholding(CInt(WorksheetBO_.CustNonCustGrp.NumOfChildren.GetAmount))

    End Sub
    '**********************************************************************
    'If auto calaulate flag is changed it may cause W/h to change.
    'This method recalculates W/H and check to see whether the
    'userinterface needs to be refreshed
    Protected Overrides Sub OnAutoCalcFlagChanged()

        RecalculateWitholding(CInt(WorksheetBO_.CustNonCustGrp.NumOfChildren.GetAmount))

    End Sub
    '**********************************************************************
    'If tax method is changed it may cause W/h to change.
    'This method recalculates W/H and check to see whether the
    'userinterface needs to be refreshed
    Protected Overrides Sub TaxMethodChanged()

        RecalculateWitholding(CInt(WorksheetBO_.CustNonCustGrp.NumOfChildren.GetAmount))

    End Sub
    '**********************************************************************
    Protected Sub RaiseUserNeedRefreshEvent()
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    '**********************************************************************
    Private Sub HealthCareWithODD__DataChanged() Handles HealthCareWithODD_.DataChanged
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    '**********************************************************************
    'If health care data changed, user interface needs refresh
    Protected Overrides Sub OnHealthCareDataChanged()
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    '**********************************************************************
    'If child care data changed, user interface needs refresh
    Protected Overrides Sub OnChildCareDataChanged()
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    '**********************************************************************
    'Save data into an XML File
    Public Overloads Sub Save(ByVal CompName As String)
        Dim Writer As Xml.XmlTextWriter = Manager_.TextWriter

        With Writer
            ' Attributes are written straight after the start tag and before any child element.
            ' XmlTextWriter only accepts WriteAttributeString while the start tag is still open,
            ' so the child objects are saved after them.
            .WriteStartElement(CompName)

            'Custodial - specific information
            NumOfOverNights_.SaveAttribute("num_overnight")

            'Write amount into file
            ManualCSAmt_.SaveAttribute("manual_cs_amt")
            ' CStr writes the flag as "True" or "False".
            .WriteAttributeString("override_cs_amt", CStr(Me.OverrideCSAmt))
            NumOfChildrenInCCWithODD.SaveAttribute("num_children_in_cc_With_ODD")

            MyBase.Save(CompName)

            OtherDependent.Save("OtherDependant")
            ChildCareCostWithODD.SaveCompElement("ChildCareWithODD")
            HealthCareWithODD.SaveData("HealthCareWithODD")
            Overnight.Save("overnight_")

            .WriteEndElement()
        End With
    End Sub
    '**********************************************************************
    Public Overloads Sub ImportData(ByVal MainPartyBO As MainParty)
        ' Values are copied in this order: this class's own values, then the Party values, then
        ' the sub-objects.
        With MainPartyBO
            'Give values to private/internal properties for Custodial
            NumOfOverNights.Amount = .NumOfOverNights.Amount
            ManualCSAmt_.Amount = .ManualCSAmt_.Amount
            ' This goes through the property setter, so the flag change event still fires unless
            ' Manager_.LoadingData is set.
            OverrideCSAmt = .OverrideCSAmt
            NumOfChildrenInCCWithODD.Amount = .NumOfChildrenInCCWithODD.Amount


            'Give values to private/internal properties for Party
            MyBase.ImportData(MainPartyBO)

            'Give values to private/internal properties for MainParty
            OtherDependent.ImportData(.OtherDependent)
            ChildCareCostWithODD.ImportData(.ChildCareCostWithODD)
            HealthCareWithODD.ImportData(.HealthCareWithODD)
            Overnight.ImportData(.Overnight)
        End With
    End Sub
    '**********************************************************************
    'To Populate Reports for For Custodial and Non-custodial Parties
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim CompareValue As String = Nothing

            Select Case FieldName

                Case ODD
                    ' ODD and SupportObligation_WithOdd return the same value with the same
                    ' format, e.g. 1234 becomes "$1,234".
                    CompareValue = Common.ZeroAmountToBlank(CDbl(ChildSupportObligationAmountWithODD), "$#,##0;($-#,##0)")

                Case OverNightsNum
                    CompareValue = NumOfOverNights.GetSaveAmount

                Case OverNightsPercent
                    CompareValue = (Common.ZeroAmountToBlank(OverNightsPercentage, "0.00"))

                Case AdjustedTimeExp
                    CompareValue = Common.ZeroAmountToBlank(CDbl(ParentingTimeExp), "$#,##0;($-#,##0)")

                Case ParentTimePer
                    ' ParentTimePer and OverNightsPercent return the same value.
                    CompareValue = Common.ZeroAmountToBlank(OverNightsPercentage, "0.00")

                Case OrgParentFullName
                    CompareValue = GetOrignalParentName()

                Case Net_Tax_Income_WithODD
                    CompareValue = Common.ZeroAmountToBlank(CDbl(NetTaxableIncomeWithODD), "$#,##0;($-#,##0)")

                Case Net_Income_WithODD
                    CompareValue = Common.ZeroAmountToBlank(CDbl(NetIncomeWithODD), "$#,##0;($-#,##0)")

                Case PercentIncome_WithODD
                    CompareValue = Common.ZeroAmountToBlank(IncomePercentageWithODD, "0.00")

                Case SupportObligation_WithOdd
                    CompareValue = Common.ZeroAmountToBlank(CDbl(ChildSupportObligationAmountWithODD), "$#,##0;($-#,##0)")

                Case Else
                    CompareValue = GetPartyFieldData(FieldName)

            End Select

            Return CompareValue
        End Get
    End Property
    '----------------------------------------------------------------
#Region "Friend Methods"

    '----------------------------------------------------------------
    Friend MustOverride Sub RecalculateWitholding(ByVal NumOfChildren As Integer)
    '---------------------------------------------------------------
    Friend MustOverride ReadOnly Property GetActualWitholdingAllowence() As Integer
    '----------------------------------------------------------------
    'Respond to the overnight changes
    Friend MustOverride Sub OnNumOverNightChanged()
#End Region


#End Region


#End Region

End Class
