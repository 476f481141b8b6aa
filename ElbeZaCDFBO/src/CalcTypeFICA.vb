' Supplies the FICA rules for a party's calculation. It selects rows by their FICAFlag column,
' clamps capital gain and self-employment values at zero, and counts no medical/dental or job
' expense. It also names the FICA limit columns for the base class. When the income total changes
' it starts a refresh across the party: first the self-employment tax, then the federal adjustment
' total, then the FICA deduction.
Option Explicit On
Imports ElbeZa.CDF.Enum

<Serializable()> _
Public Class CalcTypeFICA
    Inherits CalcTypeBase

    Friend Sub New(ByVal Parent As PartyBase)
        MyBase.New(Parent)
    End Sub

    ''' <summary>
    ''' Recomputes only the total for the given category, reading the FICA data view for that
    ''' category; the other category totals keep their previous values.
    ''' </summary>
    Friend Overrides Sub UpdateCategoryTotal(ByVal Category As CDFEnum.Category)
        Dim TotalValue As Double = 0
        Dim FicaDataItems As DataView = Nothing

        FicaDataItems = ParentParty.CaseManager.DataItemsObject.FicaDataItems(Category)
        Select Case Category
            Case CDFEnum.Category.Income
                TotalValue = GetCategoryTotal(FicaDataItems)
                ' A negative income total is stored as 0 (e.g. -500 becomes 0). The party-level
                ' refreshes below then read this updated amount.
                IncomeAmount = IIf(TotalValue > 0, TotalValue, 0)
                ' Update Income Self Employment
                ParentParty.UpdateFICASelfEmploymentTax()
                'Update Fed Adjuestment
                ParentParty.FED.UpdateCategoryTotal(CDFEnum.Category.Adjustment)
                ' Runs after both the self-employment tax and the federal adjustment total have
                ' been refreshed from the new FICA income.
                ParentParty.UpdateFICADedcution()
            Case CDFEnum.Category.Adjustment
                AdjustmentAmount = GetCategoryTotal(FicaDataItems)
            Case CDFEnum.Category.ItemizedDeduction
                ItemizedDeductionAmount = GetCategoryTotal(FicaDataItems)
            Case CDFEnum.Category.TaxCredit
                TaxCreditAmount = GetCategoryTotal(FicaDataItems)
        End Select
    End Sub
    ''' <summary>
    ''' Fica has no DMD Expense
    ''' </summary>
    Friend Overrides Function CalcDMDExpense(ByVal CurrentRow As System.Data.DataRowView) As Double
        Return 0
    End Function
    ''' <summary>
    ''' Fica has no JEM Expense
    ''' </summary>
    Friend Overrides Function CalcJEMDExpense(ByVal CurrentRow As System.Data.DataRowView) As Double
        Return 0
    End Function

    Friend Overrides Function GetCapGainLoseAmount(ByVal CurrentRow As System.Data.DataRowView) As Double
        Dim DoubleResult As Double = 0

        ' Reads the value column chosen by GetColumnName; a loss such as -1,200 returns 0, so only
        ' gains count for FICA.
        DoubleResult = CDbl(CurrentRow(GetColumnName))
        If DoubleResult >= 0 Then
            Return DoubleResult
        Else
            Return 0
        End If
    End Function

    Friend Overrides Function GetSelfEmployIncome(ByVal CurrentRow As System.Data.DataRowView) As Double
        Dim DoubleResult As Double = 0

        DoubleResult = CDbl(CurrentRow(GetColumnName))
        If DoubleResult >= 0 Then
            Return DoubleResult
        Else
            Return 0
        End If
    End Function

    Protected Overrides Function IsItemAllowedInCategory(ByVal CurrentRow As System.Data.DataRowView) As Boolean
        ' The row's FICAFlag value is converted to Boolean by late binding and decides whether the
        ' row takes part in a FICA total.
        Return CurrentRow("FICAFlag")
    End Function

    Protected Overrides Sub GetLimitRelatedColumnNames(ByRef LimitFlagColumn As String, ByRef MinLimitAmountColumn As String, ByRef MaxLimitAmountColumn As String)
        ' Hands back, by reference, the FICA-specific column names for the limit flag and the
        ' minimum and maximum amounts.
        LimitFlagColumn = "FICALimitFlag"
        MinLimitAmountColumn = "FICAMinAmt"
        MaxLimitAmountColumn = "FICAMaxAmt"
    End Sub
End Class
