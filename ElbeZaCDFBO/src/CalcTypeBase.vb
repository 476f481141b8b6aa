' Common base for each calculation type of a party: it holds the four category totals and the
' shared machinery that turns a view of data rows into one total. GetCategoryTotal filters each
' row through the derived class's allow check, asks the derived class for special row amounts,
' clamps each amount by the derived class's limit columns and sums the results. Subclasses store
' the results through the write-only amount properties. Bracket-based tax and marginal-rate
' lookups are also shared here for subclasses.
Imports ElbeZa.CDF.Enum

<Serializable()> _
Public MustInherit Class CalcTypeBase
#Region "Private Member Variables"
    Private GrossIncome_ As Double
    Protected AdjustmentTotal_ As Double
    Private ItemizedDeductionTotal_ As Double
    Private TaxCreditTotal_ As Double
#End Region

#Region "Protected Member Variables"
    ''' <summary>
    ''' Source of case data, filing status and the payor or receiver role, used by every
    ''' calculation.
    ''' </summary>
    Protected ParentParty As PartyBase
#End Region

    Friend Sub New(ByVal Parent As PartyBase)
        ParentParty = Parent
    End Sub

#Region "Public Properties"
    Public ReadOnly Property GrossIncome() As Double
        Get
            Return GrossIncome_
        End Get
    End Property

    Public Overridable ReadOnly Property TotalAdjustment() As Double
        Get
            Return AdjustmentTotal_
        End Get
    End Property

    Public ReadOnly Property TotalItemizedDeduction() As Double
        Get
            Return ItemizedDeductionTotal_
        End Get
    End Property

    Public ReadOnly Property TotalTaxCredit() As Double
        Get
            Return TaxCreditTotal_
        End Get
    End Property
#End Region
#Region "Protected Properties"
    Protected Overridable WriteOnly Property IncomeAmount() As Double
        Set(ByVal value As Double)
            GrossIncome_ = value
        End Set
    End Property

    Protected Overridable WriteOnly Property AdjustmentAmount() As Double
        Set(ByVal value As Double)
            AdjustmentTotal_ = value
        End Set
    End Property

    Protected WriteOnly Property ItemizedDeductionAmount() As Double
        Set(ByVal value As Double)
            ItemizedDeductionTotal_ = value
        End Set
    End Property

    Protected WriteOnly Property TaxCreditAmount() As Double
        Set(ByVal value As Double)
            TaxCreditTotal_ = value
        End Set
    End Property

    ''' <summary>
    ''' Each data row carries a value for both sides, so the party's type selects which column to
    ''' read: receivers use ReceiverValue and every other party uses PayorValue.
    ''' </summary>
    Protected ReadOnly Property GetColumnName() As String
        Get
            Dim ColumnName As String = "PayorValue"

            If TypeOf (ParentParty) Is PartyReceiver Then ColumnName = "ReceiverValue"

            Return ColumnName
        End Get
    End Property
#End Region

#Region "Public Functions"
    Friend MustOverride Sub UpdateCategoryTotal(ByVal Category As CDFEnum.Category)
    Friend MustOverride Function CalcDMDExpense(ByVal CurrentRow As DataRowView) As Double
    Friend MustOverride Function CalcJEMDExpense(ByVal CurrentRow As DataRowView) As Double
    Friend MustOverride Function GetCapGainLoseAmount(ByVal CurrentRow As DataRowView) As Double
    Friend MustOverride Function GetSelfEmployIncome(ByVal CurrentRow As DataRowView) As Double
#End Region
#Region "Must Overridable Protected Function"
    Protected MustOverride Function IsItemAllowedInCategory(ByVal CurrentRow As DataRowView) As Boolean
    Protected MustOverride Sub GetLimitRelatedColumnNames(ByRef LimitFlagColumn As String, ByRef MinLimitAmountColumn As String, ByRef MaxLimitAmountColumn As String)
#End Region
#Region " Protected Functions "
    ''' <summary>
    ''' Return the total amount of the category.
    ''' </summary>
    Protected Function GetCategoryTotal(ByVal ChangedDV As DataView) As Double
        Dim ReturnAmount As Double = 0
        Dim RowAmount As Double = 0

        ' An empty view gives a total of 0.
        For Index As Integer = 0 To ChangedDV.Count - 1
            If IsItemAllowedInCategory(ChangedDV(Index)) Then
                ' These four data items get subclass-specific amounts, non-taxable income never
                ' counts, and every other item uses the party's column value directly.
                Select Case CType(ChangedDV(Index)("DataItemID"), DataItems.DataItem)
                    Case DataItems.DataItem.SelfEmploymentIncome
                        RowAmount = GetSelfEmployIncome(ChangedDV(Index))
                    Case DataItems.DataItem.DeductableMedicalDentalExpense
                        RowAmount = CalcDMDExpense(ChangedDV(Index))
                    Case DataItems.DataItem.JobExpensesMiscDeduction
                        RowAmount = CalcJEMDExpense(ChangedDV(Index))
                    Case DataItems.DataItem.CapitalGainLoss
                        RowAmount = GetCapGainLoseAmount(ChangedDV(Index))
                    Case DataItems.DataItem.NonTaxableIncome
                        RowAmount = 0
                    Case Else
                        RowAmount = ChangedDV(Index)(GetColumnName)
                End Select
                ' Limits apply after the subclass adjustment, so a clamp acts on the already
                ' adjusted amount.
                RowAmount = ItemTotalAmountAllowed(ChangedDV(Index), RowAmount)
                ReturnAmount += RowAmount
            End If
        Next

        ' Only the final sum is rounded to a whole number; row amounts are added unrounded.
        Return Format(ReturnAmount, "0")
    End Function
    ''' <summary>
    ''' When the row's limit flag is set, the amount is clamped to the row's min and max, and a null
    ''' bound means no limit on that side. For example, with min 0, max 5,000 and an amount of
    ''' 7,000, the result is 5,000. A min bound also raises smaller amounts up to it.
    ''' </summary>
    Private Function ItemTotalAmountAllowed(ByVal CurrentRow As DataRowView, ByVal RowAmount As Double) As Double
        Dim LimitFlagColumn As String = ""
        Dim MinLimitAmountColumn As String = ""
        Dim MaxLimitAmountColumn As String = ""

        GetLimitRelatedColumnNames(LimitFlagColumn, MinLimitAmountColumn, MaxLimitAmountColumn)
        If CurrentRow(LimitFlagColumn) Then
            If CurrentRow.Row.IsNull(MinLimitAmountColumn) And CurrentRow.Row.IsNull(MaxLimitAmountColumn) Then
                Return RowAmount
            ElseIf CurrentRow.Row.IsNull(MinLimitAmountColumn) = False And _
                   CurrentRow.Row.IsNull(MaxLimitAmountColumn) = False Then

                If RowAmount < CurrentRow.Row(MinLimitAmountColumn) Then
                    Return CurrentRow.Row(MinLimitAmountColumn)
                ElseIf RowAmount > CurrentRow.Row(MaxLimitAmountColumn) Then
                    Return CurrentRow.Row(MaxLimitAmountColumn)
                Else
                    Return RowAmount
                End If
            ElseIf Not CurrentRow.Row.IsNull(MinLimitAmountColumn) Then
                If RowAmount < CurrentRow.Row(MinLimitAmountColumn) Then
                    Return CurrentRow.Row(MinLimitAmountColumn)
                Else
                    Return RowAmount
                End If
            Else
                If RowAmount > CurrentRow.Row(MaxLimitAmountColumn) Then
                    Return CurrentRow.Row(MaxLimitAmountColumn)
                Else
                    Return RowAmount
                End If
            End If
        Else
            Return RowAmount
        End If
    End Function
    ''' <summary>
    ''' Walks the brackets in view order, adding the tax for each full bracket and stopping at the
    ''' bracket that holds the income. An EndVal of 0 marks an open top bracket. For example, with
    ''' brackets 0–10,000 at 0.1 and 10,000–open at 0.2, income of 25,000 gives 1,000 + 3,000 =
    ''' 4,000. Each bracket's share is rounded before it is added.
    ''' </summary>
    Protected Function CalculateTax(ByVal TaxIncome As Double, ByVal StateID As String) As Double
        Dim Tax As Double = 0
        Dim YearData As DataView = ParentParty.CaseManager.YearTaxBracket.GetYearTaxData(StateID, ParentParty.FillingStatusID)
        ' Zero or negative income yields no tax.
        If TaxIncome > 0 Then
            For BracketIndex As Integer = 0 To YearData.Count - 1
                If YearData(BracketIndex)("EndVal") = 0 Or TaxIncome <= YearData(BracketIndex)("EndVal") Then
                    Tax += Format((TaxIncome - YearData(BracketIndex)("BeginVal")) * YearData(BracketIndex)("EffectiveVal"), "0")
                    Exit For
                Else
                    Tax += Format((YearData(BracketIndex)("EndVal") - YearData(BracketIndex)("BeginVal")) * YearData(BracketIndex)("EffectiveVal"), "0")
                End If
            Next
        End If
        Return Format(Tax, "0")
    End Function
    ''' <summary>
    ''' Returns the rate of the bracket holding the income. If the income passes every bracket's
    ''' end, it returns the last bracket's rate. Income of zero or less, or no brackets, gives 0.
    ''' </summary>
    Protected Function GetMarginalTaxRate(ByVal TaxIncome As Double, ByVal StateID As String) As Double
        Dim MarginalTaxRate As Double = 0
        Dim YearData As DataView = ParentParty.CaseManager.YearTaxBracket.GetYearTaxData(StateID, ParentParty.FillingStatusID)

        If TaxIncome > 0 Then
            For BracketIndex As Integer = 0 To YearData.Count - 1
                If YearData(BracketIndex)("EndVal") = 0 Or TaxIncome <= YearData(BracketIndex)("EndVal") Then
                    MarginalTaxRate = YearData(BracketIndex)("EffectiveVal")
                    Exit For
                Else
                    MarginalTaxRate = YearData(BracketIndex)("EffectiveVal")
                End If
            Next
        End If

        ' Rounded to two decimal places.
        Return Format(MarginalTaxRate, "0.00")
    End Function
#End Region
End Class
