' Computes the federal figures for one party. Income and adjustment changes flow through
' UpdateAGI, then UpdateAppliedExemptions and UpdateTaxableIncome, and on to the itemized
' deductions. Itemized deductions go through UpdateItemizedDeductionAmount and
' UpdateAppliedDeductions, which again reach UpdateTaxableIncome, and that in turn tells the
' party's AMT object to refresh its total income. Results are cached in private fields that only
' the Update methods write. Tax, AMT and totals are computed on each read from those cached
' values, with capital gains taxed separately from ordinary income. Format(x, "0") is used
' throughout to round to whole units, with the string converted back to Double.
Option Explicit On
Imports ElbeZa.CDF.Enum

<Serializable()> _
Public Class CalcTypeFed
    Inherits CalcTypeBase

    ''' <summary>
    ''' Cached results shared by the Update chain; each stays 0 until its Update method has run.
    ''' </summary>
    Private AdjustedGrossIncome_ As Double
    Private StandardDeduction_ As Double
    Private AdditionalStandardDeduction_ As Double
    Private TotalStandardDeduction_ As Double
    Private AppliedDeductions_ As Double
    Private AppliedExemptions_ As Double
    Private ItemizedDeductionsReduction_ As Double
    Private TaxableIncome_ As Double

    Friend Sub New(ByVal Parent As PartyBase)
        MyBase.New(Parent)
    End Sub
    ''' <summary>
    ''' Adjusted Gross Income
    ''' </summary>
    ''' <remarks>GrossIncome - TotalAdjustment</remarks>
    Friend ReadOnly Property AdjustedGrossIncome() As Double
        Get
            Return AdjustedGrossIncome_
        End Get
    End Property
    ''' <summary>
    ''' Standard Deduction
    ''' </summary>
    Public ReadOnly Property StandardDeduction() As Double
        Get
            Return StandardDeduction_
        End Get
    End Property
    ''' <summary>
    ''' Additional Standard Deduction
    ''' </summary>
    Public ReadOnly Property AdditionalStandardDeduction() As Double
        Get
            Return AdditionalStandardDeduction_
        End Get
    End Property
    ''' <summary>
    ''' Applied Exemptions Reduction
    ''' </summary>
    Public ReadOnly Property AppliedExemptions() As Double
        Get
            Return AppliedExemptions_
        End Get
    End Property
    ''' <summary>
    ''' Itemized Deductions Reduction
    ''' </summary>
    Public ReadOnly Property ItemizedDeductionsReduction() As Double
        Get
            Return ItemizedDeductionsReduction_
        End Get
    End Property
    ''' <summary>
    ''' Alternative Minimum Tax
    ''' </summary>
    Public ReadOnly Property AlternativeMinTax() As Double
        Get
            Dim DoubleResult As Double
            Dim TentativeMinimumTax As Double = 0
            Dim AMT As CalcTypeAMT

            AMT = ParentParty.AMT
            ' Uses the self-calculated tentative minimum tax unless it is zero, in which case the
            ' AMT object's TentativeAMT is used.
            TentativeMinimumTax = IIf(AMT.SelfCalculatedTentativeMinimumTax <> 0, AMT.SelfCalculatedTentativeMinimumTax, AMT.TentativeAMT)
            AMT = Nothing

            ' Example: tentative 12,400 and federal tax 11,000 give 1,400. If federal tax is
            ' higher, the negative difference becomes 0 below.
            DoubleResult = Format(TentativeMinimumTax - FederalTax, "0")

            Return IIf(DoubleResult > 0, DoubleResult, 0)
        End Get
    End Property
    ''' <summary>
    ''' Total Federal Tax
    ''' </summary>
    Public ReadOnly Property TotalFedTax() As Double
        Get
            ' Regular federal tax plus AMT; both are recomputed on every read.
            Return Format(FederalTax + AlternativeMinTax, "0")
        End Get
    End Property
    ''' <summary>
    ''' Federal Net Tax
    ''' </summary>
    Public ReadOnly Property FederalNetTax() As Double
        Get
            ' Credits are subtracted after AMT is added, and the result is not clamped, so credits
            ' above the total tax give a negative value.
            Return Format(TotalFedTax - TotalTaxCredit, "0")
        End Get
    End Property

    Public ReadOnly Property TotalStandardDeduction() As Double
        Get
            Return Format(TotalStandardDeduction_, "0")
        End Get
    End Property
    ''' <summary>
    ''' Applied Deductions
    ''' </summary>
    Public ReadOnly Property AppliedDeductions() As Double
        Get
            Return Format(AppliedDeductions_, "0")
        End Get
    End Property
    ''' <summary>
    ''' Taxable Income
    ''' </summary>
    Public ReadOnly Property TaxableIncome() As Double
        Get
            Return Format(TaxableIncome_, "0")
        End Get
    End Property
    ''' <summary>
    ''' Federal Tax
    ''' </summary>
    Public ReadOnly Property FederalTax() As Double
        Get
            Dim CapitalGainAmount As Double = 0
            Dim FedData As DataRowView
            Dim FedTax As Double = 0

            ' If the capital gain/loss data item has no row, the gain is treated as 0 and all
            ' taxable income goes through the ordinary brackets.
            FedData = ParentParty.CaseManager.DataItemsObject.GetDataItemRow(DataItems.DataItem.CapitalGainLoss)
            If FedData IsNot Nothing Then
                CapitalGainAmount = CDbl(FedData(GetColumnName))
            End If

            ' Example: taxable 80,000 with gain 10,000 gives bracket tax "01" on 70,000 plus
            ' capital gain tax on 10,000. With a gain of 90,000, the whole 80,000 is taxed as
            ' capital gain.
            If CapitalGainAmount <= 0 Then
                '	0 if no capital gain/loss is recorded
                FedTax = CalculateTax(TaxableIncome, "01")
            Else
                'Tax on taxable income - self capital gain/loss amount + Tax on capital gain/loss based on Cap Gain AGI... rates
                If TaxableIncome - CapitalGainAmount > 0 Then
                    FedTax = CalculateTax(TaxableIncome - CapitalGainAmount, "01")
                    FedTax += CalculateCapitalGainTax(CapitalGainAmount)
                Else
                    ' Inside CalculateCapitalGainTax the ordinary part is TaxableIncome minus its
                    ' argument, so passing TaxableIncome treats the ordinary income as 0.
                    FedTax = CalculateCapitalGainTax(TaxableIncome)
                End If
            End If

            Return Format(FedTax, "0")
        End Get
    End Property
    ''' <summary>
    ''' Marginal Tax Rate Percentage
    ''' </summary>
    Public ReadOnly Property MarginalTaxRatePercentage() As Double
        Get
            Dim CapitalGainAmount As Double = 0
            Dim FedData As DataRowView
            Dim TaxRate As Double = 0

            FedData = ParentParty.CaseManager.DataItemsObject.GetDataItemRow(DataItems.DataItem.CapitalGainLoss)
            If FedData IsNot Nothing Then
                CapitalGainAmount = CDbl(FedData(GetColumnName))
            End If

            If CapitalGainAmount <= 0 Then
                '	0 if no capital gain/loss is recorded
                TaxRate = GetMarginalTaxRate(TaxableIncome, "01")
            Else
                ' When the gain covers all taxable income, no ordinary bracket applies and the
                ' rate stays 0.
                If TaxableIncome - CapitalGainAmount > 0 Then
                    TaxRate = GetMarginalTaxRate(TaxableIncome - CapitalGainAmount, "01")
                End If
            End If

            ' Converts the fraction to a percentage with two decimals; for example 0.22 becomes
            ' 22.00.
            Return Format(TaxRate * 100, "0.00")
        End Get
    End Property
    ''' <summary>
    ''' Calculate Capital Gain Tax based on Tax Rate
    ''' </summary>
    Private Function CalculateCapitalGainTax(ByVal CapitalGainAmount As Double) As Double
        ' Splits the gain around threshold "17" for the filing status. Ordinary income
        ' (TaxableIncome - gain) fills the space below the threshold first, and the rest of the
        ' gain is taxed at the above-threshold rate.
        Dim CapGainThreshold As Double = 0
        Dim AmountLowerThanThreshold As Double
        Dim Tax As Double = 0
        Dim AmountHigherThanThreshold As Double
        Dim IncomeReduction As YearIncomeReduction

        IncomeReduction = ParentParty.CaseManager.YearIncomeReduction
        CapGainThreshold = IncomeReduction.GetIncomeReductionData("17", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID)
        IncomeReduction = Nothing

        AmountLowerThanThreshold = TaxableIncome - CapitalGainAmount

        ' Ordinary income already reaches the threshold, so the whole gain is taxed at the
        ' above-threshold rate.
        If CapGainThreshold <= AmountLowerThanThreshold Then
            Tax = Format(CapitalGainAmount * ParentParty.CaseManager.TaxYearData.CapGainAboveThresholdTaxRate, "0")
        Else
            If CapGainThreshold - AmountLowerThanThreshold < CapitalGainAmount Then
                ' Example: threshold 40,000, ordinary 30,000, gain 25,000. The first 10,000 fits
                ' under the threshold at the lower rate, and the remaining 15,000 is taxed at the
                ' higher rate.
                AmountHigherThanThreshold = CapGainThreshold - AmountLowerThanThreshold
                AmountLowerThanThreshold = CapitalGainAmount - AmountHigherThanThreshold
                Tax = Format(AmountHigherThanThreshold * ParentParty.CaseManager.TaxYearData.CapGainBelowThresholdTaxRate + AmountLowerThanThreshold * ParentParty.CaseManager.TaxYearData.CapGainAboveThresholdTaxRate, "0")
            Else
                ' Ordinary income plus the whole gain stays within the threshold, so all of the
                ' gain uses the below-threshold rate.
                Tax = Format(CapitalGainAmount * ParentParty.CaseManager.TaxYearData.CapGainBelowThresholdTaxRate, "0")
            End If
        End If

        Return Tax
    End Function

    ''' <summary>
    ''' Income and Adjustment changes both go through UpdateAGI, because AGI drives exemptions and
    ''' itemized deductions. Itemized deductions use the AGI-based reduction rather than a plain
    ''' sum, and tax credits are a plain sum.
    ''' </summary>
    Friend Overrides Sub UpdateCategoryTotal(ByVal Category As CDFEnum.Category)
        Dim TotalValue As Double = 0
        Dim FedDataItems As DataView = Nothing

        FedDataItems = ParentParty.CaseManager.DataItemsObject.FedDataItems(Category)
        Select Case Category
            Case CDFEnum.Category.Income
                TotalValue = GetCategoryTotal(FedDataItems)
                ' A negative income total is stored as 0 before AGI is recomputed.
                IncomeAmount = IIf(TotalValue > 0, TotalValue, 0)
                UpdateAGI()
            Case CDFEnum.Category.Adjustment
                AdjustmentAmount = GetCategoryTotal(FedDataItems)
                UpdateAGI()
            Case CDFEnum.Category.ItemizedDeduction
                UpdateItemizedDeductionAmount()
            Case CDFEnum.Category.TaxCredit
                TaxCreditAmount = GetCategoryTotal(FedDataItems)
        End Select
    End Sub
    ''' <summary>
    ''' Calculate Applied Exemptions base on Income and # of Dependant
    ''' </summary>
    Friend Sub UpdateAppliedExemptions()
        ' Works out exemptions from the per-dependant value ("01" Num row) times the actual
        ' dependant count. Above phase-out income "04", the amount is cut in steps. Steps =
        ' ceiling((AGI - phase-out) / step size "10"). Reduction = "09" × amount × steps × percent
        ' "13", capped at percent × amount. Example: amount 8,000, AGI 10,000 over phase-out, step
        ' 2,500 gives 4 steps; with "09" = 0.02 and percent 1 the reduction is 640, leaving 7,360.
        Dim AmountOfDependant As Double
        Dim Income As Double = 0
        Dim PhaseOutIncome As Double = 0
        Dim MaxReductionNum As Double = 0
        Dim ReductionNumDecreaseRate As Double = 0
        Dim NumberOfReduction As Double = 0
        Dim ReductionPercent As Double = 0
        ' Stays 0 when AGI is not above the phase-out income, so the full dependant amount is
        ' applied.
        Dim AppliedReduction As Double
        Dim IncomeReduction As YearIncomeReduction
        Dim ReductionData As YearIncomeReduction.IncomeReductionData

        IncomeReduction = ParentParty.CaseManager.YearIncomeReduction
        PhaseOutIncome = IncomeReduction.GetIncomeReductionData("04", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID)
        ReductionData = IncomeReduction.GetIncomeReductionData("01", CDFEnum.ReductionType.Num)
        IncomeReduction = Nothing

        AmountOfDependant = ParentParty.ActualNumDepandent * ReductionData.DependantVal

        If AdjustedGrossIncome > PhaseOutIncome Then
            IncomeReduction = ParentParty.CaseManager.YearIncomeReduction
            MaxReductionNum = IncomeReduction.GetIncomeReductionData("09", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID)
            ReductionNumDecreaseRate = IncomeReduction.GetIncomeReductionData("10", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID)
            ReductionPercent = IncomeReduction.GetIncomeReductionData("13", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID)
            IncomeReduction = Nothing

            NumberOfReduction = 0
            ' A zero step size leaves the step count at 0 instead of dividing by zero.
            If ReductionNumDecreaseRate <> 0 Then
                NumberOfReduction = Math.Ceiling((AdjustedGrossIncome - PhaseOutIncome) / ReductionNumDecreaseRate)
            End If
            AppliedReduction = Format(MaxReductionNum * AmountOfDependant * NumberOfReduction, "0")
            AppliedReduction = AppliedReduction * ReductionPercent

            Income = Format(ReductionPercent * AmountOfDependant, "0")
            If AppliedReduction > Income Then
                AppliedReduction = Income
            End If
        End If
        AppliedExemptions_ = Format((AmountOfDependant - AppliedReduction), "0")

        ' Exemptions feed taxable income, so taxable income is refreshed here.
        UpdateTaxableIncome()
    End Sub
    ''' <summary>
    ''' Income Reduction based on Total Itemized Deductions and Adjusted Gross Income
    ''' </summary>
    Friend Sub UpdateItemizedDeductionAmount()
        ' Sums the federal itemized deductions, then reduces them when AGI reaches limit "03". The
        ' reduction is percent "11" × (AGI - limit). It is capped at ((total - deductible
        ' medical/dental) - charity) × percent "12" + charity, then scaled by the "14" value.
        ' Example: AGI 300,000, limit 250,000, percent 0.03 gives 1,500. The cap is (40,000 -
        ' 5,000 - 10,000) × 0.8 + 10,000 = 30,000, so with a scale of 1 the itemized amount
        ' becomes 38,500.
        Dim IncomeLimit As Double = 0
        Dim ReductionPercent As Double = 0
        Dim MaxStateIncomeTaxReduction As Double = 0
        Dim TotalDeduction As Double
        Dim FedDataItems As DataView = Nothing
        Dim TotalCharityContribution As Double
        Dim CharityDataRowView As DataRowView
        Dim TotalMedicalExpense As Double = 0
        Dim ReductionPercent2 As Double = 0
        Dim MDExpenseDataRowView As DataRowView
        Dim ReductionAmount As Double
        Dim ReductionLimit As Double
        Dim IncomeReduction As YearIncomeReduction

        FedDataItems = ParentParty.CaseManager.DataItemsObject.FedDataItems(CDFEnum.Category.ItemizedDeduction)
        TotalDeduction = GetCategoryTotal(FedDataItems)

        IncomeReduction = ParentParty.CaseManager.YearIncomeReduction
        IncomeLimit = IncomeReduction.GetIncomeReductionData("03", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID)
        ReductionPercent = IncomeReduction.GetIncomeReductionData("11", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID)
        ReductionPercent2 = IncomeReduction.GetIncomeReductionData("12", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID)
        MaxStateIncomeTaxReduction = IncomeReduction.GetIncomeReductionData("14", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID)
        IncomeReduction = Nothing

        TotalCharityContribution = 0
        CharityDataRowView = ParentParty.CaseManager.DataItemsObject.GetDataItemRow(DataItems.DataItem.CharityContributions)
        If CharityDataRowView IsNot Nothing Then
            ' A missing charity row leaves charity at 0.
            TotalCharityContribution = CDbl(CharityDataRowView(GetColumnName))
        End If

        If AdjustedGrossIncome < IncomeLimit Then
            ItemizedDeductionsReduction_ = 0
        Else
            ReductionAmount = ReductionPercent * (AdjustedGrossIncome - IncomeLimit)
            TotalMedicalExpense = 0

            MDExpenseDataRowView = ParentParty.CaseManager.DataItemsObject.GetDataItemRow(DataItems.DataItem.DeductableMedicalDentalExpense)
            If MDExpenseDataRowView IsNot Nothing Then
                ' Takes out the deductible medical/dental part, as computed by CalcDMDExpense
                ' against the party's AGI, before the cap is worked out.
                TotalMedicalExpense = TotalDeduction - CalcDMDExpense(MDExpenseDataRowView)
            Else
                TotalMedicalExpense = TotalDeduction
            End If

            ReductionLimit = ((TotalMedicalExpense - TotalCharityContribution) * ReductionPercent2) + TotalCharityContribution
            ItemizedDeductionsReduction_ = Format(IIf(ReductionAmount < ReductionLimit, ReductionAmount, ReductionLimit), "0")
        End If

        ' Applied to both branches; when AGI is below the limit the reduction is already 0 and
        ' stays 0.
        ItemizedDeductionsReduction_ = Format(ItemizedDeductionsReduction_ * MaxStateIncomeTaxReduction, "0")

        ' The reduction is never allowed to eat into charity: if it exceeds the non-charity
        ' deductions, only the charity amount remains itemized.
        If ItemizedDeductionsReduction_ > TotalDeduction - TotalCharityContribution Then
            ItemizedDeductionAmount = TotalCharityContribution
            ItemizedDeductionsReduction_ = Format(TotalDeduction - TotalCharityContribution, "0")
        Else
            ItemizedDeductionAmount = Format(TotalDeduction - ItemizedDeductionsReduction_, "0")
        End If

        ' The party's data is refreshed first, then the standard-versus-itemized choice and
        ' taxable income are recomputed.
        ParentParty.UpdateFIDItemData()
        UpdateAppliedDeductions()
    End Sub
    ''' <summary>
    ''' Update Adjusted Gross Income
    ''' </summary>
    Private Sub UpdateAGI()
        ' The local variable shadows the property of the same name; the property only changes when
        ' the field is assigned below.
        Dim AdjustedGrossIncome As Double

        AdjustedGrossIncome = Format(GrossIncome - TotalAdjustment, "0")
        ' A negative AGI is stored as 0.
        AdjustedGrossIncome_ = IIf(AdjustedGrossIncome > 0, AdjustedGrossIncome, 0)
        ' Exemptions are updated first, so the itemized refresh and AMT refresh that follow
        ' already see the new taxable income. Both of those depend on AGI.
        UpdateAppliedExemptions()
        UpdateCategoryTotal(CDFEnum.Category.ItemizedDeduction)
        ParentParty.AMT.UpdateCategoryTotal(CDFEnum.Category.ItemizedDeduction)
    End Sub
    ''' <summary>
    ''' StandardDeduction_
    ''' </summary>
    Friend Sub UpdateStandardDeduction()
        Dim IncomeReduction As YearIncomeReduction
        IncomeReduction = ParentParty.CaseManager.YearIncomeReduction
        ' Reads the "01" Fed value for the filing status, then propagates the change through the
        ' total standard deduction.
        StandardDeduction_ = Format(IncomeReduction.GetIncomeReductionData("01", CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID), "0")
        IncomeReduction = Nothing
        UpdateTotalStandardDeduction()
    End Sub
    ''' <summary>
    ''' Calculate Aditional Standard Deduction base on Age and Blind
    ''' </summary>
    Friend Sub UpdateAdditionalStandardDeduction()
        Dim ReductionVal As Double = 0
        Dim AmountVal As Double = 0
        Dim Party As PartyBase

        Party = ParentParty
        ' Age and Blind are multiplied by the "16" amount for the filing status; for example Age
        ' 2, Blind 1 and amount 1,500 give 4,500.
        AmountVal = Party.CaseManager.YearIncomeReduction.GetIncomeReductionData("16", CDFEnum.ReductionType.Fed, Party.FillingStatusID)
        ReductionVal = Format(Party.Age * AmountVal, "0")
        ReductionVal += Format(Party.Blind * AmountVal, "0")
        Party = Nothing

        AdditionalStandardDeduction_ = Format(ReductionVal, "0")

        UpdateTotalStandardDeduction()
    End Sub
    ''' <summary>
    ''' Sum of Standard Deduction and Aditional Standard Deduction
    ''' </summary>
    Private Sub UpdateTotalStandardDeduction()
        ' Every change to either part flows on into the applied deductions and taxable income.
        TotalStandardDeduction_ = Format(StandardDeduction_ + AdditionalStandardDeduction_, "0")
        UpdateAppliedDeductions()
    End Sub
    ''' <summary>
    ''' The Appliced Deduction value will be the larger value between Standard Deduction and Itemized Deduction
    ''' </summary>
    Private Sub UpdateAppliedDeductions()
        ' Picks the larger of the standard and itemized deductions; on a tie the itemized value is
        ' used.
        AppliedDeductions_ = IIf(TotalStandardDeduction > TotalItemizedDeduction, TotalStandardDeduction, TotalItemizedDeduction)
        UpdateTaxableIncome()
    End Sub
    ''' <summary>
    ''' Calculate Taxable Income
    ''' </summary>
    Private Sub UpdateTaxableIncome()
        Dim TaxableIncome As Double

        ' Uses the rounded property values; a negative result is floored at 0 before the AMT
        ' object recomputes its total income.
        TaxableIncome = AdjustedGrossIncome - AppliedDeductions - AppliedExemptions
        If TaxableIncome < 0 Then
            TaxableIncome = 0
        End If
        TaxableIncome_ = Format(TaxableIncome, "0")
        CType(ParentParty.AMT, CalcTypeAMT).UpdateTotalIncome()
    End Sub

    Friend Overrides Function CalcDMDExpense(ByVal CurrentRow As System.Data.DataRowView) As Double
        ' Only the part of the expense above AGI × MedDentalExpRate counts. Example: AGI 60,000
        ' and rate 0.075 give a limit of 4,500, so an expense of 7,000 yields 2,500; zero or
        ' negative expenses yield 0.
        Dim DoubleResult As Double = 0
        Dim TaxYearData As TaxYear
        Dim CurrentAmount As Double
        Dim LimitAmount As Double

        TaxYearData = ParentParty.CaseManager.TaxYearData
        CurrentAmount = CDbl(CurrentRow(GetColumnName))
        If CurrentAmount > 0 Then
            ' AGI is read through ParentParty rather than from this object's cached field.
            LimitAmount = Format(ParentParty.AdjustedGrossIncome * TaxYearData.MedDentalExpRate, "0")
            If CurrentAmount > LimitAmount Then
                DoubleResult = CurrentRow(GetColumnName) - LimitAmount
            End If
        End If
        TaxYearData = Nothing

        Return Format(DoubleResult, "0")
    End Function

    Friend Overrides Function CalcJEMDExpense(ByVal CurrentRow As System.Data.DataRowView) As Double
        ' Only the part of the job expense above AGI × JobExpRate counts; anything at or below the
        ' limit yields 0.
        Dim DoubleResult As Double = 0
        Dim TaxYearData As TaxYear
        Dim DeductionLimit As Double

        TaxYearData = ParentParty.CaseManager.TaxYearData
        DeductionLimit = Format(ParentParty.AdjustedGrossIncome * TaxYearData.JobExpRate, "0")

        If CurrentRow(GetColumnName) > DeductionLimit Then
            DoubleResult = CurrentRow(GetColumnName) - DeductionLimit
        End If
        TaxYearData = Nothing

        Return Format(DoubleResult, "0")
    End Function

    Friend Overrides Function GetCapGainLoseAmount(ByVal CurrentRow As System.Data.DataRowView) As Double
        Dim DoubleResult As Double = 0
        Dim ValueInTaxYear As Double = 0
        Dim CapLossMax As Double = 0

        ValueInTaxYear = CurrentRow(GetColumnName)
        ' Gains pass through unchanged. A loss is floored at the "15" value for the filing status,
        ' which is compared as a negative number: a loss of -10,000 with a floor of -2,000 gives
        ' -2,000.
        If ValueInTaxYear >= 0 Then
            DoubleResult = ValueInTaxYear
        Else
            With ParentParty
                CapLossMax = .CaseManager.YearIncomeReduction.GetIncomeReductionData("15", CDFEnum.ReductionType.Fed, .FillingStatusID)
            End With

            DoubleResult = IIf(ValueInTaxYear < CapLossMax, CapLossMax, ValueInTaxYear)
        End If

        Return Format(DoubleResult, "0")
    End Function

    Friend Overrides Function GetSelfEmployIncome(ByVal CurrentRow As System.Data.DataRowView) As Double
        ' Unlike the FICA and State versions, a negative value is passed through here, so
        ' self-employment losses reduce the federal figure.
        Return CurrentRow(GetColumnName)
    End Function

    Protected Overrides Function IsItemAllowedInCategory(ByVal CurrentRow As System.Data.DataRowView) As Boolean
        ' Rows take part in federal totals according to their FEDFlag column.
        Return CurrentRow("FEDFlag")
    End Function

    Protected Overrides Sub GetLimitRelatedColumnNames(ByRef LimitFlagColumn As String, ByRef MinLimitAmountColumn As String, ByRef MaxLimitAmountColumn As String)
        ' Hands back the federal column names for the limit flag and the minimum and maximum
        ' amounts.
        LimitFlagColumn = "FEDLimitFlag"
        MinLimitAmountColumn = "FEDMinAmt"
        MaxLimitAmountColumn = "FEDMaxAmt"
    End Sub
End Class
