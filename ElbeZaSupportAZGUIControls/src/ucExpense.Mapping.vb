' Expense entry control that binds its fields to the current case's expense data. The constructor
' resolves the data provider and fills the cost-type combos, and RefreshControl rebinds every
' section each time it is called.
Partial Public Class ucExpense
    Inherits System.Windows.Forms.UserControl

#Region "Constrcutors"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The plugin lookup runs only when no data provider has been set yet.
        If (moDataProvider_ Is Nothing) Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), ElbeZa.SupportAZ.Data.IDataProvider)
        End If
        CaseManager_ = moDataProvider_.CaseManager
        FinancesExpenses_ = CaseManager_.FinancesExpense
        LoadCostTypeCombos()

    End Sub
#End Region

#Region "Public"

    Public Sub RefreshControl()
        MapScreenControls()

        SetImages()
    End Sub

#End Region

#Region "private"

#Region "MAP"
    Private Sub MapScreenControls()
        ' The case manager is read again here, so the bindings follow the current case rather than
        ' the one captured at construction.
        CaseManager_ = moDataProvider_.CaseManager
        FinancesExpenses_ = CaseManager_.FinancesExpense

        ''Notes
        With Me.txtNotes
            ' Clearing first is required, because adding a second binding to "Text" on repeated
            ' refreshes would throw.
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_, "Notes", False)
        End With

        ''Total Expenses
        With Me.uneExpenses_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_, "TotalExpenses", False)
        End With

        ' Each expense category binds its own controls to the same expense object.
        MapeHouseExpensesControl()
        MapeUtilitiesExpensesControl()
        MapeFoodExpensesControl()
        MapeClothingExpensesControl()
        MapeAutoMobileExpensesControl()
        MiscExpControl()


    End Sub
#End Region

#End Region

End Class
