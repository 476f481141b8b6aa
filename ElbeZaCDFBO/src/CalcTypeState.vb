' Computes state figures for one party. Taxable income is gross income minus the standard
' deduction, exemptions, adjustments, itemized deductions and the party's self-employment tax. Tax
' comes from the brackets keyed by the party's TaxStateID, minus credits. Exemptions and credits
' are built together from the party's attributes, the state tax credit items and filing-status
' amounts. Whether payor or receiver columns are used depends on GetColumnName.
Option Explicit On
Imports ElbeZa.CDF.Enum

<Serializable()> _
Public Class CalcTypeState
    Inherits CalcTypeBase
    ''' <summary>
    ''' Both start at 0 and change only when UpdateStandardDeduction or
    ''' UpdateStateExemptionsTaxCredit runs.
    ''' </summary>
    Private StandardDeduction_ As Double
    Private StateExemptions_ As Double
    Friend Sub New(ByVal Parent As PartyBase)
        MyBase.New(Parent)
    End Sub
    ''' <summary>
    ''' Total Adjustments and Deductions
    ''' </summary>
    Public ReadOnly Property AdjustmentsDeductionsTotal() As Double
        Get
            ' Adjustments and itemized deductions are both subtracted in full; there is no
            ' standard-versus-itemized choice here.
            Return Format(TotalAdjustment + TotalItemizedDeduction, "0")
        End Get
    End Property
    ''' <summary>
    ''' Standard Deductions
    ''' </summary>
    Public ReadOnly Property StandardDeductions() As Double
        Get
            Return StandardDeduction_
        End Get
    End Property
    ''' <summary>
    ''' State Exemptions
    ''' </summary>
    Public ReadOnly Property StateExemptions() As Double
        Get
            Return StateExemptions_
        End Get
    End Property
    ''' <summary>
    ''' State Taxable Income
    ''' </summary>
    Public ReadOnly Property StateTaxableIncome() As Double
        Get
            Dim TaxableAmount As Double
            ' Example: gross 90,000, standard 5,000, exemptions 3,000, adjustments plus itemized
            ' 12,000 and self-employment tax 2,000 give 68,000. A negative result becomes 0.
            TaxableAmount = GrossIncome - StandardDeductions - StateExemptions - AdjustmentsDeductionsTotal - ParentParty.SelfEmploymentTax
            Return IIf(TaxableAmount > 0, TaxableAmount, 0)
        End Get
    End Property
    ''' <summary>
    ''' State Tax
    ''' </summary>
    Public ReadOnly Property StateTax() As Double
        Get
            Dim TaxAmount As Double
            TaxAmount = CalculateTax(StateTaxableIncome, ParentParty.TaxStateID)
            ' Credits are subtracted without a floor, so credits larger than the tax give a
            ' negative state tax.
            Return Format(TaxAmount - TotalTaxCredit, "0")
        End Get
    End Property
    ''' <summary>
    ''' Marginal Tax Rate Percentage
    ''' </summary>
    Public ReadOnly Property MarginalTaxRatePercentage() As Double
        Get
            Dim TaxRate As Double
            TaxRate = 0

            ' Uses the bracket set selected by the party's TaxStateID, the same one that StateTax
            ' uses.
            TaxRate = GetMarginalTaxRate(StateTaxableIncome, ParentParty.TaxStateID)
            Return Format(TaxRate * 100, "0.00")
        End Get
    End Property

    ''' <summary>
    ''' Income, adjustment and itemized totals are plain sums. Tax credits go through
    ''' UpdateStateExemptionsTaxCredit, which also refreshes StateExemptions.
    ''' </summary>
    Friend Overrides Sub UpdateCategoryTotal(ByVal Category As CDFEnum.Category)
        Dim TotalValue As Double = 0
        Dim StateDataItems As DataView = Nothing

        StateDataItems = ParentParty.CaseManager.DataItemsObject.StateDataItems(Category)
        Select Case Category
            Case CDFEnum.Category.Income
                TotalValue = GetCategoryTotal(StateDataItems)
                IncomeAmount = IIf(TotalValue > 0, TotalValue, 0)
            Case CDFEnum.Category.Adjustment
                AdjustmentAmount = GetCategoryTotal(StateDataItems)
            Case CDFEnum.Category.ItemizedDeduction
                ItemizedDeductionAmount = GetCategoryTotal(StateDataItems)
            Case CDFEnum.Category.TaxCredit
                UpdateStateExemptionsTaxCredit()
        End Select
    End Sub
    ''' <summary>
    ''' Standard Deduction_
    ''' </summary>
    Friend Sub UpdateStandardDeduction()
        With ParentParty.CaseManager.YearIncomeReduction
            ' Looked up by the party's TaxStateID under ReductionType.Fed for the filing status.
            StandardDeduction_ = Format(.GetIncomeReductionData(ParentParty.TaxStateID, CDFEnum.ReductionType.Fed, ParentParty.FillingStatusID), "0")
        End With
    End Sub

    ''' <summary>
    ''' Multiplies each party attribute (Age, Blind, Disable, Education, Other, NumDepandent) by its
    ''' Num value to build exemptions and by its Credit value to build credits. It then adds the
    ''' credit data item values and the filing-status amounts from both tables. Example: Age 1 with
    ''' AgeVal 1,000 (Num) and 50 (Credit) adds 1,000 to exemptions and 50 to credits.
    ''' </summary>
    Friend Sub UpdateStateExemptionsTaxCredit()
        Dim StateDataItems As DataView
        Dim CreditAmount As Double = 0
        Dim ReductionAmount As Double
        Dim ReductionVal As Double = 0
        Dim Index As Integer
        Dim ReductionTaxCredit As Double
        Dim Party As PartyBase
        Dim AmountData As YearIncomeReduction.IncomeReductionData
        Dim CreditData As YearIncomeReduction.IncomeReductionData
        Dim IncomeReduction As YearIncomeReduction

        StateDataItems = Nothing
        StateDataItems = ParentParty.CaseManager.DataItemsObject.StateDataItems(CDFEnum.Category.TaxCredit)
        ReductionTaxCredit = 0

        Party = ParentParty
        IncomeReduction = Party.CaseManager.YearIncomeReduction
        AmountData = IncomeReduction.GetIncomeReductionData(ParentParty.TaxStateID, CDFEnum.ReductionType.Num)
        CreditData = IncomeReduction.GetIncomeReductionData(ParentParty.TaxStateID, CDFEnum.ReductionType.Credit)
        IncomeReduction = Nothing
        ' Each product is rounded to whole units before it is added to the running totals.
        ReductionAmount = Format(Party.Age * AmountData.AgeVal, "0")
        CreditAmount += ReductionAmount
        ReductionVal = Format(Party.Age * CreditData.AgeVal, "0")
        ReductionTaxCredit += ReductionVal

        ReductionAmount = Format(Party.Blind * AmountData.BlindVal, "0")
        CreditAmount += ReductionAmount
        ReductionVal = Format(Party.Blind * CreditData.BlindVal, "0")
        ReductionTaxCredit += ReductionVal

        ReductionAmount = Format(Party.Disable * AmountData.DisableVal, "0")
        CreditAmount += ReductionAmount
        ReductionVal = Format(Party.Disable * CreditData.DisableVal, "0")
        ReductionTaxCredit += ReductionVal

        ReductionAmount = Format(Party.Education * AmountData.EduVal, "0")
        CreditAmount += ReductionAmount
        ReductionVal = Format(Party.Education * CreditData.EduVal, "0")
        ReductionTaxCredit += ReductionVal

        ReductionAmount = Format(Party.Other * AmountData.OtherVal, "0")
        CreditAmount += ReductionAmount
        ReductionVal = Format(Party.Other * CreditData.OtherVal, "0")
        ReductionTaxCredit += ReductionVal

        ' Uses NumDepandent, whereas the federal exemptions use ActualNumDepandent.
        ReductionAmount = Format(Party.NumDepandent * AmountData.DependantVal, "0")
        CreditAmount += ReductionAmount
        ReductionVal = Format(Party.NumDepandent * CreditData.DependantVal, "0")
        ReductionTaxCredit += ReductionVal
        Party = Nothing

        ' 'Count TaxCredit
        For Index = 0 To StateDataItems.Count - 1
            ' Adds the value column of every row in the state tax credit view directly, without
            ' going through GetCategoryTotal.
            ReductionVal = CDbl(StateDataItems(Index)(GetColumnName))
            ReductionTaxCredit += ReductionVal
        Next
        With ParentParty
            ' Adds the flat exemption and credit amounts for the filing status on top of the
            ' attribute-based amounts.
            ReductionAmount = .CaseManager.YearIncomeReduction.GetIncomeReductionData(.TaxStateID, CDFEnum.ReductionType.Num, .FillingStatusID)
            CreditAmount += ReductionAmount
            ReductionAmount = .CaseManager.YearIncomeReduction.GetIncomeReductionData(.TaxStateID, CDFEnum.ReductionType.Credit, .FillingStatusID)
            ReductionTaxCredit += ReductionAmount
        End With
        StateExemptions_ = Format(CreditAmount, "0")
        TaxCreditAmount = Format(ReductionTaxCredit, "0")
    End Sub

    Friend Overrides Function CalcDMDExpense(ByVal CurrentRow As System.Data.DataRowView) As Double
        ' The state counts the full medical/dental expense, rounded, with no AGI-based floor.
        Return Format(CurrentRow(GetColumnName), "0")
    End Function

    Friend Overrides Function CalcJEMDExpense(ByVal CurrentRow As System.Data.DataRowView) As Double
        ' The full job expense counts as well, rounded, with no AGI-based floor.
        Return Format(CurrentRow(GetColumnName), "0")
    End Function

    Friend Overrides Function GetCapGainLoseAmount(ByVal CurrentRow As System.Data.DataRowView) As Double
        Dim DoubleResult As Double = 0

        ' A capital loss such as -4,000 returns 0, so only gains count for the state.
        DoubleResult = CDbl(CurrentRow(GetColumnName))
        If DoubleResult >= 0 Then
            Return DoubleResult
        Else
            Return 0
        End If
    End Function

    Friend Overrides Function GetSelfEmployIncome(ByVal CurrentRow As System.Data.DataRowView) As Double
        Dim DoubleResult As Double = 0

        ' A negative self-employment value returns 0.
        DoubleResult = CDbl(CurrentRow(GetColumnName))
        If DoubleResult >= 0 Then
            Return DoubleResult
        Else
            Return 0
        End If
    End Function

    Protected Overrides Function IsItemAllowedInCategory(ByVal CurrentRow As System.Data.DataRowView) As Boolean
        ' State data items can come from either Payor or receiver.
        If GetColumnName = "PayorValue" Then
            ' The row is used only when the state column for the payor side is filled in.
            Return CurrentRow.Row.IsNull("PayorState") = False
        Else
            Return CurrentRow.Row.IsNull("ReceiverState") = False
        End If
    End Function

    Protected Overrides Sub GetLimitRelatedColumnNames(ByRef LimitFlagColumn As String, ByRef MinLimitAmountColumn As String, ByRef MaxLimitAmountColumn As String)
        ' The same payor/receiver test as above selects which side's limit flag and amount columns
        ' apply.
        If GetColumnName = "PayorValue" Then
            LimitFlagColumn = "PayorStateLimitFlag"
            MinLimitAmountColumn = "PayorStateMinAmt"
            MaxLimitAmountColumn = "PayorStateMaxAmt"
        Else
            LimitFlagColumn = "ReceiverStateLimitFlag"
            MinLimitAmountColumn = "ReceiverStateMinAmt"
            MaxLimitAmountColumn = "ReceiverStateMaxAmt"
        End If
    End Sub
End Class
