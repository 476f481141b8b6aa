' Holds sixteen state income amounts, each a CISCalcAmount built with the same case manager. Total
' adds all sixteen on every read, and ImportData copies another instance into them pair by pair.
' SaveData writes them as children of one njTax element through the manager's TextWriter. Every
' amount's AmountChanged event funnels into a single StateIncomeChanged event, which the owning
' object listens to.
Imports ElbeZa.CIS.Common.Utility.PublicClasses
Imports ElbeZa.CIS.Common.Utility.Enumerations

Public Class StateIncome
    Implements IWorkSheetsXML

#Region "Members and constructors"
    ''' <summary>
    ''' Passed to every amount, supplies the XML writer for SaveData and receives the dirty flag;
    ''' SaveData reads it without a Nothing check, so it must be set before saving.
    ''' </summary>
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Declared WithEvents so OnIncomeChanged can handle AmountChanged. A new amount must be added
    ''' to the constructor, Total, ImportData, SaveData and the Handles list, or it will be missed
    ''' in sums, copies, output or change notifications.
    ''' </summary>
    Private WithEvents GainsFromProperty_ As CISCalcAmount
    Private WithEvents Interests_ As CISCalcAmount
    Private WithEvents Rents_ As CISCalcAmount
    Private WithEvents Annuities_ As CISCalcAmount
    Private WithEvents LifeInsurance_ As CISCalcAmount
    Private WithEvents RetirementPlan_ As CISCalcAmount
    Private WithEvents PersonalInjury_ As CISCalcAmount
    Private WithEvents InterestInDecedentsTrust_ As CISCalcAmount
    Private WithEvents DisabilityGrants_ As CISCalcAmount
    Private WithEvents ProfitSharingPlans_ As CISCalcAmount
    Private WithEvents GamblingWinnings_ As CISCalcAmount
    Private WithEvents TradeCapitalAssets_ As CISCalcAmount
    Private WithEvents TaxCredits_ As CISCalcAmount
    Private WithEvents UnreportedCashPayments_ As CISCalcAmount
    Private WithEvents InKindBenefits_ As CISCalcAmount
    Private WithEvents AllOtherTaxableIncome_ As CISCalcAmount

    ''' <summary>
    ''' Assigning each WithEvents field here connects its AmountChanged to OnIncomeChanged, so an
    ''' amount created anywhere else would not notify this object.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        GainsFromProperty_ = New CISCalcAmount(Manager_)
        Interests_ = New CISCalcAmount(Manager_)
        Rents_ = New CISCalcAmount(Manager_)
        Annuities_ = New CISCalcAmount(Manager_)
        LifeInsurance_ = New CISCalcAmount(Manager_)
        RetirementPlan_ = New CISCalcAmount(Manager_)
        PersonalInjury_ = New CISCalcAmount(Manager_)
        InterestInDecedentsTrust_ = New CISCalcAmount(Manager_)
        DisabilityGrants_ = New CISCalcAmount(Manager_)
        ProfitSharingPlans_ = New CISCalcAmount(Manager_)
        GamblingWinnings_ = New CISCalcAmount(Manager_)
        TradeCapitalAssets_ = New CISCalcAmount(Manager_)
        TaxCredits_ = New CISCalcAmount(Manager_)
        UnreportedCashPayments_ = New CISCalcAmount(Manager_)
        InKindBenefits_ = New CISCalcAmount(Manager_)
        AllOtherTaxableIncome_ = New CISCalcAmount(Manager_)
    End Sub

    ''' <summary>
    ''' Forwards the flag to the manager and does nothing when no manager was given.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Manager_ IsNot Nothing Then Manager_.MarkDirty = Value
        End Set
    End Property
#End Region

#Region "Properties"
    ''' <summary>
    ''' Each property returns the live instance rather than a copy, so callers that change an amount
    ''' through it still raise the change event.
    ''' </summary>
    Public ReadOnly Property GainsFromProperty() As CISCalcAmount
        Get
            Return GainsFromProperty_
        End Get
    End Property
    Public ReadOnly Property Interests() As CISCalcAmount
        Get
            Return Interests_
        End Get
    End Property
    Public ReadOnly Property Rents() As CISCalcAmount
        Get
            Return Rents_
        End Get
    End Property
    Public ReadOnly Property Annuities() As CISCalcAmount
        Get
            Return Annuities_
        End Get
    End Property
    Public ReadOnly Property LifeInsurance() As CISCalcAmount
        Get
            Return LifeInsurance_
        End Get
    End Property
    Public ReadOnly Property RetirementPlan() As CISCalcAmount
        Get
            Return RetirementPlan_
        End Get
    End Property
    Public ReadOnly Property PersonalInjury() As CISCalcAmount
        Get
            Return PersonalInjury_
        End Get
    End Property
    Public ReadOnly Property InterestInDecedentsTrust() As CISCalcAmount
        Get
            Return InterestInDecedentsTrust_
        End Get
    End Property
    Public ReadOnly Property DisabilityGrants() As CISCalcAmount
        Get
            Return DisabilityGrants_
        End Get
    End Property
    Public ReadOnly Property ProfitSharingPlans() As CISCalcAmount
        Get
            Return ProfitSharingPlans_
        End Get
    End Property
    Public ReadOnly Property GamblingWinnings() As CISCalcAmount
        Get
            Return GamblingWinnings_
        End Get
    End Property
    Public ReadOnly Property TradeCapitalAssets() As CISCalcAmount
        Get
            Return TradeCapitalAssets_
        End Get
    End Property
    Public ReadOnly Property TaxCredits() As CISCalcAmount
        Get
            Return TaxCredits_
        End Get
    End Property
    Public ReadOnly Property UnreportedCashPayments() As CISCalcAmount
        Get
            Return UnreportedCashPayments_
        End Get
    End Property
    Public ReadOnly Property InKindBenefits() As CISCalcAmount
        Get
            Return InKindBenefits_
        End Get
    End Property
    Public ReadOnly Property AllOtherTaxableIncome() As CISCalcAmount
        Get
            Return AllOtherTaxableIncome_
        End Get
    End Property

    ''' <summary>
    ''' Recomputed on each read with no caching. Example: Rents 1000, Interests 250 and the other
    ''' fourteen at 0 give 1250. The Integer sum raises OverflowException if it goes past
    ''' Integer.MaxValue, unless overflow checks are turned off for the project.
    ''' </summary>
    Public ReadOnly Property Total() As Integer
        Get
            Dim TotalAmount As Integer = 0
            ' GainsFromProperty is read through its property and the others through their fields;
            ' both refer to the same instance.
            TotalAmount = GainsFromProperty.GetAmount + Interests_.GetAmount + Rents_.GetAmount + Annuities_.GetAmount + LifeInsurance_.GetAmount + RetirementPlan_.GetAmount + PersonalInjury_.GetAmount + _
                          InterestInDecedentsTrust_.GetAmount + DisabilityGrants_.GetAmount + ProfitSharingPlans_.GetAmount + GamblingWinnings_.GetAmount + TradeCapitalAssets_.GetAmount + TaxCredits_.GetAmount + _
                          UnreportedCashPayments_.GetAmount + InKindBenefits_.GetAmount + AllOtherTaxableIncome_.GetAmount
            Return TotalAmount
        End Get
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Copies data into the existing amounts instead of replacing them, so the event wiring set up
    ''' in the constructor stays in place. StateIncomeBO must not be Nothing. The copy matches each
    ''' amount with the one of the same name.
    ''' </summary>
    Public Sub ImportData(ByVal StateIncomeBO As StateIncome)
        With StateIncomeBO
            GainsFromProperty.ImportData(.GainsFromProperty)
            Interests.ImportData(.Interests)
            Rents.ImportData(.Rents)
            Annuities.ImportData(.Annuities)
            LifeInsurance.ImportData(.LifeInsurance)
            RetirementPlan.ImportData(.RetirementPlan)
            PersonalInjury.ImportData(.PersonalInjury)
            InterestInDecedentsTrust.ImportData(.InterestInDecedentsTrust)
            DisabilityGrants.ImportData(.DisabilityGrants)
            ProfitSharingPlans.ImportData(.ProfitSharingPlans)
            GamblingWinnings.ImportData(.GamblingWinnings)
            TradeCapitalAssets.ImportData(.TradeCapitalAssets)
            TaxCredits.ImportData(.TaxCredits)
            UnreportedCashPayments.ImportData(.UnreportedCashPayments)
            InKindBenefits.ImportData(.InKindBenefits)
            AllOtherTaxableIncome.ImportData(.AllOtherTaxableIncome)
        End With
    End Sub
    ''' <summary>
    ''' Writes into the manager's shared writer at its current position, so the caller must have the
    ''' document open and positioned where the njTax element belongs. The order of the child
    ''' elements below is fixed by the order of these calls.
    ''' </summary>
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        With Manager_.TextWriter
            ' Everything up to the matching WriteEndElement below becomes a child of this element.
            .WriteStartElement("njTax")

            'Gains from Property 
            GainsFromProperty.SaveCompElement("property_gains")

            'Interests and Dividends 
            Interests.SaveCompElement("interests_and_divedends")

            'Rents 
            Rents.SaveCompElement("rents")

            'Trust Annuities 
            Annuities.SaveCompElement("trust_annuities")

            'Life proceeds/insurance 
            LifeInsurance.SaveCompElement("life_ins_contracts")

            'Retirement Plans Distributions 
            RetirementPlan.SaveCompElement("retirement_plan_distributions")

            'Personal Injury 
            PersonalInjury.SaveCompElement("personal_injury")

            'Interest in Decedent's Estate 
            InterestInDecedentsTrust.SaveCompElement("decedent_estate_interest")

            'Disability Grants  
            DisabilityGrants.SaveCompElement("disability_grants")

            'Prifit Sharing Plans  
            ProfitSharingPlans.SaveCompElement("profit_sharing")

            'Gambling Winnings 
            GamblingWinnings.SaveCompElement("gambling_winnings")

            'Trade/Capital Assets    
            TradeCapitalAssets.SaveCompElement("capital_assets")

            'Tax Credits/Rebates 
            TaxCredits.SaveCompElement("tax_credit_rebates")

            'UnReported Cash Payments  
            UnreportedCashPayments.SaveCompElement("cash_payment")

            'In-Kind Benefits 
            InKindBenefits.SaveCompElement("in_kind_benefits")

            'All Other Taxable Income 
            AllOtherTaxableIncome.SaveCompElement("all_other_income")

            ' Closes njTax; the writer has to be back at that element's level here, which depends
            ' on each SaveCompElement call above leaving it there.
            .WriteEndElement()
        End With
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Sent with Nothing as sender and arguments, so listeners learn only that some state amount
    ''' changed, not which one.
    ''' </summary>
    Friend Event StateIncomeChanged As EventHandler
    ''' <summary>
    ''' One handler serves all sixteen amounts, so a change to any of them produces exactly one
    ''' StateIncomeChanged.
    ''' </summary>
    Private Sub OnIncomeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rents_.AmountChanged, _
                                                                                              Interests_.AmountChanged, _
                                                                                              Annuities_.AmountChanged, _
                                                                                              GainsFromProperty_.AmountChanged, _
                                                                                              LifeInsurance_.AmountChanged, _
                                                                                              RetirementPlan_.AmountChanged, _
                                                                                              PersonalInjury_.AmountChanged, _
                                                                                              InterestInDecedentsTrust_.AmountChanged, _
                                                                                              DisabilityGrants_.AmountChanged, _
                                                                                              ProfitSharingPlans_.AmountChanged, _
                                                                                              GamblingWinnings_.AmountChanged, _
                                                                                              TradeCapitalAssets_.AmountChanged, _
                                                                                              TaxCredits_.AmountChanged, _
                                                                                              UnreportedCashPayments_.AmountChanged, _
                                                                                              InKindBenefits_.AmountChanged, _
                                                                                              AllOtherTaxableIncome_.AmountChanged
        RaiseEvent StateIncomeChanged(Nothing, Nothing)
    End Sub
#End Region
End Class
