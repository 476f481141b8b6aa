''' <summary>
''' Monthly income of one parent on a worksheet: eighteen entered amounts. Any change raises
''' GrossIncomeChanged; a change of business/self-employment income also FicaIncomeChanged.
''' </summary>
Public Class Income
    Implements IWorkSheetsXML

    ''' <summary>
    ''' Case manager shared by all eighteen amounts; SaveData writes through its TextWriter, so this
    ''' reference must be set before any save.
    ''' </summary>
    Private Manager_ As CaseManager
    Private PartyBO_ As Party
    ''' <summary>
    ''' Raised with no arguments after any amount or its TBD flag changes; listeners must read Total
    ''' or the amounts themselves to get the new figure.
    ''' </summary>
    Friend Event GrossIncomeChanged()
    ''' <summary>
    ''' Raised only for business/self-employment changes, and always just before GrossIncomeChanged
    ''' for the same change.
    ''' </summary>
    Friend Event FicaIncomeChanged()
    ''' <summary>
    ''' Each amount is declared WithEvents so the Handles clauses below bind to it; assigning a new
    ''' object to one of these fields moves the handlers to that object and drops them from the old
    ''' one.
    ''' </summary>
    Private WithEvents Salaries_Wages_Commissions_ As SupportAZCalcAmount
    Private WithEvents BusinessSelfemployment_ As SupportAZCalcAmount
    Private WithEvents Bonuses_Royalties_ As SupportAZCalcAmount
    Private WithEvents CapitalGains_ As SupportAZCalcAmount
    Private WithEvents Interest_Dividends_ As SupportAZCalcAmount
    Private WithEvents Rents_ As SupportAZCalcAmount
    Private WithEvents SeverancePay_ As SupportAZCalcAmount
    Private WithEvents Pensions_ As SupportAZCalcAmount
    Private WithEvents Annuities_Incometrusts_ As SupportAZCalcAmount
    Private WithEvents SocialSecurityRetirement_ As SupportAZCalcAmount
    Private WithEvents SocialSecurityDisability_ As SupportAZCalcAmount
    Private WithEvents WorkersCompensation_ As SupportAZCalcAmount
    Private WithEvents UnemploymentCompensation_ As SupportAZCalcAmount
    Private WithEvents DisabilityInsuranceBenefits_ As SupportAZCalcAmount
    Private WithEvents Gifts_Recurring_ As SupportAZCalcAmount
    Private WithEvents UnreportedCashPayments_ As SupportAZCalcAmount
    Private WithEvents ValueofInKindBenefits_ As SupportAZCalcAmount
    ''' <summary>
    ''' All eighteen amounts are assigned only in the constructor and never reassigned in this
    ''' class, so the Handles bindings stay on the same objects for the life of this Income.
    ''' </summary>
    Private WithEvents AllOtherRecurringIncome_ As SupportAZCalcAmount

    ''' <summary>
    ''' Creates a fresh amount for every category, all sharing the one manager. Since the fields are
    ''' WithEvents, each handler is attached at the moment its field is assigned.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager, ByVal PartyBO As Party)
        Manager_ = Manager
        PartyBO_ = PartyBO
        Salaries_Wages_Commissions_ = New SupportAZCalcAmount(Manager_)
        BusinessSelfemployment_ = New SupportAZCalcAmount(Manager_)
        Bonuses_Royalties_ = New SupportAZCalcAmount(Manager_)
        CapitalGains_ = New SupportAZCalcAmount(Manager_)
        Interest_Dividends_ = New SupportAZCalcAmount(Manager_)
        Rents_ = New SupportAZCalcAmount(Manager_)
        SeverancePay_ = New SupportAZCalcAmount(Manager_)
        Pensions_ = New SupportAZCalcAmount(Manager_)
        Annuities_Incometrusts_ = New SupportAZCalcAmount(Manager_)
        SocialSecurityRetirement_ = New SupportAZCalcAmount(Manager_)
        SocialSecurityDisability_ = New SupportAZCalcAmount(Manager_)
        WorkersCompensation_ = New SupportAZCalcAmount(Manager_)
        UnemploymentCompensation_ = New SupportAZCalcAmount(Manager_)
        DisabilityInsuranceBenefits_ = New SupportAZCalcAmount(Manager_)
        Gifts_Recurring_ = New SupportAZCalcAmount(Manager_)
        UnreportedCashPayments_ = New SupportAZCalcAmount(Manager_)
        ValueofInKindBenefits_ = New SupportAZCalcAmount(Manager_)
        AllOtherRecurringIncome_ = New SupportAZCalcAmount(Manager_)
    End Sub

    ''' <summary>
    ''' The amount objects are handed out by reference and cannot be replaced from outside, so
    ''' callers change values in place and the change events still reach this class.
    ''' </summary>
    Public ReadOnly Property Salaries_Wages_Commissions() As SupportAZCalcAmount
        Get
            Return Salaries_Wages_Commissions_
        End Get
    End Property
    Public ReadOnly Property BusinessSelfemployment() As SupportAZCalcAmount
        Get
            Return BusinessSelfemployment_
        End Get
    End Property
    Public ReadOnly Property Bonuses_Royalties() As SupportAZCalcAmount
        Get
            Return Bonuses_Royalties_
        End Get
    End Property
    Public ReadOnly Property CapitalGains() As SupportAZCalcAmount
        Get
            Return CapitalGains_
        End Get
    End Property
    Public ReadOnly Property Interest_Dividends() As SupportAZCalcAmount
        Get
            Return Interest_Dividends_
        End Get
    End Property
    Public ReadOnly Property Rents() As SupportAZCalcAmount
        Get
            Return Rents_
        End Get
    End Property
    Public ReadOnly Property SeverancePay() As SupportAZCalcAmount
        Get
            Return SeverancePay_
        End Get
    End Property
    Public ReadOnly Property Pensions() As SupportAZCalcAmount
        Get
            Return Pensions_
        End Get
    End Property
    Public ReadOnly Property Annuities_Incometrusts() As SupportAZCalcAmount
        Get
            Return Annuities_Incometrusts_
        End Get
    End Property
    Public ReadOnly Property SocialSecurityRetirement() As SupportAZCalcAmount
        Get
            Return SocialSecurityRetirement_
        End Get
    End Property
    Public ReadOnly Property SocialSecurityDisability() As SupportAZCalcAmount
        Get
            Return SocialSecurityDisability_
        End Get
    End Property
    Public ReadOnly Property WorkersCompensation() As SupportAZCalcAmount
        Get
            Return WorkersCompensation_
        End Get
    End Property
    Public ReadOnly Property UnemploymentCompensation() As SupportAZCalcAmount
        Get
            Return UnemploymentCompensation_
        End Get
    End Property
    Public ReadOnly Property DisabilityInsuranceBenefits() As SupportAZCalcAmount
        Get
            Return DisabilityInsuranceBenefits_
        End Get
    End Property
    Public ReadOnly Property Gifts_Recurring() As SupportAZCalcAmount
        Get
            Return Gifts_Recurring_
        End Get
    End Property
    Public ReadOnly Property UnreportedCashPayments() As SupportAZCalcAmount
        Get
            Return UnreportedCashPayments_
        End Get
    End Property
    Public ReadOnly Property ValueofInKindBenefits() As SupportAZCalcAmount
        Get
            Return ValueofInKindBenefits_
        End Get
    End Property
    Public ReadOnly Property AllOtherRecurringIncome() As SupportAZCalcAmount
        Get
            Return AllOtherRecurringIncome_
        End Get
    End Property

    ''' <summary>
    ''' Computed on each read rather than cached, so it is current whenever a listener reads it
    ''' after GrossIncomeChanged.
    ''' </summary>
    Public ReadOnly Property Total() As Integer
        Get
            ' CInt is applied once to the whole sum, not to each term; if GetAmount yields
            ' fractions, halves round to even, so 2.5 gives 2 and 3.5 gives 4, and a sum beyond
            ' the Integer range throws OverflowException.
            Return CInt(Salaries_Wages_Commissions_.GetAmount + BusinessSelfemployment_.GetAmount + Bonuses_Royalties_.GetAmount + CapitalGains_.GetAmount + Interest_Dividends_.GetAmount + Rents_.GetAmount _
                + SeverancePay_.GetAmount + Pensions_.GetAmount + Annuities_Incometrusts_.GetAmount + SocialSecurityRetirement_.GetAmount + SocialSecurityDisability_.GetAmount + WorkersCompensation_.GetAmount _
                + UnemploymentCompensation_.GetAmount + DisabilityInsuranceBenefits_.GetAmount + Gifts_Recurring_.GetAmount + UnreportedCashPayments_.GetAmount + ValueofInKindBenefits_.GetAmount + AllOtherRecurringIncome_.GetAmount)
        End Get
    End Property

    ''' <summary>
    ''' Shared handler for the seventeen amounts other than business/self-employment, on both value
    ''' and TBD changes. Business income is left out because its own handler below already raises
    ''' GrossIncomeChanged; listing it here too would raise that event twice per change.
    ''' </summary>
    Private Sub AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            Salaries_Wages_Commissions_.AmountChanged, Salaries_Wages_Commissions_.TBDChanged, _
            Bonuses_Royalties_.AmountChanged, Bonuses_Royalties_.TBDChanged, _
            CapitalGains_.AmountChanged, CapitalGains_.TBDChanged, _
            Interest_Dividends_.AmountChanged, Interest_Dividends_.TBDChanged, _
            Rents_.AmountChanged, Rents_.TBDChanged, _
            SeverancePay_.AmountChanged, SeverancePay_.TBDChanged, _
            Pensions_.AmountChanged, Pensions_.TBDChanged, _
            Annuities_Incometrusts_.AmountChanged, Annuities_Incometrusts_.TBDChanged, _
            SocialSecurityRetirement_.AmountChanged, SocialSecurityRetirement_.TBDChanged, _
            SocialSecurityDisability_.AmountChanged, SocialSecurityDisability_.TBDChanged, _
            WorkersCompensation_.AmountChanged, WorkersCompensation_.TBDChanged, _
            UnemploymentCompensation_.AmountChanged, UnemploymentCompensation_.TBDChanged, _
            DisabilityInsuranceBenefits_.AmountChanged, DisabilityInsuranceBenefits_.TBDChanged, _
            Gifts_Recurring_.AmountChanged, Gifts_Recurring_.TBDChanged, _
            UnreportedCashPayments_.AmountChanged, UnreportedCashPayments_.TBDChanged, _
            ValueofInKindBenefits_.AmountChanged, ValueofInKindBenefits_.TBDChanged, _
            AllOtherRecurringIncome_.AmountChanged, AllOtherRecurringIncome_.TBDChanged
        ' Raised once per amount event, so a batch of edits produces one notification per edit.
        RaiseEvent GrossIncomeChanged()
    End Sub

    ''' <summary>The FICA deduction follows business income before the gross income is taken.</summary>
    Private Sub BusinessSelfemployment__Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles BusinessSelfemployment_.AmountChanged, BusinessSelfemployment_.TBDChanged
        RaiseEvent FicaIncomeChanged()
        ' A business change therefore produces two events while every other amount produces one.
        RaiseEvent GrossIncomeChanged()
    End Sub

    ''' <summary>
    ''' Writes an income element with one child per amount in a fixed order. The caller must have
    ''' the manager's writer positioned where an element may start, and the lowercase tag names here
    ''' are the keys of the saved format, so renaming one changes what is written.
    ''' </summary>
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        Manager_.TextWriter.WriteStartElement("income")
        ' Each amount writes its own child element under the given name; the properties return the
        ' same objects as the fields.
        Salaries_Wages_Commissions.SaveCompElement("salaries_wages_commissions")
        BusinessSelfemployment.SaveCompElement("businessselfemployment")
        Bonuses_Royalties.SaveCompElement("bonuses_royalties")
        CapitalGains.SaveCompElement("capitalgains")
        Interest_Dividends.SaveCompElement("interest_dividends")
        Rents.SaveCompElement("rents")
        SeverancePay.SaveCompElement("severancepay")
        Pensions.SaveCompElement("pensions")
        Annuities_Incometrusts.SaveCompElement("annuities_incometrusts")
        SocialSecurityRetirement.SaveCompElement("socialsecurityretirement")
        SocialSecurityDisability.SaveCompElement("socialsecuritydisability")
        WorkersCompensation.SaveCompElement("workerscompensation")
        UnemploymentCompensation.SaveCompElement("unemploymentcompensation")
        DisabilityInsuranceBenefits.SaveCompElement("disabilityinsurancebenefits")
        Gifts_Recurring.SaveCompElement("gifts_recurring")
        UnreportedCashPayments.SaveCompElement("unreportedcashpayments")
        ValueofInKindBenefits.SaveCompElement("valueofinkindbenefits")
        AllOtherRecurringIncome.SaveCompElement("allotherrecurringincome")
        ' Closes the income element opened above; without it, elements written afterwards would
        ' nest inside income.
        Manager_.TextWriter.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Copies every category from another Income, pairing each amount with the one of the same
    ''' name. Passing Nothing throws NullReferenceException on the first dotted member, before any
    ''' amount is copied.
    ''' </summary>
    Friend Sub ImportData(ByVal IncomeBO As Income)
        ' Inside the With block, unqualified names are this instance's amounts and dotted names
        ' are the source's, so each line copies from IncomeBO into Me.
        With IncomeBO
            Salaries_Wages_Commissions.ImportData(.Salaries_Wages_Commissions)
            BusinessSelfemployment.ImportData(.BusinessSelfemployment)
            Bonuses_Royalties.ImportData(.Bonuses_Royalties)
            CapitalGains.ImportData(.CapitalGains)
            Interest_Dividends.ImportData(.Interest_Dividends)
            Rents.ImportData(.Rents)
            SeverancePay.ImportData(.SeverancePay)
            Pensions.ImportData(.Pensions)
            Annuities_Incometrusts.ImportData(.Annuities_Incometrusts)
            SocialSecurityRetirement.ImportData(.SocialSecurityRetirement)
            SocialSecurityDisability.ImportData(.SocialSecurityDisability)
            WorkersCompensation.ImportData(.WorkersCompensation)
            UnemploymentCompensation.ImportData(.UnemploymentCompensation)
            DisabilityInsuranceBenefits.ImportData(.DisabilityInsuranceBenefits)
            Gifts_Recurring.ImportData(.Gifts_Recurring)
            UnreportedCashPayments.ImportData(.UnreportedCashPayments)
            ValueofInKindBenefits.ImportData(.ValueofInKindBenefits)
            ' These eighteen calls mirror SaveData and the constructor; a new category has to be
            ' added to all of them, to Total and to a handler's Handles list.
            AllOtherRecurringIncome.ImportData(.AllOtherRecurringIncome)
        End With
    End Sub

End Class
