' Keeps one party's running totals for the AMT calculation and recomputes the dependent figures
' whenever a data category changes. UpdateCategoryTotal reads the changed category's rows through
' the base class's GetCategoryTotal, stores the total, and for adjustments or itemized deductions
' starts a chain: UpdateTotalIncome, then UpdateAMTExemption, then UpdateTentativeAMT, each
' reading what the previous step stored. The tentative figure combines a rate-based income
' reduction with a capital gain tax split across a threshold. The tax-year tables, the party's
' adjusted gross income and the FED calculation's taxable income are all read from ParentParty.
Imports ElbeZa.CDF.Enum

<Serializable()> _
Public Class CalcTypeAMT
    Inherits CalcTypeBase
#Region "Private member variables"
    ''' <summary>
    ''' Adjusted gross income less itemized deductions plus adjustments, rounded to a whole number
    ''' and floored at zero by UpdateTotalIncome.
    ''' </summary>
    Private TotalAMTIncome_ As Double
    Private AMTExemption_ As Double
    Private TentativeAMT_ As Double
    ''' <summary>
    ''' Taken as is from the single TentativeSelfCalculatedMinimumTax row, or zero when that view
    ''' does not hold exactly one row.
    ''' </summary>
    Private TentativeSelfCalcMinTax_ As Double
#End Region
#Region "Properties"
    Public ReadOnly Property TotalAMTIncome() As Double
        Get
            Return TotalAMTIncome_
        End Get
    End Property

    Public ReadOnly Property AMTExemption() As Double
        Get
            Return AMTExemption_
        End Get
    End Property

    ''' <summary>
    ''' Floored at zero, so an exemption larger than income gives 0. For example, income 50,000 less
    ''' exemption 60,000 gives -10,000, which returns 0.
    ''' </summary>
    Public ReadOnly Property AMTIncomeSubjectToAMT() As Double
        Get
            Dim ReturnAMTIncome As Double = TotalAMTIncome - AMTExemption
            Return IIf(ReturnAMTIncome > 0, ReturnAMTIncome, 0)
        End Get
    End Property

    Public ReadOnly Property TentativeAMT() As Double
        Get
            Return TentativeAMT_
        End Get
    End Property

    Public ReadOnly Property SelfCalculatedTentativeMinimumTax() As Double
        Get
            Return TentativeSelfCalcMinTax_
        End Get
    End Property
#End Region
#Region "Public Function"
    Friend Sub New(ByVal Parent As PartyBase)
        MyBase.New(Parent)
    End Sub
    ''' <summary>
    ''' Only the Adjustment and ItemizedDeductions cases rerun the total income, exemption and
    ''' tentative chain. Income and TaxCredit changes only store their totals, so derived figures
    ''' stay stale until one of those two categories is updated.
    ''' </summary>
    Friend Overrides Sub UpdateCategoryTotal(ByVal Category As CDFEnum.Category)
        Dim DBasedAmount As Double = 0
        Dim ChangedDV As DataView = Nothing

        ChangedDV = ParentParty.CaseManager.DataItemsObject.AMTDataItems(Category)

        Select Case Category
            Case CDFEnum.Category.Income
                DBasedAmount = GetCategoryTotal(ChangedDV)
                ' Income is floored at zero, so a net loss across income rows is stored as 0.
                IncomeAmount = IIf(DBasedAmount > 0, DBasedAmount, 0)

            Case CDFEnum.Category.Adjustment
                AdjustmentAmount = GetCategoryTotal(ChangedDV)
                UpdateTotalIncome()

            Case CDFEnum.Category.ItemizedDeductions
                ItemizedDeductionAmount = GetCategoryTotal(ChangedDV)
                UpdateTotalIncome()

            Case CDFEnum.Category.TaxCredit
                TaxCreditAmount = GetCategoryTotal(ChangedDV)

            Case CDFEnum.Category.InformationOnly
                UpdateTentativeSelfCalculatedMinTax()
        End Select
    End Sub
    ''' <summary>
    ''' Must run after the itemized deduction and adjustment totals are stored, and it must call
    ''' UpdateAMTExemption last because the exemption and tentative figures depend on
    ''' TotalAMTIncome_.
    ''' </summary>
    Friend Sub UpdateTotalIncome()
        Dim TotalIncome As Double = 0

        ' Format with "0" rounds to a whole number, and the result is converted back to Double.
        TotalIncome = Format(ParentParty.AdjustedGrossIncome - TotalItemizedDeduction + TotalAdjustment, "0")
        TotalAMTIncome_ = IIf(TotalIncome > 0, TotalIncome, 0)
        UpdateAMTExemption()
    End Sub
#End Region
#Region "Private Function"
    ''' <summary>
    ''' Phase-out from the filing status row: income at or above EndVal gets no exemption, income
    ''' below BeginVal gets the full EffectiveVal, and income between the two loses the rate times
    ''' the excess over BeginVal. For example, with BeginVal 100,000, EffectiveVal 80,000, a rate of
    ''' 0.25 and income 140,000, the exemption is 80,000 - 10,000 = 70,000. With no row, the
    ''' exemption stays 0.
    ''' </summary>
    Private Sub UpdateAMTExemption()
        Dim ExemptionAmount As Double = 0

        Dim MFSData As DataView = ParentParty.CaseManager.YearTaxBracket.GetAMTExemption(ParentParty.FillingStatusID)

        If MFSData.Count > 0 Then
            If TotalAMTIncome >= MFSData(0)("EndVal") Then
                ExemptionAmount = 0
            ElseIf TotalAMTIncome < MFSData(0)("BeginVal") Then
                ExemptionAmount = MFSData(0)("EffectiveVal")
            Else
                'if alt min income > begin val or < end val
                Dim Val As Double = ParentParty.CaseManager.TaxYearData.AltMinExemptionRate * (TotalAMTIncome - MFSData(0)("BeginVal"))
                ExemptionAmount = MFSData(0)("EffectiveVal") - Val
            End If
        End If

        AMTExemption_ = Format(ExemptionAmount, "0")

        ' The tentative figure reads AMTExemption, so it is recomputed only after the new
        ' exemption is stored.
        UpdateTentativeAMT()
    End Sub
    ''' <summary>
    ''' Splits the taxable amount into an ordinary part and the positive capital gain. The ordinary
    ''' part is taxed at one of two rates chosen by a filing status threshold. The gain is taxed
    ''' separately by CalculateCapitalGainTax, and the two results are added.
    ''' </summary>
    Private Sub UpdateTentativeAMT()
        Dim FirstIncomeAmount As Double = 0
        Dim LTCPortion As Double = 0
        Dim UnrecapGainPortion As Double = 0
        Dim IncomeReductionObject As YearIncomeReduction
        Dim IncomeReducTotal As Double = 0
        Dim ExcessAMTAfter15 As Double = 0
        Dim Percentage As Double = 0

        Dim LTCDayRow As DataRowView
        Dim LTCAmount As Double = 0
        Dim AdditionalException As Double = 0

        UnrecapGainPortion = 0
        LTCPortion = 0
        LTCAmount = 0

        LTCDayRow = ParentParty.CaseManager.DataItemsObject.GetDataItemRow(DataItems.DataItem.CapitalGainLoss)
        If Not LTCDayRow Is Nothing Then
            LTCPortion = LTCDayRow(GetColumnName)
            LTCAmount = LTCDayRow(GetColumnName)
        End If

        FirstIncomeAmount = 0
        ' A gain of zero or less leaves the whole amount subject to AMT in the ordinary part.
        If LTCAmount <= 0 Then
            FirstIncomeAmount = AMTIncomeSubjectToAMT
        Else
            FirstIncomeAmount = AMTIncomeSubjectToAMT - LTCAmount
        End If

        'Calculate LTCG.
        IncomeReductionObject = ParentParty.CaseManager.YearIncomeReduction
        Dim ThresholdAmt As Double = IncomeReductionObject.GetIncomeReductionData("05", CDFEnum.ReductionType.BeginIncome, ParentParty.FillingStatusID)
        If FirstIncomeAmount <= 0 Then
            IncomeReducTotal = 0
            ' When no ordinary income remains, the exemption is taken off the gain instead, so the
            ' gain section below runs only if the gain exceeds the exemption.
            LTCAmount = LTCAmount - AMTExemption
        ElseIf FirstIncomeAmount <= ThresholdAmt Then
            Percentage = IncomeReductionObject.GetIncomeReductionData("07", CDFEnum.ReductionType.BeginIncome, ParentParty.FillingStatusID)
            IncomeReducTotal = Percentage * FirstIncomeAmount
        Else
            Percentage = IncomeReductionObject.GetIncomeReductionData("08", CDFEnum.ReductionType.BeginIncome, ParentParty.FillingStatusID)
            AdditionalException = IncomeReductionObject.GetIncomeReductionData("06", CDFEnum.ReductionType.BeginIncome, ParentParty.FillingStatusID)
            ' Above the threshold, the higher percentage applies to the whole amount, and a fixed
            ' table amount is then subtracted.
            IncomeReducTotal = Percentage * FirstIncomeAmount - AdditionalException
        End If
        IncomeReductionObject = Nothing

        'Calculate Unrecaptured gain portion.
        If LTCAmount > 0 Then
            ' The part of the exemption that is not used up by non-gain income. For example, with
            ' an exemption of 70,000, total income of 100,000 and a gain of 40,000, non-gain
            ' income is 60,000, so 10,000 of the gain is not taxed.
            ExcessAMTAfter15 = AMTExemption - (TotalAMTIncome - LTCPortion)
            If ExcessAMTAfter15 <= 0 Then
                UnrecapGainPortion = CalculateCapitalGainTax(LTCPortion, 0)
            Else
                UnrecapGainPortion = CalculateCapitalGainTax(LTCPortion, ExcessAMTAfter15)
            End If
        End If

        TentativeAMT_ = Format(IncomeReducTotal + UnrecapGainPortion, "0")
    End Sub
    ''' <summary>
    ''' Gain stacked on top of FED taxable income without the gain: the room left below the
    ''' threshold is taxed at the below rate and the rest at the above rate. For example, with a
    ''' threshold of 40,000, base income of 30,000 and a net gain of 15,000, 10,000 is taxed at the
    ''' below rate and 5,000 at the above rate.
    ''' </summary>
    Private Function CalculateCapitalGainTax(ByVal CapitalGainEntered As Double, Optional ByVal ExemptionLose As Double = 0) As Double
        Dim SplitAmt As Double = CapitalGainEntered - ExemptionLose
        Dim ThresholdAmt As Double = 0
        Dim IncomeReducObj As YearIncomeReduction
        Dim TIBeforeCGC As Double = 0
        Dim CapitalGainCalcTax As Double = 0
        Dim Threshold, Remaining As Double

        'taxable income before capital gain credit
        IncomeReducObj = ParentParty.CaseManager.YearIncomeReduction
        ThresholdAmt = IncomeReducObj.GetIncomeReductionData("17", CDFEnum.ReductionType.BeginIncome, ParentParty.FillingStatusID)
        IncomeReducObj = Nothing
        TIBeforeCGC = CType(ParentParty.FED, CalcTypeFed).TaxableIncome - CapitalGainEntered
        If TIBeforeCGC < 0 Then TIBeforeCGC = 0

        If ThresholdAmt <= TIBeforeCGC Then
            CapitalGainCalcTax = Format(SplitAmt * ParentParty.CaseManager.TaxYearData.CapGainAboveThresholdTaxRate, "0")
        Else
            If ThresholdAmt - TIBeforeCGC < SplitAmt Then
                Threshold = ThresholdAmt - TIBeforeCGC
                Remaining = SplitAmt - Threshold
                CapitalGainCalcTax = Format(Threshold * ParentParty.CaseManager.TaxYearData.CapGainBelowThresholdTaxRate + Remaining * ParentParty.CaseManager.TaxYearData.CapGainAboveThresholdTaxRate, "0")
            Else
                CapitalGainCalcTax = Format(SplitAmt * ParentParty.CaseManager.TaxYearData.CapGainBelowThresholdTaxRate, "0")
            End If
        End If

        Return CapitalGainCalcTax
    End Function
    Private Sub UpdateTentativeSelfCalculatedMinTax()
        Dim TaxCalc As Double = 0
        Dim DV As DataView = Nothing

        DV = ParentParty.CaseManager.DataItemsObject.TentativeSelfCalculatedMinimumTax()
        ' Any row count other than exactly one leaves the value at zero.
        If DV.Count = 1 Then TaxCalc = DV(0).Item(GetColumnName)

        TentativeSelfCalcMinTax_ = Format(TaxCalc, "0")
    End Sub
#End Region
#Region " Protected Function "
    ''' <summary>
    ''' Only the part of the expense above AGI times the year's rate is allowed. For example, with
    ''' AGI 100,000, a rate of 0.1 and an expense of 12,000, 2,000 is allowed. Zero or negative
    ''' expenses give 0.
    ''' </summary>
    Friend Overrides Function CalcDMDExpense(ByVal CurrentRow As System.Data.DataRowView) As Double
        Dim AllowedAmount As Double = 0
        Dim DMD As Double
        Dim Threshold As Double
        Dim CurrentTaxYear As TaxYear = ParentParty.CaseManager.TaxYearData

        DMD = CurrentRow(GetColumnName)
        If DMD > 0 Then
            Threshold = Format(ParentParty.AdjustedGrossIncome * CurrentTaxYear.AMTMedDentalDedExpRate, "0")
            If DMD > Threshold Then AllowedAmount = CurrentRow(GetColumnName) - Threshold
        End If
        CurrentTaxYear = Nothing
        Return Format(AllowedAmount, "0")
    End Function
    ''' <summary>
    ''' These expenses never count toward this calculation.
    ''' </summary>
    Friend Overrides Function CalcJEMDExpense(ByVal CurrentRow As System.Data.DataRowView) As Double
        Return 0
    End Function
    ''' <summary>
    ''' Losses are dropped, so only gains of zero or more reach the category total.
    ''' </summary>
    Friend Overrides Function GetCapGainLoseAmount(ByVal CurrentRow As System.Data.DataRowView) As Double
        Dim CurrentValue As Double = 0

        CurrentValue = CurrentRow(GetColumnName)
        If CurrentValue >= 0 Then Return CurrentValue

        Return 0
    End Function
    Friend Overrides Function GetSelfEmployIncome(ByVal CurrentRow As System.Data.DataRowView) As Double
        Return CurrentRow(GetColumnName)
    End Function
    Protected Overrides Function IsItemAllowedInCategory(ByVal CurrentRow As DataRowView) As Boolean
        ' The AMTFlag column decides whether a row is counted at all in GetCategoryTotal.
        Return CurrentRow("AMTFlag")
    End Function
    Protected Overrides Sub GetLimitRelatedColumnNames(ByRef LimitFlagColumn As String, ByRef MinLimitAmountColumn As String, ByRef MaxLimitAmountColumn As String)
        LimitFlagColumn = "AMTLimitFlag"
        MinLimitAmountColumn = "AMTMinAmt"
        MaxLimitAmountColumn = "AMTMaxAmt"
    End Sub
#End Region
End Class
