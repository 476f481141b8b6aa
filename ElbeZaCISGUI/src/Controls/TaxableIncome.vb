' Shows a worksheet's taxable income as two columns of entry controls, grouped into FICA, state
' and federal amounts. The constructor only stores the worksheet and a load type, so nothing is
' bound until RefreshControl runs. RefreshControl picks which two TaxableIncome objects feed
' column one (the _C controls) and column two (the _NC controls), then hands each control one
' property of those objects. With a single party, the second column is locked and the import
' button hidden. The import button pulls income into the worksheet and then rebinds every control,
' even when the import fails.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.Data.DAO
Imports ElbeZa.CIS.Data.DAC
Imports ElbeZa.CIS.Data.DBFactory
Imports CIS2000 = ElbeZa.CIS.Utility.Utilities
Imports ElbeZa.Utility
Imports ElbeZa.Utility.Helper
Imports ElbeZa.CIS.Print
Imports ElbeZa.Plugin
Imports ElbeZa.Registrar
Imports ElbeZa.CIS.Common.AccessControl

Namespace Controls
Public Class TaxableIncome
    Implements GUI.ICISControl

#Region "Properties"

    ''' <summary>
    ''' Source of every binding. MapScreenControls dereferences it, so it must not be Nothing when
    ''' RefreshControl or the import button runs.
    ''' </summary>
    Private WithEvents WorksheetBO_ As Global.ElbeZa.CIS.BO.Worksheet
    ''' <summary>
    ''' Object behind the _C column; it is reassigned on every remap rather than kept from the first
    ''' load.
    ''' </summary>
    Private WithEvents Col1TaxableIncome_ As Global.ElbeZa.CIS.BO.TaxableIncome
    Private WithEvents Col2TaxableIncome_ As Global.ElbeZa.CIS.BO.TaxableIncome
    ''' <summary>
    ''' Decides which objects fill the two columns and whether the second column is locked; it is
    ''' fixed once the constructor has run.
    ''' </summary>
    Private LoadFor_ As Income.LoadType = Income.LoadType.Both

#End Region

#Region "Methods"

    ''' <summary>Creates the control for the given worksheet and party selection.</summary>
    Public Sub New(ByVal WorksheetBO As Global.ElbeZa.CIS.BO.Worksheet, ByVal LoadFor As Income.LoadType)

        ' The constructor binds nothing; the host must call RefreshControl before the controls
        ' show any amounts.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        WorksheetBO_ = WorksheetBO
        LoadFor_ = LoadFor

    End Sub

    ''' <summary>Responsible for initializing the control.</summary>
    ''' <remarks>This methods provides the starting point for the control.</remarks>
    Public Sub RefreshControl() Implements GUI.ICISControl.RefreshControl
        ' Calling this again rebinds all controls to the worksheet's current income objects.
        MapScreenControls()
    End Sub

    ''' <summary>Responsible for mapping business objects(s) to screen controls.</summary>
    Private Sub MapScreenControls()

        ' For example, LoadFor Both puts the custodial party in column one and the non-custodial
        ' party in column two; a single-party value shows that party's other dependent beside the
        ' party.
        Select Case LoadFor_

            Case Income.LoadType.Both

                Col1TaxableIncome_ = WorksheetBO_.Custodial.TaxableIncome
                Col2TaxableIncome_ = WorksheetBO_.NonCustodial.TaxableIncome

            ' Here the _NC controls show the custodial party's own income, so the _C and _NC
            ' suffixes name columns, not parties, in this branch.
            Case Income.LoadType.Custodial

                With WorksheetBO_.Custodial
                    Col1TaxableIncome_ = .OtherDependent.TaxableIncome
                    Col2TaxableIncome_ = .TaxableIncome
                End With

            Case Income.LoadType.NonCustodial

                With WorksheetBO_.NonCustodial
                    Col1TaxableIncome_ = .OtherDependent.TaxableIncome
                    Col2TaxableIncome_ = .TaxableIncome
                End With

            Case Else

                ' Any other load type stops here, before any control is bound or locked.
                Throw New Exception("Unkown party type. Report this to Northwind Support.")

        End Select

        'disable NC controls, if load type not both
        If LoadFor_ <> Income.LoadType.Both Then
            ' Only a single-party view makes the second column read-only, and no code here sets
            ' these controls back to editable; that holds because LoadFor_ never changes after
            ' construction.
            DisableNonCustodialControls()
            btnIncomeImportFromCIS.Visible = False
        End If


        ' These calls need both column fields assigned above. Each binds its own group of
        ' controls, so they do not depend on one another.
        MapFicaControls()
        MapStateControls()
        MapFedControls()

    End Sub

    Private Sub MapFicaControls()

        ' Each entry control takes one income property, which ties the _C control in each row to
        ' the column-one object chosen in MapScreenControls.
        With Col1TaxableIncome_.FicaIncome
            uccFica_Salaries_C.MapScreenControls(.Salaries)
            uccFica_Business_C.MapScreenControls(.Business)
            uccFica_Bonuses_C.MapScreenControls(.Bonuses)
            uccFica_Overtime_C.MapScreenControls(.Overtime)
            uccFica_ImputedIncome_C.MapScreenControls(.ImputedIncome)
        End With

        With Col2TaxableIncome_.FicaIncome
            uccFica_Salaries_NC.MapScreenControls(.Salaries)
            uccFica_Business_NC.MapScreenControls(.Business)
            uccFica_Bonuses_NC.MapScreenControls(.Bonuses)
            uccFica_Overtime_NC.MapScreenControls(.Overtime)
            uccFica_ImputedIncome_NC.MapScreenControls(.ImputedIncome)
        End With

    End Sub

    ''' <summary>
    ''' The sixteen state rows are bound the same way as the FICA rows: first column one, then
    ''' column two.
    ''' </summary>
    Private Sub MapStateControls()

        With Col1TaxableIncome_.StateIncome
            uccNJ_PropertyGains_C.MapScreenControls(.GainsFromProperty)
            uccNJ_Interests_C.MapScreenControls(.Interests)
            uccNJ_Rents_C.MapScreenControls(.Rents)
            uccNJ_Annuities_C.MapScreenControls(.Annuities)
            uccNJ_LifeIns_C.MapScreenControls(.LifeInsurance)
            uccNJ_RetirementPlans_C.MapScreenControls(.RetirementPlan)
            uccNJ_PersonalInjury_C.MapScreenControls(.PersonalInjury)
            uccNJ_DecedentInt_C.MapScreenControls(.InterestInDecedentsTrust)
            uccNJ_DisabilityGrants_C.MapScreenControls(.DisabilityGrants)
            uccNJ_ProfitSharing_C.MapScreenControls(.ProfitSharingPlans)
            uccNJ_NetGambling_C.MapScreenControls(.GamblingWinnings)
            uccNJ_CapitalAssets_C.MapScreenControls(.TradeCapitalAssets)
            uccNJ_IncomeTaxCredits_C.MapScreenControls(.TaxCredits)
            uccNJ_CashPayments_C.MapScreenControls(.UnreportedCashPayments)
            uccNJ_InKindBenefits_C.MapScreenControls(.InKindBenefits)
            uccNJ_AllOtherTaxableIncome_C.MapScreenControls(.AllOtherTaxableIncome)
        End With

        With Col2TaxableIncome_.StateIncome
            uccNJ_PropertyGains_NC.MapScreenControls(.GainsFromProperty)
            uccNJ_Interests_NC.MapScreenControls(.Interests)
            uccNJ_Rents_NC.MapScreenControls(.Rents)
            uccNJ_Annuities_NC.MapScreenControls(.Annuities)
            uccNJ_LifeIns_NC.MapScreenControls(.LifeInsurance)
            uccNJ_RetirementPlans_NC.MapScreenControls(.RetirementPlan)
            uccNJ_PersonalInjury_NC.MapScreenControls(.PersonalInjury)
            uccNJ_DecedentInt_NC.MapScreenControls(.InterestInDecedentsTrust)
            uccNJ_DisabilityGrants_NC.MapScreenControls(.DisabilityGrants)
            uccNJ_ProfitSharing_NC.MapScreenControls(.ProfitSharingPlans)
            uccNJ_NetGambling_NC.MapScreenControls(.GamblingWinnings)
            uccNJ_CapitalAssets_NC.MapScreenControls(.TradeCapitalAssets)
            uccNJ_IncomeTaxCredits_NC.MapScreenControls(.TaxCredits)
            uccNJ_CashPayments_NC.MapScreenControls(.UnreportedCashPayments)
            uccNJ_InKindBenefits_NC.MapScreenControls(.InKindBenefits)
            uccNJ_AllOtherTaxableIncome_NC.MapScreenControls(.AllOtherTaxableIncome)
        End With

    End Sub

    ''' <summary>
    ''' The federal group binds six rows per column, including the all-other row, which takes the
    ''' non-taxable total.
    ''' </summary>
    Private Sub MapFedControls()

        With Col1TaxableIncome_.FedIncome
            uccFed_SocialSecRetirement_C.MapScreenControls(.SocialSecRetirement)
            uccFed_SocialSecDisability_C.MapScreenControls(.SocialSecDisability)
            uccFed_RailroadBenefits_C.MapScreenControls(.RailroadBenefits)
            uccFed_UnEmploymentComp_C.MapScreenControls(.UnEmploymentComp)
            uccFed_WorkersComp_C.MapScreenControls(.WorkersComp)
            uccFed_AllOtherIncome_C.MapScreenControls(.AllOtherNonTaxableIncome)
        End With

        With Col2TaxableIncome_.FedIncome
            uccFed_SocialSecRetirement_NC.MapScreenControls(.SocialSecRetirement)
            uccFed_SocialSecDisability_NC.MapScreenControls(.SocialSecDisability)
            uccFed_RailroadBenefits_NC.MapScreenControls(.RailroadBenefits)
            uccFed_UnEmploymentComp_NC.MapScreenControls(.UnEmploymentComp)
            uccFed_WorkersComp_NC.MapScreenControls(.WorkersComp)
            uccFed_AllOtherIncome_NC.MapScreenControls(.AllOtherNonTaxableIncome)
        End With


    End Sub

    Private Sub btnIncomeImportFromCIS_Click(sender As Object, e As EventArgs) Handles btnIncomeImportFromCIS.Click
        Try
            ' A failed import is reported in a message box rather than passed on to the caller.
            WorksheetBO_.ImportIncomeFromCIS()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Rebinding runs after success or failure. Because it reads the column objects afresh
            ' from the worksheet, the controls follow any income objects the import put in place.
            MapScreenControls()
        End Try
    End Sub
    ''' <summary>
    ''' Locks the twenty-seven second-column controls, the same set MapFicaControls,
    ''' MapStateControls and MapFedControls bind to column two.
    ''' </summary>
    Private Sub DisableNonCustodialControls()
        '' FICA Tax
        uccFica_Salaries_NC.SetReadOnly(True)
        uccFica_Business_NC.SetReadOnly(True)
        uccFica_Bonuses_NC.SetReadOnly(True)
        uccFica_Overtime_NC.SetReadOnly(True)
        uccFica_ImputedIncome_NC.SetReadOnly(True)

        ' New Jersey Taxable Income
        uccNJ_PropertyGains_NC.SetReadOnly(True)
        uccNJ_Interests_NC.SetReadOnly(True)
        uccNJ_Rents_NC.SetReadOnly(True)
        uccNJ_Annuities_NC.SetReadOnly(True)
        uccNJ_LifeIns_NC.SetReadOnly(True)
        uccNJ_RetirementPlans_NC.SetReadOnly(True)
        uccNJ_PersonalInjury_NC.SetReadOnly(True)
        uccNJ_DecedentInt_NC.SetReadOnly(True)
        uccNJ_DisabilityGrants_NC.SetReadOnly(True)
        uccNJ_ProfitSharing_NC.SetReadOnly(True)
        uccNJ_NetGambling_NC.SetReadOnly(True)
        uccNJ_CapitalAssets_NC.SetReadOnly(True)
        uccNJ_IncomeTaxCredits_NC.SetReadOnly(True)
        uccNJ_CashPayments_NC.SetReadOnly(True)
        uccNJ_InKindBenefits_NC.SetReadOnly(True)
        uccNJ_AllOtherTaxableIncome_NC.SetReadOnly(True)

        '' Federal Income
        uccFed_SocialSecRetirement_NC.SetReadOnly(True)
        uccFed_SocialSecDisability_NC.SetReadOnly(True)
        uccFed_RailroadBenefits_NC.SetReadOnly(True)
        uccFed_UnEmploymentComp_NC.SetReadOnly(True)
        uccFed_WorkersComp_NC.SetReadOnly(True)
        uccFed_AllOtherIncome_NC.SetReadOnly(True)
    End Sub

#End Region

End Class
End Namespace
