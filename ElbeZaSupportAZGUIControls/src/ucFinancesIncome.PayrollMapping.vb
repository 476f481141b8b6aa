' Binds the finances income screen to the current case's income business objects, with payroll,
' deduction, other income, business and total fields. The constructor resolves the data provider
' and fills the pay period, pay rate and state lists once. RefreshControl rebinds every field to
' the objects the provider's CaseManager holds at call time. Each mapping clears old bindings
' before adding new ones, so it can be called again for another case.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Common
Imports ElbeZa.SupportAZ.Data
Imports Infragistics.Win

Partial Public Class ucFinancesIncome
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' These are declared WithEvents so handler methods can attach to them with a Handles clause.
    ''' </summary>
    Private WithEvents uneNuberOfShares As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneOutStandingShares As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents dtDateOfIncorporation_CurCheckBinder As System.Windows.Forms.Binding

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If moDataProvider_ Is Nothing Then
            ' The provider is looked up by name only while the field is Nothing, so an existing
            ' provider is kept; the three list loaders below need it set.
            moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
        End If
        ' The lists are loaded before any SelectedValue binding happens in RefreshControl, so a
        ' bound ID can be matched against ValueMember.
        Call LoadPayPeriodCombo()
        Call LoadPayRate()
        Call LoadStateCombo()
    End Sub

    ''' <summary>
    ''' Call this after the provider's case changes, because binding reads CaseManager at the moment
    ''' of the call.
    ''' </summary>
    Public Sub RefreshControl()
        Call MapScreenControls()
        Call SetImages()
    End Sub

#Region "Load Combo Boxes"
    Private Sub LoadPayPeriodCombo()
        ' The table is cached in the field, so the provider is queried only once per control.
        If PayPeriodDT_ Is Nothing Then
            PayPeriodDT_ = moDataProvider_.GetPayPeriodList
            ' If the provider returns Nothing, the combo stays unbound and the field stays
            ' Nothing, so a later call would query again.
            If PayPeriodDT_ Is Nothing = False Then
                With cboPayPeriod
                    .DataSource = PayPeriodDT_
                    .DisplayMember = "Description"
                    .ValueMember = "PayPeriodID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadStateCombo()
        If StateDT_ Is Nothing Then
            StateDT_ = moDataProvider_.GetStateList
            If StateDT_ Is Nothing = False Then
                With Me.cboState
                    .DataSource = StateDT_
                    .DisplayMember = "Description"
                    .ValueMember = "StateID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadPayRate()
        If PayRateDT_ Is Nothing Then
            PayRateDT_ = moDataProvider_.GetPayRateType
            If PayRateDT_ Is Nothing = False Then
                With cboPayRate
                    .DataSource = PayRateDT_
                    .DisplayMember = "Description"
                    .ValueMember = "PayRateID"
                End With
            End If
        End If
    End Sub
#End Region

    Private Sub MapScreenControls()
        'This sub maps the screen controls to the BO properties.
        CaseManager_ = moDataProvider_.CaseManager
        ' These fields must be set before the section mappers run, because those mappers bind to
        ' them rather than to CaseManager.
        FinancesIncomeBO_ = CaseManager_.FinancesIncome
        PayrollAndDedBO_ = CaseManager_.FinancesIncome.PayrollIncome
        OtherIncomeBO_ = CaseManager_.FinancesIncome.OtherIncome
        BusinessInfoBO_ = CaseManager_.FinancesIncome.BusinessIncome

        With txtInternalNotes
            ' Each control is cleared before Add because WinForms throws when the same property is
            ' bound twice; without it, a second RefreshControl would fail.
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesIncomeBO_, "Notes", False)
        End With

        'Map Payroll & Other (Deductions) section----------------------------------------------------------------------
        MapPayrollAndDedCtrls()

        'Map Other Income section --------------------------------------------------------------------------------------
        MapOtherIncomeCtrls()

        'Map Business info section ------------------------------------------------------------------------------------
        MapBusinessInfoCtrls()

        'Map Totals ----------------------------------------------------------------------------------------------------
        With uneTotalMonthlyIncome
            .DataBindings.Clear()
            ' OnPropertyChanged pushes editor changes to the object right away rather than waiting
            ' for validation when focus leaves.
            .DataBindings.Add("Text", FinancesIncomeBO_, "TotalMonthlyIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

#Region "Map Payroll & Other Screen Controls"
    Private Sub MapPayrollAndDedCtrls()
        'Combo boxes
        With cboPayPeriod
            .DataBindings.Clear()
            ' The bound PayPeriod value is matched against the PayPeriodID column, so a value
            ' missing from the list leaves no item selected.
            .DataBindings.Add("SelectedValue", PayrollAndDedBO_, "PayPeriod")
        End With
        With cboPayRate
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", PayrollAndDedBO_, "PayRateType")
        End With

        With PayrollAndDedBO_
            'Income text boxes
            ucGrossPerPayPeriod.MapScreenControls(.GrossPayPerPeriod)
            ucaRateOfPay.MapScreenControls(.RateOfPay)

            'Deduction Text Boxes
            ucFedWitholding.MapScreenControls(.FedWithholding)
            ucFICA.MapScreenControls(.FICA)
            ucLocalWageTax.MapScreenControls(.LocalWageTax)
            ucStateIncTax.MapScreenControls(.StateIncomeTax)
            ucMandRetirement.MapScreenControls(.MandatoryRet)
            ucUnionDues.MapScreenControls(.UnionDues)
            ucHealthIns.MapScreenControls(.HealthIns)

            ucPI_Other1.MapScreenControls(.Other1_Amt) 'Other text box 1
            ucPI_Other2.MapScreenControls(.Other2_Amt) 'Other text box 2
            ucPI_Other3.MapScreenControls(.Other3_Amt) 'Other text box 3
            ucPI_Other4.MapScreenControls(.Other4_Amt) 'Other text box 4
        End With

        ' Description boxes 1 to 4 pair with the Other1_Amt to Other4_Amt amounts mapped above.
        With txtPI_Other1
            .DataBindings.Clear()
            .DataBindings.Add("Text", PayrollAndDedBO_, "Other1_Desc")
        End With
        With txtPI_Other2
            .DataBindings.Clear()
            .DataBindings.Add("Text", PayrollAndDedBO_, "Other2_Desc")
        End With
        With txtPI_Other3
            .DataBindings.Clear()
            .DataBindings.Add("Text", PayrollAndDedBO_, "Other3_Desc")
        End With
        With txtPI_Other4
            .DataBindings.Clear()
            .DataBindings.Add("Text", PayrollAndDedBO_, "Other4_Desc")
        End With

        'Totals
        With uneTotalDeductions
            .DataBindings.Clear()
            ' These totals are read back from the payroll object itself, so the figures shown are
            ' whatever that object computes from the bound amounts.
            .DataBindings.Add("Text", PayrollAndDedBO_, "TotalDeductions", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneNetPayPerPeriod
            .DataBindings.Clear()
            .DataBindings.Add("Text", PayrollAndDedBO_, "NetPayPerPayPeriod", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uneNetMonthlyPay
            .DataBindings.Clear()
            .DataBindings.Add("Text", PayrollAndDedBO_, "NetMonthlyPay", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub
#End Region
End Class
