''' <summary>
''' Holds the sixteen non-taxable income amounts of a worksheet, totals them, copies them from
''' another instance and writes them out as XML. Each amount is a CISCalcAmount created once in the
''' constructor with the shared case manager, and all of them report edits through one handler. That
''' handler turns any single amount change into the class's own DataChanged and UserNeedRefresh
''' events. SaveData writes through the manager's TextWriter, so the manager must be set and its
''' writer open before saving.
''' </summary>
Public Class NonTaxableIncome
    Implements IWorkSheetsXML

    ''' <summary>
    ''' Shared case manager, passed to every amount at construction; it also supplies the XML writer
    ''' used by SaveData and receives the dirty flag.
    ''' </summary>
    Private Manager_ As CaseManager
    Private ParentBO_ As Worksheet

    ''' <summary>
    ''' Raised after DataChanged each time any amount changes; being Public, it lets code outside
    ''' the assembly refresh its display, while DataChanged is Friend and only visible inside the
    ''' assembly.
    ''' </summary>
    Public Event UserNeedRefresh As EventHandler
    Friend Event DataChanged As EventHandler
    ''' <summary>
    ''' WithEvents lets the Handles clause on OnIncomeChanged subscribe to AmountChanged as soon as
    ''' the field is assigned in the constructor.
    ''' </summary>
    Private WithEvents Accident_HealthInsProceeds_ As CISCalcAmount
    Private WithEvents BlackLungBenefits_ As CISCalcAmount
    Private WithEvents ChildSupPayments_ As CISCalcAmount
    Private WithEvents FedEmpComp_ As CISCalcAmount
    Private WithEvents InterestOnObligation_ As CISCalcAmount
    Private WithEvents ScholarshipGrants_ As CISCalcAmount
    Private WithEvents VeteransBenefits_ As CISCalcAmount
    Private WithEvents WorkersBenefits_ As CISCalcAmount
    Private WithEvents LifeInsProceeds_ As CISCalcAmount
    Private WithEvents IncomeTaxCredits_ As CISCalcAmount
    Private WithEvents CasualtyInsurance_ As CISCalcAmount
    Private WithEvents RetirementPlan_ As CISCalcAmount
    Private WithEvents PersonalInjury_ As CISCalcAmount
    Private WithEvents DisabilityGrants_ As CISCalcAmount

    Private WithEvents TaxfreeBondsEarnings_ As CISCalcAmount
    Private WithEvents AllOtherNonTaxableIncome_ As CISCalcAmount
    'In the non taxable income worksheet two CIS calculations
    'SSI & PUBL ASSIST State Supplemetation & Public Assistance and
    'Other Non Taxable Income are not being stored in the DB
    'and they are used only for printing
    '-----------------------------------------------------------------------

    Public Sub New(ByVal Manager As CaseManager, ByVal Parent As Worksheet)
        ' Every amount is created here and the fields are assigned nowhere else in this class, so
        ' the read-only properties and GrossIncome never meet Nothing.
        Manager_ = Manager
        ParentBO_ = Parent

        Accident_HealthInsProceeds_ = New CISCalcAmount(Manager_)
        BlackLungBenefits_ = New CISCalcAmount(Manager_)
        ChildSupPayments_ = New CISCalcAmount(Manager_)
        FedEmpComp_ = New CISCalcAmount(Manager_)
        InterestOnObligation_ = New CISCalcAmount(Manager_)
        ScholarshipGrants_ = New CISCalcAmount(Manager_)
        VeteransBenefits_ = New CISCalcAmount(Manager_)
        WorkersBenefits_ = New CISCalcAmount(Manager_)
        LifeInsProceeds_ = New CISCalcAmount(Manager_)
        IncomeTaxCredits_ = New CISCalcAmount(Manager_)
        CasualtyInsurance_ = New CISCalcAmount(Manager_)
        RetirementPlan_ = New CISCalcAmount(Manager_)
        PersonalInjury_ = New CISCalcAmount(Manager_)
        DisabilityGrants_ = New CISCalcAmount(Manager_)

        TaxfreeBondsEarnings_ = New CISCalcAmount(Manager_)
        AllOtherNonTaxableIncome_ = New CISCalcAmount(Manager_)
    End Sub
    ''' <summary>
    ''' Forwards the flag to the manager; when no manager was given, setting it does nothing rather
    ''' than failing.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Not Manager_ Is Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each accessor returns the live field instance, not a copy, so callers edit the amount in
    ''' place and the edit reaches OnIncomeChanged through its AmountChanged event.
    ''' </summary>
    Public ReadOnly Property Accident_HealthInsProceeds() As CISCalcAmount
        Get
            Return Accident_HealthInsProceeds_
        End Get
    End Property
    Public ReadOnly Property BlackLungBenefits() As CISCalcAmount
        Get
            Return BlackLungBenefits_
        End Get
    End Property
    Public ReadOnly Property ChildSupPayments() As CISCalcAmount
        Get
            Return ChildSupPayments_
        End Get
    End Property
    Public ReadOnly Property FedEmpComp() As CISCalcAmount
        Get
            Return FedEmpComp_
        End Get
    End Property
    Public ReadOnly Property InterestOnObligation() As CISCalcAmount
        Get
            Return InterestOnObligation_
        End Get
    End Property
    Public ReadOnly Property ScholarshipGrants() As CISCalcAmount
        Get
            Return ScholarshipGrants_
        End Get
    End Property
    Public ReadOnly Property VeteransBenefits() As CISCalcAmount
        Get
            Return VeteransBenefits_
        End Get
    End Property
    Public ReadOnly Property WorkersBenefits() As CISCalcAmount
        Get
            Return WorkersBenefits_
        End Get
    End Property
    Public ReadOnly Property LifeInsProceeds() As CISCalcAmount
        Get
            Return LifeInsProceeds_
        End Get
    End Property
    Public ReadOnly Property IncomeTaxCredits() As CISCalcAmount
        Get
            Return IncomeTaxCredits_
        End Get
    End Property
    Public ReadOnly Property CasualtyInsurance() As CISCalcAmount
        Get
            Return CasualtyInsurance_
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
    Public ReadOnly Property DisabilityGrants() As CISCalcAmount
        Get
            Return DisabilityGrants_
        End Get
    End Property

    Public ReadOnly Property TaxfreeBondsEarnings() As CISCalcAmount
        Get
            Return TaxfreeBondsEarnings_
        End Get
    End Property
    Public ReadOnly Property AllOtherNonTaxableIncome() As CISCalcAmount
        Get
            Return AllOtherNonTaxableIncome_
        End Get
    End Property
    ''' <summary>
    ''' Sum of all sixteen amounts, recomputed on every read, with nothing cached.
    ''' </summary>
    Public ReadOnly Property GrossIncome() As Integer
        Get
            Dim Result As Integer = 0

            ' The amounts are added first and converted once, so any rounding by CInt applies to
            ' the total, not to each item; for example, fractional amounts 10.4 and 20.3 sum to
            ' 30.7 and give 31. CInt throws an OverflowException if the total falls outside the
            ' Integer range.
            Result = CInt(Accident_HealthInsProceeds_.GetAmount + BlackLungBenefits_.GetAmount + _
                      ChildSupPayments_.GetAmount + FedEmpComp_.GetAmount + InterestOnObligation_.GetAmount + _
                      ScholarshipGrants_.GetAmount + VeteransBenefits_.GetAmount + WorkersBenefits_.GetAmount + _
                      LifeInsProceeds_.GetAmount + IncomeTaxCredits_.GetAmount + CasualtyInsurance_.GetAmount + _
                      RetirementPlan_.GetAmount + PersonalInjury_.GetAmount + DisabilityGrants_.GetAmount + _
                      TaxfreeBondsEarnings_.GetAmount + AllOtherNonTaxableIncome_.GetAmount)

            Return Result
        End Get
    End Property

#Region " Implementation of IWorkSheets "
''' <summary>
''' Copies each amount from the given worksheet into the matching amount here, pair by pair; the
''' argument must not be Nothing, or the first member access inside the With block fails.
''' </summary>
Public Sub ImportData(ByVal NonTaxableIncomeBO As NonTaxableIncome)
    With NonTaxableIncomeBO
        Me.Accident_HealthInsProceeds.ImportData(.Accident_HealthInsProceeds)
        Me.BlackLungBenefits.ImportData(.BlackLungBenefits)
        Me.ChildSupPayments.ImportData(.ChildSupPayments)
        Me.FedEmpComp.ImportData(.FedEmpComp)
        Me.InterestOnObligation.ImportData(.InterestOnObligation)
        Me.ScholarshipGrants.ImportData(.ScholarshipGrants)
        Me.VeteransBenefits.ImportData(.VeteransBenefits)
        ' Uses the private field of both instances rather than the property; it is the same object
        ' WorkersBenefits returns, so the effect matches the other lines.
        Me.WorkersBenefits_.ImportData(.WorkersBenefits_)
        Me.LifeInsProceeds.ImportData(.LifeInsProceeds)
        Me.IncomeTaxCredits.ImportData(.IncomeTaxCredits)
        Me.CasualtyInsurance.ImportData(.CasualtyInsurance)
        Me.RetirementPlan.ImportData(.RetirementPlan)
        Me.PersonalInjury.ImportData(.PersonalInjury)
        Me.DisabilityGrants.ImportData(.DisabilityGrants)
        Me.TaxfreeBondsEarnings.ImportData(.TaxfreeBondsEarnings)
        Me.AllOtherNonTaxableIncome.ImportData(.AllOtherNonTaxableIncome)
    End With
End Sub


''' <summary>
''' Wraps all amounts in one non_taxable_income element, and each amount writes its own child
''' element under the name given here. The child order follows these calls, and the names are the
''' keys written for each amount.
''' </summary>
Public Sub SaveData() Implements IWorkSheetsXML.SaveData
    With Manager_.TextWriter
        .WriteStartElement("non_taxable_income")
        Me.Accident_HealthInsProceeds.SaveCompElement("accident_healthins_proceeds")
        Me.BlackLungBenefits.SaveCompElement("black_lung_benefits")
        Me.ChildSupPayments.SaveCompElement("child_support_payments")
        Me.FedEmpComp.SaveCompElement("fed_emp_comp")
        Me.InterestOnObligation.SaveCompElement("interest_on_obligation")
        Me.ScholarshipGrants.SaveCompElement("scholarship_grants")
        Me.VeteransBenefits.SaveCompElement("veterans_benefits")
        Me.WorkersBenefits_.SaveCompElement("workers_comp")
        Me.LifeInsProceeds.SaveCompElement("life_ins_proceeds")
        Me.IncomeTaxCredits.SaveCompElement("incometax_credits")
        Me.CasualtyInsurance.SaveCompElement("casualty_insurance")
        Me.RetirementPlan.SaveCompElement("retirement_plan_distributions")
        Me.PersonalInjury.SaveCompElement("personal_injury")
        Me.DisabilityGrants.SaveCompElement("disability_grants")
        Me.TaxfreeBondsEarnings.SaveCompElement("taxfree_bonds_earnings")
        Me.AllOtherNonTaxableIncome.SaveCompElement("all_other_non_taxable_income")
        ' Closes the element opened above; if any SaveCompElement call throws first, this line is
        ' skipped and the element is left open on the writer.
        .WriteEndElement()
    End With
End Sub

''' <summary>
''' Single handler for the AmountChanged event of all sixteen amounts, so any one edit produces one
''' DataChanged and one UserNeedRefresh. It does not set MarkDirty itself.
''' </summary>
Private Sub OnIncomeChanged(ByVal sender As Object, ByVal e As EventArgs) _
     Handles BlackLungBenefits_.AmountChanged, _
             FedEmpComp_.AmountChanged, _
             VeteransBenefits_.AmountChanged, _
             WorkersBenefits_.AmountChanged, _
             LifeInsProceeds_.AmountChanged, _
             CasualtyInsurance_.AmountChanged, _
             PersonalInjury_.AmountChanged, _
             TaxfreeBondsEarnings_.AmountChanged, _
             AllOtherNonTaxableIncome_.AmountChanged, _
             RetirementPlan_.AmountChanged, _
             InterestOnObligation_.AmountChanged, _
             ScholarshipGrants_.AmountChanged, _
             ChildSupPayments_.AmountChanged, _
             IncomeTaxCredits_.AmountChanged, _
             DisabilityGrants_.AmountChanged, _
             Accident_HealthInsProceeds_.AmountChanged
    ' Both events pass Nothing for sender and arguments, so handlers cannot tell which amount
    ' changed and must reread the values, for example GrossIncome. DataChanged is raised before
    ' UserNeedRefresh, so assembly-level listeners run before the refresh request.
    RaiseEvent DataChanged(Nothing, Nothing)
    RaiseEvent UserNeedRefresh(Nothing, Nothing)
End Sub

#End Region

End Class
