' Holds a household's income, tax and deduction lines, each split into yours, spouse and joint
' amounts, and derives totals and per-person shares from them. Each line is a
' YoursJointAndSpouseAmt created in the constructor against the shared CaseManager, and its change
' events drive handlers that keep the columns consistent. Editing yours or spouse recomputes joint
' as their sum, editing joint on most income lines splits it in half, and editing joint federal or
' state income tax splits it by each person's share of taxable income. Handlers raise
' UserNeedRefresh after recalculating, and most of them do nothing while the manager is loading
' data. Totals are recomputed on every read, GetFieldData serves totals and per-line fields as
' formatted strings by tag, and Save writes every line under one TaxAllocation element using those
' same tags.
Option Strict On
Imports ElbeZa.CDF.Enum

Public Class TaxAllocation

    ''' <summary>
    ''' Shared with every amount object. It supplies LoadingData, which gates most handlers, as well
    ''' as the dirty flag and the XmlTextWriter that Save writes through.
    ''' </summary>
    Private Manager_ As CaseManager

#Region "Properties"
    ''' <summary>
    ''' Declaring these WithEvents lets the Handles clauses below attach to whatever instance the
    ''' field holds. Each line raises YoursChanged, SpouseChanged and JointChanged, and which of
    ''' these a line has handled decides whether its joint is derived, split in half or split by
    ''' income share.
    ''' </summary>
    Private WithEvents MedicareWages_ As YoursJointAndSpouseAmt
    Private WithEvents SelfEmpInc_ As YoursJointAndSpouseAmt
    Private WithEvents TaxableInt_ As YoursJointAndSpouseAmt
    Private WithEvents TaxExemptInt_ As YoursJointAndSpouseAmt
    Private WithEvents OrdinaryDiv_ As YoursJointAndSpouseAmt
    Private WithEvents QualifiedDiv_ As YoursJointAndSpouseAmt
    Private WithEvents TaxableRefunds_ As YoursJointAndSpouseAmt
    Private WithEvents AlimonyRecd_ As YoursJointAndSpouseAmt
    Private WithEvents CapGainOrLoss_ As YoursJointAndSpouseAmt
    Private WithEvents OtherGainOrLoss_ As YoursJointAndSpouseAmt
    Private WithEvents IRADistrib_ As YoursJointAndSpouseAmt
    Private WithEvents TaxableIRADistrib_ As YoursJointAndSpouseAmt
    Private WithEvents Pensions_ As YoursJointAndSpouseAmt
    Private WithEvents TaxablePensions_ As YoursJointAndSpouseAmt
    Private WithEvents RentalIncome_ As YoursJointAndSpouseAmt
    Private WithEvents FarmIncLoss_ As YoursJointAndSpouseAmt
    Private WithEvents UnEmpComp_ As YoursJointAndSpouseAmt
    Private WithEvents SSBenefits_ As YoursJointAndSpouseAmt
    Private WithEvents TaxableSSBenefits_ As YoursJointAndSpouseAmt
    Private WithEvents OtherIncome_ As YoursJointAndSpouseAmt
    ''' <summary>
    ''' For the two income-tax lines only JointChanged is handled, so yours and spouse are outputs
    ''' of the income-share split rather than inputs to a sum.
    ''' </summary>
    Private WithEvents FedIncTax_ As YoursJointAndSpouseAmt
    Private WithEvents StateIncTax_ As YoursJointAndSpouseAmt
    ''' <summary>
    ''' For the three deduction lines only yours and spouse changes are handled, so joint is always
    ''' derived as their sum and a direct joint edit is not split back.
    ''' </summary>
    Private WithEvents SSDeduction_ As YoursJointAndSpouseAmt
    Private WithEvents MedicareDeduction_ As YoursJointAndSpouseAmt
    Private WithEvents OtherStWithdrawal_ As YoursJointAndSpouseAmt
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised with Nothing as both sender and arguments after each recalculation, so listeners must
    ''' re-read the values they show rather than inspect the event data.
    ''' </summary>
    Public Event UserNeedRefresh As EventHandler
    Private InternalUpdate_ As Boolean = False
#End Region

#Region "Public Interface"

    ''' <summary>
    ''' Every line is built against the same manager. Assigning to the WithEvents fields is what
    ''' connects the Handles clauses, so any event an amount object raises inside its own
    ''' constructor happens before assignment and reaches no handler here. Friend access limits
    ''' construction to code in the same assembly.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        MedicareWages_ = New YoursJointAndSpouseAmt(Manager_)
        SelfEmpInc_ = New YoursJointAndSpouseAmt(Manager_)
        TaxableInt_ = New YoursJointAndSpouseAmt(Manager_)
        TaxExemptInt_ = New YoursJointAndSpouseAmt(Manager_)
        OrdinaryDiv_ = New YoursJointAndSpouseAmt(Manager_)
        QualifiedDiv_ = New YoursJointAndSpouseAmt(Manager_)
        TaxableRefunds_ = New YoursJointAndSpouseAmt(Manager_)
        AlimonyRecd_ = New YoursJointAndSpouseAmt(Manager_)
        CapGainOrLoss_ = New YoursJointAndSpouseAmt(Manager_)
        OtherGainOrLoss_ = New YoursJointAndSpouseAmt(Manager_)
        IRADistrib_ = New YoursJointAndSpouseAmt(Manager_)
        TaxableIRADistrib_ = New YoursJointAndSpouseAmt(Manager_)
        Pensions_ = New YoursJointAndSpouseAmt(Manager_)
        TaxablePensions_ = New YoursJointAndSpouseAmt(Manager_)
        RentalIncome_ = New YoursJointAndSpouseAmt(Manager_)
        FarmIncLoss_ = New YoursJointAndSpouseAmt(Manager_)
        UnEmpComp_ = New YoursJointAndSpouseAmt(Manager_)
        SSBenefits_ = New YoursJointAndSpouseAmt(Manager_)
        TaxableSSBenefits_ = New YoursJointAndSpouseAmt(Manager_)
        OtherIncome_ = New YoursJointAndSpouseAmt(Manager_)
        FedIncTax_ = New YoursJointAndSpouseAmt(Manager_)
        StateIncTax_ = New YoursJointAndSpouseAmt(Manager_)
        SSDeduction_ = New YoursJointAndSpouseAmt(Manager_)
        MedicareDeduction_ = New YoursJointAndSpouseAmt(Manager_)
        OtherStWithdrawal_ = New YoursJointAndSpouseAmt(Manager_)
    End Sub

    ''' <summary>
    ''' Forwards the dirty flag to the manager; being write-only, the current state has to be read
    ''' from Manager_ itself.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property


    ''' <summary>
    ''' Each accessor hands out the live amount object, a reference and not a copy, so callers edit
    ''' amounts through it and those edits fire the handlers below.
    ''' </summary>
    Public ReadOnly Property MedicareWages() As YoursJointAndSpouseAmt
        Get
            Return MedicareWages_
        End Get
    End Property

    Public ReadOnly Property SelfEmpInc() As YoursJointAndSpouseAmt
        Get
            Return SelfEmpInc_
        End Get
    End Property

    Public ReadOnly Property TaxableInt() As YoursJointAndSpouseAmt
        Get
            Return TaxableInt_
        End Get
    End Property

    Public ReadOnly Property TaxExemptInt() As YoursJointAndSpouseAmt
        Get
            Return TaxExemptInt_
        End Get
    End Property

    Public ReadOnly Property OrdinaryDiv() As YoursJointAndSpouseAmt
        Get
            Return OrdinaryDiv_
        End Get
    End Property

    Public ReadOnly Property QualifiedDiv() As YoursJointAndSpouseAmt
        Get
            Return QualifiedDiv_
        End Get
    End Property

    Public ReadOnly Property TaxableRefunds() As YoursJointAndSpouseAmt
        Get
            Return TaxableRefunds_
        End Get
    End Property

    Public ReadOnly Property AlimonyRecd() As YoursJointAndSpouseAmt
        Get
            Return AlimonyRecd_
        End Get
    End Property

    Public ReadOnly Property CapGainOrLoss() As YoursJointAndSpouseAmt
        Get
            Return CapGainOrLoss_
        End Get
    End Property

    Public ReadOnly Property OtherGainOrLoss() As YoursJointAndSpouseAmt
        Get
            Return OtherGainOrLoss_
        End Get
    End Property

    Public ReadOnly Property IRADistrib() As YoursJointAndSpouseAmt
        Get
            Return IRADistrib_
        End Get
    End Property

    Public ReadOnly Property TaxableIRADistrib() As YoursJointAndSpouseAmt
        Get
            Return TaxableIRADistrib_
        End Get
    End Property

    Public ReadOnly Property Pensions() As YoursJointAndSpouseAmt
        Get
            Return Pensions_
        End Get
    End Property

    Public ReadOnly Property TaxablePensions() As YoursJointAndSpouseAmt
        Get
            Return TaxablePensions_
        End Get
    End Property

    Public ReadOnly Property RentalIncome() As YoursJointAndSpouseAmt
        Get
            Return RentalIncome_
        End Get
    End Property

    Public ReadOnly Property FarmIncLoss() As YoursJointAndSpouseAmt
        Get
            Return FarmIncLoss_
        End Get
    End Property

    Public ReadOnly Property UnEmpComp() As YoursJointAndSpouseAmt
        Get
            Return UnEmpComp_
        End Get
    End Property

    Public ReadOnly Property SSBenefits() As YoursJointAndSpouseAmt
        Get
            Return SSBenefits_
        End Get
    End Property

    Public ReadOnly Property TaxableSSBenefits() As YoursJointAndSpouseAmt
        Get
            Return TaxableSSBenefits_
        End Get
    End Property

    Public ReadOnly Property OtherIncome() As YoursJointAndSpouseAmt
        Get
            Return OtherIncome_
        End Get
    End Property

    Public ReadOnly Property FedIncTax() As YoursJointAndSpouseAmt
        Get
            Return FedIncTax_
        End Get
    End Property

    Public ReadOnly Property StateIncTax() As YoursJointAndSpouseAmt
        Get
            Return StateIncTax_
        End Get
    End Property

    Public ReadOnly Property SSDeduction() As YoursJointAndSpouseAmt
        Get
            Return SSDeduction_
        End Get
    End Property

    Public ReadOnly Property MedicareDeduction() As YoursJointAndSpouseAmt
        Get
            Return MedicareDeduction_
        End Get
    End Property

    Public ReadOnly Property OtherStWithdrawal() As YoursJointAndSpouseAmt
        Get
            Return OtherStWithdrawal_
        End Get
    End Property
#End Region

#Region "Calculations"

#Region "Total Taxable Income"
    ''' <summary>
    ''' Earned income for the first person is wages plus self-employment income from the yours
    ''' column. CType converts the sum to Int32: if the amounts carry fractions the sum rounds to
    ''' the nearest whole number with halves going to even, and a sum outside the Int32 range raises
    ''' OverflowException.
    ''' </summary>
    Public ReadOnly Property GrossEarnedIncome_Y() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(MedicareWages.Yours.GetAmount + SelfEmpInc.Yours.GetAmount, Int32)
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Same sum over the spouse column, with the same rounding and overflow behaviour.
    ''' </summary>
    Public ReadOnly Property GrossEarnedIncome_S() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(MedicareWages.Spouse.GetAmount + SelfEmpInc.Spouse.GetAmount, Int32)
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Reads the joint column directly rather than adding the two results above. Outside loading,
    ''' CalculateJoint keeps each of these joints equal to yours plus spouse, so both routes agree;
    ''' while LoadingData is set nothing is recomputed and joint holds whatever value was put there.
    ''' </summary>
    Public ReadOnly Property GrossEarnedIncome_J() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(MedicareWages.Joint.GetAmount + SelfEmpInc.Joint.GetAmount, Int32)
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Taxable income adds the taxable forms of interest, IRA distributions, pensions and Social
    ''' Security, and leaves out tax-exempt interest and qualified dividends. Gain, loss, rental and
    ''' farm lines enter with their sign, so a negative entry lowers the total. Example: wages
    ''' 50,000, taxable interest 1,000 and a capital entry of -3,000 in the yours column give
    ''' 48,000.
    ''' </summary>
    Public ReadOnly Property TotalTaxableIncome_Y() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(GrossEarnedIncome_Y + _
                          TaxableInt_.Yours.GetAmount + _
                          OrdinaryDiv_.Yours.GetAmount + _
                          TaxableRefunds_.Yours.GetAmount + _
                          AlimonyRecd_.Yours.GetAmount + _
                          CapGainOrLoss_.Yours.GetAmount + _
                          OtherGainOrLoss_.Yours.GetAmount + _
                          TaxableIRADistrib_.Yours.GetAmount + _
                          TaxablePensions_.Yours.GetAmount + _
                          RentalIncome_.Yours.GetAmount + _
                          FarmIncLoss_.Yours.GetAmount + _
                          UnEmpComp_.Yours.GetAmount + _
                          TaxableSSBenefits_.Yours.GetAmount + _
                          OtherIncome_.Yours.GetAmount, Int32)

            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Same fourteen terms over the spouse column, each recomputed on every read.
    ''' </summary>
    Public ReadOnly Property TotalTaxableIncome_S() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(GrossEarnedIncome_S + _
                          TaxableInt_.Spouse.GetAmount + _
                          OrdinaryDiv_.Spouse.GetAmount + _
                          TaxableRefunds_.Spouse.GetAmount + _
                          AlimonyRecd_.Spouse.GetAmount + _
                          CapGainOrLoss_.Spouse.GetAmount + _
                          OtherGainOrLoss_.Spouse.GetAmount + _
                          TaxableIRADistrib_.Spouse.GetAmount + _
                          TaxablePensions_.Spouse.GetAmount + _
                          RentalIncome_.Spouse.GetAmount + _
                          FarmIncLoss_.Spouse.GetAmount + _
                          UnEmpComp_.Spouse.GetAmount + _
                          TaxableSSBenefits_.Spouse.GetAmount + _
                          OtherIncome_.Spouse.GetAmount, Int32)
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Joint-column total, built from each line's stored joint amount; it is the common base for
    ''' both percentage shares below.
    ''' </summary>
    Public ReadOnly Property TotalTaxableIncome_J() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(GrossEarnedIncome_J + _
                          TaxableInt_.Joint.GetAmount + _
                          OrdinaryDiv_.Joint.GetAmount + _
                          TaxableRefunds_.Joint.GetAmount + _
                          AlimonyRecd_.Joint.GetAmount + _
                          CapGainOrLoss_.Joint.GetAmount + _
                          OtherGainOrLoss_.Joint.GetAmount + _
                          TaxableIRADistrib_.Joint.GetAmount + _
                          TaxablePensions_.Joint.GetAmount + _
                          RentalIncome_.Joint.GetAmount + _
                          FarmIncLoss_.Joint.GetAmount + _
                          UnEmpComp_.Joint.GetAmount + _
                          TaxableSSBenefits_.Joint.GetAmount + _
                          OtherIncome_.Joint.GetAmount, Int32)
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Share of joint taxable income in percent. Only a positive joint total is divided by; zero or
    ''' a negative joint total yields 0, which avoids division by zero and makes the income-tax
    ''' split assign nothing to either person. Example: yours 30,000 over joint 120,000 gives 25.
    ''' </summary>
    Public ReadOnly Property PerTotalTaxableIncome_Y() As Double
        Get
            Dim Total As Double = 0
            If TotalTaxableIncome_J > 0 Then
                ' The factor of 100 makes this a percentage rather than a fraction, so the tax
                ' split divides by 100 again before applying it.
                Total = 100 * TotalTaxableIncome_Y / CType(TotalTaxableIncome_J, Double)
            End If
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Spouse share on the same joint base; the two shares sum to 100 only when the joint total
    ''' equals yours plus spouse.
    ''' </summary>
    Public ReadOnly Property PerTotalTaxableIncome_S() As Double
        Get
            Dim Total As Double = 0
            If TotalTaxableIncome_J > 0 Then
                Total = 100 * TotalTaxableIncome_S / CType(TotalTaxableIncome_J, Double)
            End If
            Return Total
        End Get
    End Property

#End Region

#Region "Total Income"

    ''' <summary>
    ''' Unlike the taxable totals, no percentage is derived from these in this class; they are only
    ''' reported through GetFieldData.
    ''' </summary>
    Public ReadOnly Property TotalIncome_Y() As Int32
        Get
            Dim Total As Int32 = 0
            ' Total income uses the gross forms instead: tax-exempt interest, and gross IRA
            ' distributions, pensions and Social Security. The taxable forms, and the qualified
            ' dividends already in ordinary dividends, are left out so the same money is not
            ' counted twice.
            Total = CType(GrossEarnedIncome_Y + _
                          TaxableInt_.Yours.GetAmount + _
                          TaxExemptInt_.Yours.GetAmount + _
                          OrdinaryDiv_.Yours.GetAmount + _
                          TaxableRefunds_.Yours.GetAmount + _
                          AlimonyRecd_.Yours.GetAmount + _
                          CapGainOrLoss_.Yours.GetAmount + _
                          OtherGainOrLoss_.Yours.GetAmount + _
                          IRADistrib_.Yours.GetAmount + _
                          Pensions_.Yours.GetAmount + _
                          RentalIncome_.Yours.GetAmount + _
                          FarmIncLoss_.Yours.GetAmount + _
                          UnEmpComp_.Yours.GetAmount + _
                          SSBenefits_.Yours.GetAmount + _
                          OtherIncome_.Yours.GetAmount, Int32)

            Return Total
        End Get
    End Property

    Public ReadOnly Property TotalIncome_S() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(GrossEarnedIncome_S + _
                          TaxableInt_.Spouse.GetAmount + _
                          TaxExemptInt_.Spouse.GetAmount + _
                          OrdinaryDiv_.Spouse.GetAmount + _
                          TaxableRefunds_.Spouse.GetAmount + _
                          AlimonyRecd_.Spouse.GetAmount + _
                          CapGainOrLoss_.Spouse.GetAmount + _
                          OtherGainOrLoss_.Spouse.GetAmount + _
                          IRADistrib_.Spouse.GetAmount + _
                          Pensions_.Spouse.GetAmount + _
                          RentalIncome_.Spouse.GetAmount + _
                          FarmIncLoss_.Spouse.GetAmount + _
                          UnEmpComp_.Spouse.GetAmount + _
                          SSBenefits_.Spouse.GetAmount + _
                          OtherIncome_.Spouse.GetAmount, Int32)
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Joint version, read from each line's stored joint amount rather than from the two results
    ''' above.
    ''' </summary>
    Public ReadOnly Property TotalIncome_J() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(GrossEarnedIncome_J + _
                          TaxableInt_.Joint.GetAmount + _
                          TaxExemptInt_.Joint.GetAmount + _
                          OrdinaryDiv_.Joint.GetAmount + _
                          TaxableRefunds_.Joint.GetAmount + _
                          AlimonyRecd_.Joint.GetAmount + _
                          CapGainOrLoss_.Joint.GetAmount + _
                          OtherGainOrLoss_.Joint.GetAmount + _
                          IRADistrib_.Joint.GetAmount + _
                          Pensions_.Joint.GetAmount + _
                          RentalIncome_.Joint.GetAmount + _
                          FarmIncLoss_.Joint.GetAmount + _
                          UnEmpComp_.Joint.GetAmount + _
                          SSBenefits_.Joint.GetAmount + _
                          OtherIncome_.Joint.GetAmount, Int32)
            Return Total
        End Get
    End Property

#End Region

#Region "Total Income Tax Allocation"

    ''' <summary>
    ''' Income tax assigned to the first person: federal plus state from the yours columns, which
    ''' CalculateFedIncomeTax and CalculateStateIncomeTax fill in from the joint amounts.
    ''' </summary>
    Public ReadOnly Property TotalIncomeTaxAllocation_Y() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(FedIncTax_.Yours.GetAmount + StateIncTax_.Yours.GetAmount, Int32)
            Return Total
        End Get
    End Property

    Public ReadOnly Property TotalIncomeTaxAllocation_S() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(FedIncTax_.Spouse.GetAmount + StateIncTax_.Spouse.GetAmount, Int32)
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Reads the joint tax amounts as entered, so it can differ from yours plus spouse whenever the
    ''' two percentage shares do not sum to 100.
    ''' </summary>
    Public ReadOnly Property TotalIncomeTaxAllocation_J() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(FedIncTax_.Joint.GetAmount + StateIncTax_.Joint.GetAmount, Int32)
            Return Total
        End Get
    End Property

#End Region

#Region "Total Income Tax Direct Deduction"

    ''' <summary>
    ''' Direct deductions are Social Security, Medicare and other state withdrawal amounts. These
    ''' reads go through the public accessors, which return the same objects as the fields.
    ''' </summary>
    Public ReadOnly Property TotalDirectTaxDed_Y() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(SSDeduction.Yours.GetAmount + _
                          MedicareDeduction.Yours.GetAmount + _
                          OtherStWithdrawal.Yours.GetAmount, Int32)
            Return Total
        End Get
    End Property

    Public ReadOnly Property TotalDirectTaxDed_S() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(SSDeduction.Spouse.GetAmount + _
                          MedicareDeduction.Spouse.GetAmount + _
                          OtherStWithdrawal.Spouse.GetAmount, Int32)
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' For these lines joint is kept as yours plus spouse by CalculateJointValue outside loading,
    ''' so this normally equals the other two totals added.
    ''' </summary>
    Public ReadOnly Property TotalDirectTaxDed_J() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(SSDeduction.Joint.GetAmount + _
                          MedicareDeduction.Joint.GetAmount + _
                          OtherStWithdrawal.Joint.GetAmount, Int32)
            Return Total
        End Get
    End Property

#End Region

#Region "Total Income Tax "

    ''' <summary>
    ''' Total tax per person is allocated income tax plus direct deductions. Example: federal
    ''' 12,000, state 3,000 and deductions 4,590 in the yours column give 19,590.
    ''' </summary>
    Public ReadOnly Property TotalIncomeTax_Y() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(TotalIncomeTaxAllocation_Y + _
                          TotalDirectTaxDed_Y, Int32)
            Return Total
        End Get
    End Property

    Public ReadOnly Property TotalIncomeTax_S() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(TotalIncomeTaxAllocation_S + _
                          TotalDirectTaxDed_S, Int32)
            Return Total
        End Get
    End Property

    Public ReadOnly Property TotalIncomeTax_J() As Int32
        Get
            Dim Total As Int32 = 0
            Total = CType(TotalIncomeTaxAllocation_J + _
                          TotalDirectTaxDed_J, Int32)
            Return Total
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Keeps the joint wages and self-employment amounts equal to yours plus spouse. Both joints
    ''' are rewritten whichever of the four events fired, which is harmless because each is a plain
    ''' sum. JointChanged of these two lines has no handler, so their joint is purely derived, and
    ''' unlike UpdateJointValue this write is not bracketed by InternalCall.
    ''' </summary>
    Private Sub CalculateJoint(ByVal sender As Object, ByVal e As System.EventArgs) _
                               Handles SelfEmpInc_.SpouseChanged, _
                                       SelfEmpInc_.YoursChanged, _
                                       MedicareWages_.SpouseChanged, _
                                       MedicareWages_.YoursChanged

        ' During loading the handler does nothing, so joint values keep what loading set and no
        ' refresh is raised for each field.
        If Not Manager_.LoadingData Then
            MedicareWages_.Joint.Amount = MedicareWages_.Yours.GetAmount + _
                                          MedicareWages_.Spouse.GetAmount

            SelfEmpInc_.Joint.Amount = SelfEmpInc_.Yours.GetAmount + _
                                       SelfEmpInc_.Spouse.GetAmount

            ' Raised only after both joints are written, so listeners read consistent totals.
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Shared handler for yours and spouse edits on every other summed line, including the three
    ''' deductions. The CType relies on sender being the amount object that raised the event; any
    ''' other sender type would throw InvalidCastException.
    ''' </summary>
    Private Sub CalculateJointValue(ByVal sender As Object, ByVal e As System.EventArgs) _
                 Handles TaxableInt_.YoursChanged, _
                         TaxableInt_.SpouseChanged, _
                         TaxExemptInt_.YoursChanged, _
                         TaxExemptInt_.SpouseChanged, _
                         OrdinaryDiv_.YoursChanged, _
                         OrdinaryDiv_.SpouseChanged, _
                         QualifiedDiv_.YoursChanged, _
                         QualifiedDiv_.SpouseChanged, _
                         TaxableRefunds_.YoursChanged, _
                         TaxableRefunds_.SpouseChanged, _
                         AlimonyRecd_.YoursChanged, _
                         AlimonyRecd_.SpouseChanged, _
                         CapGainOrLoss_.YoursChanged, _
                         CapGainOrLoss_.SpouseChanged, _
                         OtherGainOrLoss_.YoursChanged, _
                         OtherGainOrLoss_.SpouseChanged, _
                         IRADistrib_.YoursChanged, _
                         IRADistrib_.SpouseChanged, _
                         TaxableIRADistrib_.YoursChanged, _
                         TaxableIRADistrib_.SpouseChanged, _
                         Pensions_.YoursChanged, _
                         Pensions_.SpouseChanged, _
                         TaxablePensions_.YoursChanged, _
                         TaxablePensions_.SpouseChanged, _
                         RentalIncome_.SpouseChanged, _
                         RentalIncome_.YoursChanged, _
                         FarmIncLoss_.SpouseChanged, _
                         FarmIncLoss_.YoursChanged, _
                         UnEmpComp_.SpouseChanged, _
                         UnEmpComp_.YoursChanged, _
                         SSBenefits_.SpouseChanged, _
                         SSBenefits_.YoursChanged, _
                         TaxableSSBenefits_.SpouseChanged, _
                         TaxableSSBenefits_.YoursChanged, _
                         OtherIncome_.SpouseChanged, _
                         OtherIncome_.YoursChanged, _
                         SSDeduction_.SpouseChanged, _
                         SSDeduction_.YoursChanged, _
                         MedicareDeduction_.SpouseChanged, _
                         MedicareDeduction_.YoursChanged, _
                         OtherStWithdrawal_.SpouseChanged, _
                         OtherStWithdrawal_.YoursChanged

        If Not Manager_.LoadingData Then
            ' Somente executar tratamento se evento de update de Loading não for corrente
            UpdateJointValue(CType(sender, YoursJointAndSpouseAmt))

            ' Refresh follows the joint update so that listeners see the new sum.
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Sets joint to yours plus spouse; for example 1,200 and 800 give 2,000. InternalCall is True
    ''' only for the duration of this write. The halving update brackets its writes the same way,
    ''' and on the lines both handlers cover each one writes the columns the other listens to.
    ''' </summary>
    Private Sub UpdateJointValue(ByVal YJSBO As YoursJointAndSpouseAmt)
        With YJSBO
            .InternalCall = True
            .Joint.Amount = .Yours.GetAmount + .Spouse.GetAmount
            .InternalCall = False
        End With
    End Sub


    ''' <summary>
    ''' Handles joint edits on the income lines by splitting them evenly. Wages, self-employment
    ''' income, the two income-tax lines and the three deductions are not listed here, so a joint
    ''' edit on those lines either follows another rule or triggers nothing.
    ''' </summary>
    Private Sub CalculateYoursAndSpouseValue(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles TaxableInt_.JointChanged, _
                        TaxExemptInt_.JointChanged, _
                        OrdinaryDiv_.JointChanged, _
                        QualifiedDiv_.JointChanged, _
                        TaxableRefunds_.JointChanged, _
                        AlimonyRecd_.JointChanged, _
                        CapGainOrLoss_.JointChanged, _
                        OtherGainOrLoss_.JointChanged, _
                        IRADistrib_.JointChanged, _
                        TaxableIRADistrib_.JointChanged, _
                        Pensions_.JointChanged, _
                        TaxablePensions_.JointChanged, _
                        RentalIncome_.JointChanged, _
                        FarmIncLoss_.JointChanged, _
                        UnEmpComp_.JointChanged, _
                        SSBenefits_.JointChanged, _
                        TaxableSSBenefits_.JointChanged, _
                        OtherIncome_.JointChanged

        If Not Manager_.LoadingData Then
            ' Somente executar tratamento se evento de update de Loading não for corrente
            UpdateYoursAndSpouseValue(CType(sender, YoursJointAndSpouseAmt))

            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Halves the joint into both columns using floating division, so an odd joint such as 1,001
    ''' passes 500.5 to each column. Joint is read once per column, and InternalCall stays True
    ''' across both writes.
    ''' </summary>
    Private Sub UpdateYoursAndSpouseValue(ByVal YJSBO As YoursJointAndSpouseAmt)
        With YJSBO
            .InternalCall = True
            .Yours.Amount = .Joint.GetAmount / 2
            .Spouse.Amount = .Joint.GetAmount / 2
            .InternalCall = False
        End With
    End Sub

    ''' <summary>
    ''' Splits a joint federal tax by each person's share of taxable income. Example: taxable yours
    ''' 60,000, spouse 40,000 and joint 100,000 give 60 and 40 percent, so a joint tax of 20,000
    ''' becomes 12,000 and 8,000. This handler runs without the LoadingData check and without
    ''' InternalCall, and it uses the income amounts present at the moment joint tax changes; later
    ''' income edits do not rerun it.
    ''' </summary>
    Private Sub CalculateFedIncomeTax(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedIncTax_.JointChanged
        ' The percentage is divided by 100 to turn it back into a fraction before it multiplies
        ' the joint amount.
        FedIncTax_.Yours.Amount = FedIncTax_.Joint.GetAmount * ((PerTotalTaxableIncome_Y) / 100)
        FedIncTax_.Spouse.Amount = FedIncTax_.Joint.GetAmount * ((PerTotalTaxableIncome_S) / 100)
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same split for state income tax, on the same percentage base and with the same timing.
    ''' </summary>
    Private Sub CalculateStateIncomeTax(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateIncTax_.JointChanged
        StateIncTax_.Yours.Amount = StateIncTax_.Joint.GetAmount * ((PerTotalTaxableIncome_Y) / 100)
        StateIncTax_.Spouse.Amount = StateIncTax_.Joint.GetAmount * ((PerTotalTaxableIncome_S) / 100)
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub


#End Region

    'Really should not be here...
    Public Event ApplyChangesToParent As EventHandler
    ''' <summary>
    ''' Raises ApplyChangesToParent with Nothing for sender and arguments; any actual work is done
    ''' by its listeners.
    ''' </summary>
    Public Sub ApplyChanges()
        RaiseEvent ApplyChangesToParent(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Default property, so an instance can be indexed as obj(SubObjName, FieldName). An empty
    ''' SubObjName selects this class's computed totals, and any other recognised name delegates to
    ''' that line's own GetFieldData with both arguments passed unchanged. The object tags match the
    ''' element names Save writes. An unknown object tag, an unknown total name, or a line returning
    ''' Nothing leaves FieldValue as Nothing and throws.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, _
                                                  ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing

            Select Case SubObjName
                ' VB string comparison treats Nothing as equal to an empty string, so a null
                ' SubObjName also lands in this branch.
                Case String.Empty

                    Select Case FieldName
                        Case "GrossEarnedInc_S"
                            ' Two-section currency format. The first section serves zero and
                            ' positive values, so 1234567 gives $1,234,567. The second serves
                            ' negatives, which print without their own sign, so the literal minus
                            ' gives ($-500) for -500. The group separator follows the current
                            ' culture.
                            FieldValue = Format(GrossEarnedIncome_S, "$#,##0;($-#,##0)")
                        Case "GrossEarnedInc_Y"
                            FieldValue = Format(GrossEarnedIncome_Y, "$#,##0;($-#,##0)")
                        Case "GrossEarnedInc_J"
                            FieldValue = Format(GrossEarnedIncome_J, "$#,##0;($-#,##0)")
                        Case "TotalTaxableInc_Y"
                            FieldValue = Format(TotalTaxableIncome_Y, "$#,##0;($-#,##0)")
                        Case "TotalTaxableInc_S"
                            FieldValue = Format(TotalTaxableIncome_S, "$#,##0;($-#,##0)")
                        Case "TotalTaxableInc_J"
                            FieldValue = Format(TotalTaxableIncome_J, "$#,##0;($-#,##0)")
                        Case "PerTotalTaxableInc_Y"
                            ' Percentages print with two decimals and no percent sign; for example
                            ' 25 gives 25.00.
                            FieldValue = Format(PerTotalTaxableIncome_Y, "0.00")
                        Case "PerTotalTaxableInc_S"
                            FieldValue = Format(PerTotalTaxableIncome_S, "0.00")
                        Case "TotalInc_Y"
                            FieldValue = Format(TotalIncome_Y, "$#,##0;($-#,##0)")
                        Case "TotalInc_S"
                            FieldValue = Format(TotalIncome_S, "$#,##0;($-#,##0)")
                        Case "TotalInc_J"
                            FieldValue = Format(TotalIncome_J, "$#,##0;($-#,##0)")
                        Case "TotalTaxAlloc_Y"
                            FieldValue = Format(TotalIncomeTaxAllocation_Y, "$#,##0;($-#,##0)")
                        Case "TotalTaxAlloc_S"
                            FieldValue = Format(TotalIncomeTaxAllocation_S, "$#,##0;($-#,##0)")
                        Case "TotalTaxAlloc_J"
                            FieldValue = Format(TotalIncomeTaxAllocation_J, "$#,##0;($-#,##0)")
                        Case "DirectTaxDed_Y"
                            FieldValue = Format(TotalDirectTaxDed_Y, "$#,##0;($-#,##0)")
                        Case "DirectTaxDed_S"
                            FieldValue = Format(TotalDirectTaxDed_S, "$#,##0;($-#,##0)")
                        Case "DirectTaxDed_J"
                            FieldValue = Format(TotalDirectTaxDed_J, "$#,##0;($-#,##0)")
                        Case "TotalIncTax_Y"
                            FieldValue = Format(TotalIncomeTax_Y, "$#,##0;($-#,##0)")
                        Case "TotalIncTax_S"
                            FieldValue = Format(TotalIncomeTax_S, "$#,##0;($-#,##0)")
                        Case "TotalIncTax_J"
                            FieldValue = Format(TotalIncomeTax_J, "$#,##0;($-#,##0)")
                    End Select

                ' The tag Medicare maps to the wages line, while the Medicare deduction uses
                ' MedDeductions.
                Case "Medicare"
                    FieldValue = MedicareWages.GetFieldData(SubObjName, FieldName)

                Case "SelfEmpInc"
                    FieldValue = SelfEmpInc.GetFieldData(SubObjName, FieldName)

                Case "TaxableInt"
                    FieldValue = TaxableInt.GetFieldData(SubObjName, FieldName)

                Case "TaxExemptInt"
                    FieldValue = TaxExemptInt.GetFieldData(SubObjName, FieldName)

                Case "OrdDiv"
                    ' Reads the field directly; the accessor used in the other branches returns
                    ' the same object.
                    FieldValue = OrdinaryDiv_.GetFieldData(SubObjName, FieldName)

                Case "QualDiv"
                    FieldValue = QualifiedDiv.GetFieldData(SubObjName, FieldName)

                Case "TaxableRefunds"
                    FieldValue = TaxableRefunds.GetFieldData(SubObjName, FieldName)

                Case "AlimonyRecd"
                    FieldValue = AlimonyRecd.GetFieldData(SubObjName, FieldName)

                Case "CapGain"
                    FieldValue = CapGainOrLoss.GetFieldData(SubObjName, FieldName)

                Case "OtherGain"
                    FieldValue = OtherGainOrLoss.GetFieldData(SubObjName, FieldName)

                Case "IRADistrib"
                    FieldValue = IRADistrib.GetFieldData(SubObjName, FieldName)

                Case "TaxIRADistrib"
                    FieldValue = TaxableIRADistrib.GetFieldData(SubObjName, FieldName)

                Case "Pensions"
                    FieldValue = Pensions.GetFieldData(SubObjName, FieldName)

                Case "TaxPensions"
                    FieldValue = TaxablePensions.GetFieldData(SubObjName, FieldName)

                Case "Rental"
                    FieldValue = RentalIncome.GetFieldData(SubObjName, FieldName)

                Case "FarmInc"
                    FieldValue = FarmIncLoss.GetFieldData(SubObjName, FieldName)

                Case "UnEmp"
                    FieldValue = UnEmpComp.GetFieldData(SubObjName, FieldName)

                Case "SSBenefits"
                    FieldValue = SSBenefits.GetFieldData(SubObjName, FieldName)

                Case "TaxSSBenefits"
                    FieldValue = TaxableSSBenefits.GetFieldData(SubObjName, FieldName)

                Case "OtherInc"
                    FieldValue = OtherIncome.GetFieldData(SubObjName, FieldName)

                Case "FedInc"
                    FieldValue = FedIncTax.GetFieldData(SubObjName, FieldName)

                Case "StInc"
                    FieldValue = StateIncTax.GetFieldData(SubObjName, FieldName)

                Case "SSDeductions"
                    FieldValue = SSDeduction.GetFieldData(SubObjName, FieldName)

                Case "MedDeductions"
                    FieldValue = MedicareDeduction.GetFieldData(SubObjName, FieldName)

                Case "OtherStWithdraw"
                    FieldValue = OtherStWithdrawal.GetFieldData(SubObjName, FieldName)
            End Select

            ' The exception message names only the field, not the object tag that was asked for.
            If FieldValue Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If

            Return FieldValue

        End Get
    End Property

    ''' <summary>
    ''' Writes one TaxAllocation element through the manager's shared XmlTextWriter, with each
    ''' line's element nested between its start and end tags. The writer must already be positioned
    ''' where this element belongs, and the tags used here are the keys GetFieldData accepts.
    ''' </summary>
    Public Sub Save()
        Dim tw As Xml.XmlTextWriter = Manager_.TextWriter

        tw.WriteStartElement("TaxAllocation")

        MedicareWages.SaveCompElement("Medicare")
        SelfEmpInc.SaveCompElement("SelfEmpInc")
        TaxableInt.SaveCompElement("TaxableInt")
        TaxExemptInt.SaveCompElement("TaxExemptInt")
        OrdinaryDiv.SaveCompElement("OrdDiv")
        QualifiedDiv.SaveCompElement("QualDiv")
        TaxableRefunds.SaveCompElement("TaxableRefunds")
        AlimonyRecd.SaveCompElement("AlimonyRecd")
        CapGainOrLoss.SaveCompElement("CapGain")
        OtherGainOrLoss.SaveCompElement("OtherGain")
        IRADistrib.SaveCompElement("IRADistrib")
        TaxableIRADistrib.SaveCompElement("TaxIRADistrib")
        Pensions.SaveCompElement("Pensions")
        TaxablePensions.SaveCompElement("TaxPensions")
        RentalIncome.SaveCompElement("Rental")
        FarmIncLoss.SaveCompElement("FarmInc")
        UnEmpComp.SaveCompElement("UnEmp")
        SSBenefits.SaveCompElement("SSBenefits")
        TaxableSSBenefits.SaveCompElement("TaxSSBenefits")
        OtherIncome.SaveCompElement("OtherInc")
        FedIncTax.SaveCompElement("FedInc")
        StateIncTax.SaveCompElement("StInc")
        SSDeduction.SaveCompElement("SSDeductions")
        MedicareDeduction.SaveCompElement("MedDeductions")
        OtherStWithdrawal.SaveCompElement("OtherStWithdraw")

        ' Closes the element opened above, once all 25 lines have written their elements.
        tw.WriteEndElement()

        ' Only the local reference is cleared; the writer itself is neither flushed nor closed
        ' here.
        tw = Nothing
    End Sub

End Class
