' Shows and edits the plaintiff's and defendant's income on a spousal worksheet. The caller passes
' the worksheet in the constructor, and nothing is bound until RefreshControl runs
' MapScreenControls. That method reads both parties and their income objects from the worksheet.
' It hands each income category to a child control's own MapScreenControls and binds the subtotal,
' total, net-income and note boxes directly to business-object properties. Each direct binding is
' cleared before it is added again, so repeated refreshes replace bindings rather than stacking
' them.
#Region "Imports"

Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common
#End Region

Namespace Controls
Partial Public Class ucWsIncome
    Implements ISupportNYControl

#Region "Properties"
    ''' <summary>
    ''' Worksheet supplied at construction; it is the only source from which the party and income
    ''' fields below are filled.
    ''' </summary>
    Private WithEvents WorksheetBO_ As SpousalWS
    ''' <summary>
    ''' These four references are cached copies taken on each refresh, so they reflect the worksheet
    ''' only as of the last MapScreenControls call.
    ''' </summary>
    Private PlaintiffBO_ As Party
    Private DefendantBO_ As Party
    Private PlaintiffIncomeBO_ As SpouseIncome
    Private DefendantIncomeBO_ As SpouseIncome
#End Region

#Region "Methods and Functions"

    ''' <summary>
    ''' Only stores the worksheet; the screen stays unbound until RefreshControl is called.
    ''' </summary>
    Public Sub New(ByVal WorksheetBO As SpousalWS)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        WorksheetBO_ = WorksheetBO
    End Sub

    ''' <summary>
    ''' Interface entry point for the host screen; each call rebuilds every binding from the current
    ''' worksheet state.
    ''' </summary>
    Public Sub RefreshControl() Implements Common.ISupportNYControl.RefreshControl

        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()
        ' Parties and their income objects are read again on every refresh, so replaced objects on
        ' the worksheet get bound; a Nothing party or income here makes the member access that
        ' follows throw.
        PlaintiffBO_ = WorksheetBO_.Plaintiff
        DefendantBO_ = WorksheetBO_.Defendant
        PlaintiffIncomeBO_ = PlaintiffBO_.SpousalIncome
        DefendantIncomeBO_ = DefendantBO_.SpousalIncome

        ' Bind plaintiff's income values
        With PlaintiffIncomeBO_
            ' Each child control binds itself to the one income item it receives. Pairing is by
            ' this list, not by matching names: uccFormer_P gets SeverancePay and
            ' uccEnterainment_P gets ValueofInKindBenefits.
            uccSalaries_P.MapScreenControls(.Salaries_Wages_Commissions)
            uccInvestment_P.MapScreenControls(.Investment)
            uccDeferredComp_P.MapScreenControls(.DeferredCompensation)
            uccWorkersComp_P.MapScreenControls(.WorkersCompensation)
            uccDisabilityIns_P.MapScreenControls(.DisabilityInsuranceBenefits)
            uccUnEmpMent_P.MapScreenControls(.UnemploymentCompensation)
            uccSSBenefit_P.MapScreenControls(.SocialSecurityRetirement)
            uccVeterans_P.MapScreenControls(.Veterans)
            uccPension_P.MapScreenControls(.Pensions)
            uccFellowship_P.MapScreenControls(.Fellowship)
            uccAnnuity_P.MapScreenControls(.Annuities_Incometrusts)
            uccFormer_P.MapScreenControls(.SeverancePay)
            uccDepreciation_P.MapScreenControls(.Depreciation)
            uccEnterainment_P.MapScreenControls(.ValueofInKindBenefits)
            uccNIPA_P.MapScreenControls(.NonIncomeProducingAssets)
            uccEmpBenefit_P.MapScreenControls(.EmploymentBenefits)
            uccFringeBenefit_P.MapScreenControls(.FringeBenefits)
            uccFriendMoney_P.MapScreenControls(.FriendsOrRelativesMoney)
        End With

        ' Other source income
        With uneOtherSource_P
            ' Clearing is required because adding a second binding to the same "Text" property
            ' throws in Windows Forms, which would break a second RefreshControl.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffIncomeBO_, "OtherSourceIncome")
        End With

        ' Self employement
        With uneSelfEmp_P
            .DataBindings.Clear()
            ' Data member strings are resolved by name when bound, so they must match the business
            ' object's spelling exactly, including "SelfEmploment".
            .DataBindings.Add("Text", PlaintiffIncomeBO_, "SelfEmploment")
        End With

        ' Total mandatory
        With uneTotMand_P
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffIncomeBO_, "TotalMandatory")
        End With

        ' Total non-mandatory
        With uneTotNonMand_P
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffIncomeBO_, "TotalNonMandatory")
        End With

        ' Total Gross Income
        With uneGrossIncome_P
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffIncomeBO_, "Total")
        End With

        ' Net Income Total P
        With uneIncome_Total_P
            .DataBindings.Clear()
            ' Net income is bound to the party itself, not to its income object like the other
            ' totals.
            .DataBindings.Add("Text", PlaintiffBO_, "NetIncome")
        End With

        ' Bind defendant's income values
        With DefendantIncomeBO_
            ' The defendant block mirrors the plaintiff block control for control, so any change
            ' to one side must be repeated for the _D controls.
            uccSalaries_D.MapScreenControls(.Salaries_Wages_Commissions)
            uccInvestment_D.MapScreenControls(.Investment)
            uccDeferredComp_D.MapScreenControls(.DeferredCompensation)
            uccWorkersComp_D.MapScreenControls(.WorkersCompensation)
            uccDisabilityIns_D.MapScreenControls(.DisabilityInsuranceBenefits)
            uccUnEmpMent_D.MapScreenControls(.UnemploymentCompensation)
            uccSSBenefit_D.MapScreenControls(.SocialSecurityRetirement)
            uccVeterans_D.MapScreenControls(.Veterans)
            uccPension_D.MapScreenControls(.Pensions)
            uccFellowship_D.MapScreenControls(.Fellowship)
            uccAnnuity_D.MapScreenControls(.Annuities_Incometrusts)
            uccFormer_D.MapScreenControls(.SeverancePay)
            uccDepreciation_D.MapScreenControls(.Depreciation)
            uccEnterainment_D.MapScreenControls(.ValueofInKindBenefits)
            uccNIPA_D.MapScreenControls(.NonIncomeProducingAssets)
            uccEmpBenefit_D.MapScreenControls(.EmploymentBenefits)
            uccFringeBenefit_D.MapScreenControls(.FringeBenefits)
            uccFriendMoney_D.MapScreenControls(.FriendsOrRelativesMoney)
        End With

        ' Other source income
        With uneOtherSource_D
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantIncomeBO_, "OtherSourceIncome")
        End With

        ' Self employement
        With uneSelfEmp_D
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantIncomeBO_, "SelfEmploment")
        End With

        ' Total mandatory
        With uneTotMand_D
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantIncomeBO_, "TotalMandatory")
        End With

        ' Total non-mandatory
        With uneTotNonMand_D
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantIncomeBO_, "TotalNonMandatory")
        End With

        ' Total Gross Income
        With uneGrossIncome_D
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantIncomeBO_, "Total")
        End With

        ' Net Income Total D
        With uneIncome_Total_D
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantBO_, "NetIncome")
        End With

        ' Bind notes edit box
        With txtNotes
            .DataBindings.Clear()
            ' The note is bound to the worksheet, so both parties share a single note.
            .DataBindings.Add("Text", WorksheetBO_, "IncomeNote")
        End With
    End Sub

#End Region

End Class
End Namespace
