' Binds two columns of sixteen non-taxable income entry controls to non-taxable income objects
' taken from a worksheet. The constructor stores the worksheet and a load mode. Each
' RefreshControl call re-reads the worksheet and chooses which income object feeds each column.
' Any mode other than Both also makes the second column read-only.
Namespace Controls
Public Class NonTaxableIncome
    Implements ICISControl

    ''' <summary>
    ''' Read again on every refresh, so a party or income object replaced on the worksheet after
    ''' construction is picked up on the next RefreshControl.
    ''' </summary>
    Private WithEvents WorksheetBO_ As ElbeZa.CIS.BO.Worksheet
    ''' <summary>
    ''' Feeds the _C controls: the custodial party in Both mode, otherwise the chosen party's other
    ''' dependent.
    ''' </summary>
    Private WithEvents Col1NonTaxableIncome_ As BO.NonTaxableIncome
    ''' <summary>
    ''' Feeds the _NC controls: the non-custodial party in Both mode, otherwise the chosen party's
    ''' own income.
    ''' </summary>
    Private WithEvents Col2NonTaxableIncome_ As BO.NonTaxableIncome

    ''' <summary>
    ''' The constructor always overwrites this default, and no other code here changes it, so the
    ''' mode stays fixed for the control's lifetime.
    ''' </summary>
    Private LoadFor_ As Controls.Income.LoadType = Income.LoadType.Both


    ''' <summary>
    ''' InitializeComponent must run first so the child controls exist, but nothing is mapped yet;
    ''' both column fields stay Nothing until RefreshControl is called.
    ''' </summary>
    Public Sub New(ByVal WorksheetBO As BO.Worksheet, ByVal LoadFor As Controls.Income.LoadType)
        InitializeComponent()
        WorksheetBO_ = WorksheetBO
        LoadFor_ = LoadFor
    End Sub

    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        Me.MapNonTaxableIncomeControls()
    End Sub

    Private Sub MapNonTaxableIncomeControls()

        ' With LoadFor = Custodial, for example, column 1 shows
        ' Custodial.OtherDependent.NonTaxableIncome and column 2 shows Custodial.NonTaxableIncome.
        Select Case LoadFor_
            Case Income.LoadType.Both
                Col1NonTaxableIncome_ = WorksheetBO_.Custodial.NonTaxableIncome
                Col2NonTaxableIncome_ = WorksheetBO_.NonCustodial.NonTaxableIncome
            Case Income.LoadType.Custodial
                With WorksheetBO_.Custodial
                    Col1NonTaxableIncome_ = .OtherDependent.NonTaxableIncome
                    Col2NonTaxableIncome_ = .NonTaxableIncome
                End With
            Case Income.LoadType.NonCustodial
                With WorksheetBO_.NonCustodial
                    Col1NonTaxableIncome_ = .OtherDependent.NonTaxableIncome
                    Col2NonTaxableIncome_ = .NonTaxableIncome
                End With
            ' Covers any LoadType value outside the three handled modes, so no column is left
            ' unbound.
            Case Else
                Throw New Exception("Unkown party type. Report this to Fabrikam Labs.")
        End Select

        ' Runs before mapping, and nothing in this class clears read-only again. Because the mode
        ' cannot change, every refresh outside Both mode keeps column 2 locked.
        If LoadFor_ <> GUI.Controls.Income.LoadType.Both Then Me.DisableNonCustodialControls()

        ' Each income category goes to the same control row in both blocks, so the two columns
        ' line up side by side. A category added to one block must also be added to the other, and
        ' to DisableNonCustodialControls.
        With Col1NonTaxableIncome_
            uccNonTax_Accident_C.MapScreenControls(.Accident_HealthInsProceeds)
            uccNonTax_BlackLung_C.MapScreenControls(.BlackLungBenefits)
            uccNonTax_ChildSup_C.MapScreenControls(.ChildSupPayments)
            uccNonTax_FedEmpComp_C.MapScreenControls(.FedEmpComp)
            uccNonTax_IntOnObligation_C.MapScreenControls(.InterestOnObligation)
            uccNonTax_ScholarshipGrants_C.MapScreenControls(.ScholarshipGrants)
            uccNonTax_VeteransBenefits_C.MapScreenControls(.VeteransBenefits)
            uccNonTax_WorkersComp_C.MapScreenControls(.WorkersBenefits)

            uccNonTax_LifeInsProceeds_C.MapScreenControls(.LifeInsProceeds)
            uccNonTax_RetPlans_C.MapScreenControls(.RetirementPlan)
            uccNonTax_PersInjury_C.MapScreenControls(.PersonalInjury)
            uccNonTax_DisabilityGrants_C.MapScreenControls(.DisabilityGrants)
            uccNonTax_IncomeTaxCredits_C.MapScreenControls(.IncomeTaxCredits)
            uccNonTax_CasualtyIns_C.MapScreenControls(.CasualtyInsurance)
            uccNonTax_Bonds_C.MapScreenControls(.TaxfreeBondsEarnings)
            uccNonTax_AllOtherIncome_C.MapScreenControls(.AllOtherNonTaxableIncome)
        End With

        With Col2NonTaxableIncome_
            uccNonTax_Accident_NC.MapScreenControls(.Accident_HealthInsProceeds)
            uccNonTax_BlackLung_NC.MapScreenControls(.BlackLungBenefits)
            uccNonTax_ChildSup_NC.MapScreenControls(.ChildSupPayments)
            uccNonTax_FedEmpComp_NC.MapScreenControls(.FedEmpComp)
            uccNonTax_IntOnObligation_NC.MapScreenControls(.InterestOnObligation)
            uccNonTax_ScholarshipGrants_NC.MapScreenControls(.ScholarshipGrants)
            uccNonTax_VeteransBenefits_NC.MapScreenControls(.VeteransBenefits)
            uccNonTax_WorkersComp_NC.MapScreenControls(.WorkersBenefits)

            uccNonTax_LifeInsProceeds_NC.MapScreenControls(.LifeInsProceeds)
            uccNonTax_RetPlans_NC.MapScreenControls(.RetirementPlan)
            uccNonTax_PersInjury_NC.MapScreenControls(.PersonalInjury)
            uccNonTax_DisabilityGrants_NC.MapScreenControls(.DisabilityGrants)
            uccNonTax_IncomeTaxCredits_NC.MapScreenControls(.IncomeTaxCredits)
            uccNonTax_CasualtyIns_NC.MapScreenControls(.CasualtyInsurance)
            uccNonTax_Bonds_NC.MapScreenControls(.TaxfreeBondsEarnings)
            uccNonTax_AllOtherIncome_NC.MapScreenControls(.AllOtherNonTaxableIncome)
        End With

    End Sub

    ''' <summary>
    ''' Locks exactly the sixteen _NC controls that the second With block maps, and in the same
    ''' order.
    ''' </summary>
    Private Sub DisableNonCustodialControls()
        uccNonTax_Accident_NC.SetReadOnly(True)
        uccNonTax_BlackLung_NC.SetReadOnly(True)
        uccNonTax_ChildSup_NC.SetReadOnly(True)
        uccNonTax_FedEmpComp_NC.SetReadOnly(True)
        uccNonTax_IntOnObligation_NC.SetReadOnly(True)
        uccNonTax_ScholarshipGrants_NC.SetReadOnly(True)
        uccNonTax_VeteransBenefits_NC.SetReadOnly(True)
        uccNonTax_WorkersComp_NC.SetReadOnly(True)

        uccNonTax_LifeInsProceeds_NC.SetReadOnly(True)
        uccNonTax_RetPlans_NC.SetReadOnly(True)
        uccNonTax_PersInjury_NC.SetReadOnly(True)
        uccNonTax_DisabilityGrants_NC.SetReadOnly(True)
        uccNonTax_IncomeTaxCredits_NC.SetReadOnly(True)
        uccNonTax_CasualtyIns_NC.SetReadOnly(True)
        uccNonTax_Bonds_NC.SetReadOnly(True)
        uccNonTax_AllOtherIncome_NC.SetReadOnly(True)
    End Sub
End Class
End Namespace
