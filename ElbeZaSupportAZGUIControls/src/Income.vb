' A Windows Forms user control that shows the income categories of a worksheet's two parties side
' by side in two columns of child controls. It takes its worksheet in the constructor. Nothing is
' shown until RefreshControl runs, either directly or by setting IsControlActive to True. Each
' refresh reads the Husband and Wife income objects from the worksheet and passes each category to
' its matching child control.
Imports ElbeZa.SupportAZ.BO

Public Class Income
    Implements ISupportAZControl

    ''' <summary>
    ''' Starts False, so no mapping happens until the control is activated.
    ''' </summary>
    Private IsControlActive_ As Boolean = False

    Private WithEvents WorksheetBO_ As Worksheet

    Private WithEvents Col1IncomeBO_ As ElbeZa.SupportAZ.BO.Income
    Private WithEvents Col2IncomeBO_ As ElbeZa.SupportAZ.BO.Income

    Public Sub New(ByVal WorksheetBO As Worksheet)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The worksheet is kept without checks, but every refresh reads its Husband and Wife, so
        ' all three must be set before the first refresh.
        WorksheetBO_ = WorksheetBO
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Property IsControlActive() As Boolean
        Get
            Return IsControlActive_
        End Get

        Set(ByVal value As Boolean)

            ' The flag is stored before refreshing, so RefreshControl already sees it as True;
            ' setting True again re-maps the screen, while setting False leaves it unchanged.
            IsControlActive_ = value
            If IsControlActive_ Then

                'RefreshForm
                RefreshControl()
            End If
        End Set

    End Property

    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl

        ' Refreshing always means a full re-map of both columns.
        MapScreenControls()

    End Sub

    Private Sub MapScreenControls()

        ' Both references are read again on each refresh, so replacing Husband or Wife on the
        ' worksheet shows up at the next refresh.
        Col1IncomeBO_ = WorksheetBO_.Husband.Income
        Col2IncomeBO_ = WorksheetBO_.Wife.Income

        ' Each of the eighteen categories goes to its own child control with the _F suffix, which
        ' maps its screen values from that object.
        With Col1IncomeBO_

            '-------Map screen values to Col1
            uccSalaries_F.MapScreenControls(.Salaries_Wages_Commissions)
            uccBusiness_F.MapScreenControls(.BusinessSelfemployment)
            uccBonuses_F.MapScreenControls(.Bonuses_Royalties)
            uccCapitalGain_F.MapScreenControls(.CapitalGains)
            uccInterest_F.MapScreenControls(.Interest_Dividends)
            uccRents_F.MapScreenControls(.Rents)
            uccSeverance_F.MapScreenControls(.SeverancePay)
            uccPension_F.MapScreenControls(.Pensions)
            uccTrust_F.MapScreenControls(.Annuities_Incometrusts)
            uccSSRetire_F.MapScreenControls(.SocialSecurityRetirement)
            uccSSDisability_F.MapScreenControls(.SocialSecurityDisability)
            uccWorkersComp_F.MapScreenControls(.WorkersCompensation)
            uccUnEmpMent_F.MapScreenControls(.UnemploymentCompensation)
            uccDisabilityIns_F.MapScreenControls(.DisabilityInsuranceBenefits)
            uccGifts_F.MapScreenControls(.Gifts_Recurring)
            uccCash_F.MapScreenControls(.UnreportedCashPayments)
            uccInKindBenfit_F.MapScreenControls(.ValueofInKindBenefits)
            uccOtherIncome_F.MapScreenControls(.AllOtherRecurringIncome)

        End With

        ' Same eighteen categories, in the same order, go to the _M controls, so a new category
        ' must be added to both blocks.
        With Col2IncomeBO_

            '-------Map screen values to Col2
            uccSalaries_M.MapScreenControls(.Salaries_Wages_Commissions)
            uccBusiness_M.MapScreenControls(.BusinessSelfemployment)
            uccBonuses_M.MapScreenControls(.Bonuses_Royalties)
            uccCapitalGain_M.MapScreenControls(.CapitalGains)
            uccInterest_M.MapScreenControls(.Interest_Dividends)
            uccRents_M.MapScreenControls(.Rents)
            uccSeverance_M.MapScreenControls(.SeverancePay)
            uccPension_M.MapScreenControls(.Pensions)
            uccTrust_M.MapScreenControls(.Annuities_Incometrusts)
            uccSSRetire_M.MapScreenControls(.SocialSecurityRetirement)
            uccSSDisability_M.MapScreenControls(.SocialSecurityDisability)
            uccWorkersComp_M.MapScreenControls(.WorkersCompensation)
            uccUnEmpMent_M.MapScreenControls(.UnemploymentCompensation)
            uccDisabilityIns_M.MapScreenControls(.DisabilityInsuranceBenefits)
            uccGifts_M.MapScreenControls(.Gifts_Recurring)
            uccCash_M.MapScreenControls(.UnreportedCashPayments)
            uccInKindBenfit_M.MapScreenControls(.ValueofInKindBenefits)
            uccOtherIncome_M.MapScreenControls(.AllOtherRecurringIncome)

        End With

    End Sub

End Class
