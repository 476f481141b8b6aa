''' <summary>
''' Keeps one party's child care inputs (children in care, care cost) and the deductions that lower
''' that party's income, and derives the child care tax credit and the net yearly and weekly care
''' cost from them. AGI starts from the parent party's figures and subtracts the deductions.
''' TaxCredit passes the care cost, AGI and child count to the case manager's data provider, and the
''' net costs subtract that credit. Each amount object's AmountChanged is relayed as DataChanged and
''' UserNeedRefresh, except while the manager is loading data. SaveData writes the inputs as XML,
''' and the default GetFieldData property serves formatted values by field key.
''' </summary>
Public Class ChildCare

#Region " Element Node Constants "

    ''' <summary>
    ''' Field keys accepted by GetFieldData; each one selects a single stored or derived value.
    ''' </summary>
    Const Yearly_CC_AGI As String = "CCAGIYr"
    Const CC_ChildNum As String = "NumChildCC"
    Const Yearly_CCC As String = "CCCYr"
    Const Max_Fed_CC_TaxCr As String = "MaxFedCCTaxCr"
    Const CCTableAppliedVal As String = "CCTableVal"
    Const CC_TaxCreditYear As String = "TaxCrYr"
    Const CC_CCExpenseYear As String = "NetCCExpYr"
    Const Net_CCC As String = "NetCCC"
    Const Move_Exp As String = "MoveExp"
    Const IRA_Contrib As String = "IRA"
    Const WithdrawalPenalty As String = "Penalty"
    Const SelfEmpHIC As String = "SelfEmpHIC"

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Shared case manager: it supplies the XML writer, the data provider and the LoadingData flag
    ''' that silences change events.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Parent party whose yearly income and half self-employment tax start the AGI calculation.
    ''' </summary>
    Private ParentBO_ As Party

    ' Child Care Expense Line Items
    Friend Event DataChanged()
    ''' <summary>
    ''' Raised with no sender or arguments so that pages showing amounts derived from these inputs
    ''' can redraw.
    ''' </summary>
    Public Event UserNeedRefresh As EventHandler

    ''' <summary>
    ''' Declared WithEvents so that OnAmountChanged receives each input's AmountChanged.
    ''' </summary>
    Private WithEvents NumOfChildrenInChildCare_ As CISNumericAmount
    Private WithEvents MovingExpense_ As CISCalcAmount
    Private WithEvents IRAContributions_ As CISCalcAmount
    Private WithEvents Penalty_ As CISCalcAmount
    Private WithEvents SelfEmpInsCost_ As CISCalcAmount
    Private WithEvents ChildCareCost_ As CISCalcAmount

#End Region

#Region " Constructors "

    Public Sub New(ByVal Manager As CaseManager, ByVal ParentBO As Party)
        Manager_ = Manager
        ParentBO_ = ParentBO

        ' All six amount objects are built here and never replaced, so the read-only properties
        ' below never return Nothing.
        NumOfChildrenInChildCare_ = New CISNumericAmount(Manager_)
        MovingExpense_ = New CISCalcAmount(Manager_)
        IRAContributions_ = New CISCalcAmount(Manager_)
        Penalty_ = New CISCalcAmount(Manager_)
        SelfEmpInsCost_ = New CISCalcAmount(Manager_)
        ChildCareCost_ = New CISCalcAmount(Manager_)
    End Sub

#End Region

#Region " Public Properties "

    Public ReadOnly Property NumOfChildrenInChildCare() As CISNumericAmount
        Get
            Return NumOfChildrenInChildCare_
        End Get
    End Property

    Public ReadOnly Property MovingExpense() As CISCalcAmount
        Get
            Return MovingExpense_
        End Get
    End Property

    Public ReadOnly Property IRAContributions() As CISCalcAmount
        Get
            Return IRAContributions_
        End Get
    End Property

    Public ReadOnly Property Penalty() As CISCalcAmount
        Get
            Return Penalty_
        End Get
    End Property

    Public ReadOnly Property SelfEmpInsCost() As CISCalcAmount
        Get
            Return SelfEmpInsCost_
        End Get
    End Property

    Public ReadOnly Property ChildCareCost() As CISCalcAmount
        Get
            Return ChildCareCost_
        End Get
    End Property

    ''' <summary>
    ''' Recomputed on every read; nothing is cached, so a change to the parent's income or to any
    ''' deduction shows up at once.
    ''' </summary>
    Public ReadOnly Property AGI() As Integer
        Get
            Dim Temp As Integer = 0

            ' Example: 50000 income - 2000 half SE tax - 1000 moving - 3000 IRA - 0 penalty - 1500
            ' insurance = 42500. CInt rounds any fraction to a whole number.
            Temp = CInt(ParentBO_.YearlyAdjustedGrossTaxableIncome _
                       - ParentBO_.YearlyHalfSelfEmploymentTax _
                       - MovingExpense_.GetAmount _
                       - IRAContributions_.GetAmount _
                       - Penalty_.GetAmount _
                       - SelfEmpInsCost_.GetAmount)

            Return Temp
        End Get
    End Property

    ''' <summary>
    ''' Each read calls the data provider again, which also recomputes AGI.
    ''' </summary>
    Public ReadOnly Property TaxCredit() As Integer
        Get
            Dim Result As Integer = 0

            ' The care cost is rounded to an Integer before the lookup; AGI and the child count go
            ' in as they are.
            Result = Manager_.DataProvider.GetCCTaxCredit(CInt(ChildCareCost.GetAmount), AGI, NumOfChildrenInChildCare.GetAmount)

            Return Result
        End Get
    End Property

    ''' <summary>
    ''' Example: a care cost of 5000 with a credit of 1200 gives 3800.
    ''' </summary>
    Public ReadOnly Property NetAnnualCareCost() As Integer
        Get
            Return CInt(ChildCareCost.GetAmount - TaxCredit)
        End Get
    End Property

    Public ReadOnly Property NetWeeklyCareCost() As Integer
        Get
            ' Formatting with "0" rounds the quotient to whole dollars before CInt parses it back,
            ' so a quotient of 73.08 becomes 73.
            Return CInt(Format((NetAnnualCareCost / VersionDataProvider.WEEKS_PER_YEAR), "0"))
        End Get
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Copies every input from another instance: the child count as a raw Amount, the other amounts
    ''' through their own ImportData.
    ''' </summary>
    Public Sub ImportData(ByVal ChildCareBO As ChildCare)
        With ChildCareBO
            NumOfChildrenInChildCare.Amount = .NumOfChildrenInChildCare.Amount
            MovingExpense.ImportData(.MovingExpense)
            IRAContributions.ImportData(.IRAContributions)
            Penalty.ImportData(.Penalty)
            SelfEmpInsCost.ImportData(.SelfEmpInsCost)
            ChildCareCost.ImportData(.ChildCareCost)
        End With
    End Sub

    ''' <summary>
    ''' Writes one element named by the caller, with the child count written while the start element
    ''' is still open and each other amount inside it.
    ''' </summary>
    Public Sub SaveData(ByVal CompName As String)
        With Manager_.TextWriter
            .WriteStartElement(CompName)
            NumOfChildrenInChildCare.SaveAttribute("num_children")
            MovingExpense_.SaveCompElement("moving_Expense")
            IRAContributions.SaveCompElement("ira_contributions")
            Penalty_.SaveCompElement("penalty")
            SelfEmpInsCost_.SaveCompElement("self_emp_health_ins_cost")
            ChildCareCost_.SaveCompElement("child_care_cost")
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Unknown keys fall through the Select and return Nothing. Money values use the
    ''' "$#,##0;($-#,##0)" pattern, whose second section formats negatives, and pass through
    ''' ZeroAmountToBlank.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim data As String = Nothing
            Select Case FieldName
                Case CC_ChildNum
                    data = NumOfChildrenInChildCare.GetSaveAmount
                Case Yearly_CC_AGI
                    data = ZeroAmountToBlank(AGI, "$#,##0;($-#,##0)")
                Case Yearly_CCC
                    data = ZeroAmountToBlank(ChildCareCost.GetAmount, "$#,##0;($-#,##0)")
                Case Max_Fed_CC_TaxCr

                    ' Indexes the data provider's default member with the same three inputs that
                    ' TaxCredit uses.
                    data = ZeroAmountToBlank(Manager_.DataProvider( _
                    CInt(ChildCareCost.GetAmount), _
                   AGI, NumOfChildrenInChildCare.GetAmount), _
                    "$#,##0;($-#,##0)")


                ' Returned without money formatting, unlike the other derived values.
                Case CCTableAppliedVal
                    data = Manager_.DataProvider.ChildCreditTableAppliedValue( _
                        CInt(ChildCareCost.GetAmount), _
                        AGI, NumOfChildrenInChildCare.GetAmount)

                Case CC_TaxCreditYear
                    data = ZeroAmountToBlank(TaxCredit, "$#,##0;($-#,##0)")
                Case CC_CCExpenseYear
                    data = ZeroAmountToBlank(NetAnnualCareCost, "$#,##0;($-#,##0)")
                Case Net_CCC
                    data = ZeroAmountToBlank(NetWeeklyCareCost, "$#,##0;($-#,##0)")
                Case Move_Exp
                    data = ZeroAmountToBlank(MovingExpense.GetAmount, "$#,##0;($-#,##0)")
                Case IRA_Contrib
                    data = ZeroAmountToBlank(IRAContributions.GetAmount, "$#,##0;($-#,##0)")
                Case WithdrawalPenalty
                    data = ZeroAmountToBlank(Penalty.GetAmount, "$#,##0;($-#,##0)")
                Case SelfEmpHIC
                    data = ZeroAmountToBlank(SelfEmpInsCost.GetAmount, "$#,##0;($-#,##0)")
            End Select
            Return data
        End Get
    End Property

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' A single handler serves all six inputs, so any edit to any of them raises the same pair of
    ''' events.
    ''' </summary>
    Private Sub OnAmountChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles NumOfChildrenInChildCare_.AmountChanged, _
                MovingExpense_.AmountChanged, _
                IRAContributions_.AmountChanged, _
                Penalty_.AmountChanged, _
                SelfEmpInsCost_.AmountChanged, _
                ChildCareCost_.AmountChanged

        ' Skipped during bulk loads so that ImportData and file loading neither flag changes nor
        ' trigger repeated page refreshes.
        If Not Manager_.LoadingData Then
            RaiseEvent DataChanged()
            RaiseEvent UserNeedRefresh(Nothing, Nothing)  ' Need to refresh display page since certain obligation amounts are calculated from other page.
        End If
    End Sub

#End Region

End Class
