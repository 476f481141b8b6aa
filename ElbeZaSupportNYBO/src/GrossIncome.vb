' Collects gross income inputs for a support case: one amount object per tax, deduction and income
' source, plus notes, descriptions and option codes, and keeps derived totals in step with them.
' Each amount object raises TBDChanged or AmountChanged; the WithEvents handlers recompute the
' affected category total and then TotalAnnualIncome, which also draws on the salary and
' other-member collections passed to the constructor. Derived totals raise PropertyChanged for
' data binding, while user-entered fields mark the CaseManager dirty instead. SaveCompElement
' writes the inputs to the manager's XML writer, and the default GetFieldData property turns field
' tags into print-ready strings.
Imports ElbeZa.SupportNY.Common
Imports System.ComponentModel

Public Class GrossIncome
    Implements ComponentModel.INotifyPropertyChanged

#Region " Class Members and Accessors "

    Private Notes_ As String = ""
    ''' <summary>
    ''' Starts at 2 rather than 0; GetFieldData casts this value to YesNoNAType when printing.
    ''' </summary>
    Private IncomeChangedOption_ As Integer = 2
    ''' <summary>
    ''' Pay period code compared against CalcAmtConvertTypes values in GetAnnualAmount and handed to
    ''' Common.GetWeeklyAmount when printing; it drives the annualizing of deductions.
    ''' </summary>
    Private PayPeriod_ As Integer = 1
    ''' <summary>
    ''' Option code; GetFieldData prints the value 2 as "Non-Taxable" and any other value as its
    ''' TaxApplicationType name.
    ''' </summary>
    Private InterestTaxApplnType_ As Integer
    Private GiftsTaxApplnType_ As Integer
    Private WithEvents yourSSN_ As String = ""
    ''' <summary>
    ''' Sum of the eight deduction amounts as returned by GetAmount, before annualizing by pay
    ''' period.
    ''' </summary>
    Private TotalDeductions_ As Integer
    ''' <summary>
    ''' TotalDeductions scaled to a year by GetAnnualAmount; CalculateTotalAnnualIncome subtracts
    ''' this from the total.
    ''' </summary>
    Private TotalAnnualDeductions_ As Integer
    Private TotalAnnualBonus_ As Integer
    Private TotalPartnershipIncome_ As Integer
    Private TotalAnnualDivAndInt_ As Integer
    Private TotalAnnualAlimony_ As Integer
    ''' <summary>
    ''' Holds the negated sum of the tax preference items, so adding it to the grand total lowers
    ''' that total.
    ''' </summary>
    Private TotalAnnualLessTaxPrefItems_ As Integer
    Private TotalAnnualDisabilityBenefits_ As Integer
    Private TotalAnnualIncome_ As Integer

    Private WithEvents OtherDed1_Desc_ As String = ""
    Private WithEvents OtherDed2_Desc_ As String = ""
    Private WithEvents OtherDed3_Desc_ As String = ""

    ''' <summary>
    ''' Tax and deduction amounts; any TBDChanged or AmountChanged from the eight objects through
    ''' OtherDed3_ runs OnTotalDeductionsChanged.
    ''' </summary>
    Private WithEvents FederalTax_ As SupportNYCalcAmount
    Private WithEvents NYStateTax_ As SupportNYCalcAmount
    Private WithEvents LocalTax_ As SupportNYCalcAmount
    Private WithEvents SocialSecurityTax_ As SupportNYCalcAmount
    Private WithEvents MedicareTax_ As SupportNYCalcAmount
    Private WithEvents OtherDed1_ As SupportNYCalcAmount
    Private WithEvents OtherDed2_ As SupportNYCalcAmount
    Private WithEvents OtherDed3_ As SupportNYCalcAmount
    ''' <summary>
    ''' Income source amounts; each group is wired by Handles clauses to the handler that recomputes
    ''' its category total.
    ''' </summary>
    Private WithEvents Bonus_ As SupportNYCalcAmount
    Private WithEvents Commissions_ As SupportNYCalcAmount
    Private WithEvents FringeBenefits_ As SupportNYCalcAmount
    Private WithEvents PartnershipIncome_ As SupportNYCalcAmount
    Private WithEvents Royalties_ As SupportNYCalcAmount
    Private WithEvents SaleOfAssets_ As SupportNYCalcAmount
    Private WithEvents DividendsIncome_ As SupportNYCalcAmount
    Private WithEvents InterestIncome_ As SupportNYCalcAmount
    Private WithEvents RealEstateIncome_ As SupportNYCalcAmount
    Private WithEvents TrustIncome_ As SupportNYCalcAmount
    Private WithEvents PensionIncome_ As SupportNYCalcAmount
    Private WithEvents AwardsAndPrizes_ As SupportNYCalcAmount
    Private WithEvents LegaciesAndGifts_ As SupportNYCalcAmount
    Private WithEvents AlimonyFromPriorMarriage_ As SupportNYCalcAmount
    Private WithEvents ChildSupFromPriorMarriage_ As SupportNYCalcAmount
    Private WithEvents DeferredComp_ As SupportNYCalcAmount
    Private WithEvents WageLikeIncome_ As SupportNYCalcAmount
    Private WithEvents CapitalGainDed_ As SupportNYCalcAmount
    Private WithEvents Depreciation_ As SupportNYCalcAmount
    Private WithEvents StockOptions_ As SupportNYCalcAmount
    Private WithEvents SSIncome_ As SupportNYCalcAmount
    Private WithEvents UnEmpComp_ As SupportNYCalcAmount
    Private WithEvents DisabilityComp_ As SupportNYCalcAmount
    Private WithEvents WorkersComp_ As SupportNYCalcAmount
    Private WithEvents DisabilityBenefits_ As SupportNYCalcAmount
    Private WithEvents PublicAssistance_ As SupportNYCalcAmount
    Private WithEvents Other_ As SupportNYCalcAmount

    ''' <summary>
    ''' Supplies the dirty flag, the LoadingData flag, the XML writer and the print helper; the
    ''' handlers and SaveCompElement dereference it without a null check.
    ''' </summary>
    Private Manager_ As CaseManager
    Private InternalCall_ As Boolean = False

#End Region

#Region " Properties "

    ''' <summary>
    ''' Forwards the dirty flag to the manager and does nothing when no manager is set, so the
    ''' setters below can call it unconditionally.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Not Manager_ Is Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return Notes_
        End Get

        Set(ByVal Value As String)
            ' Comparing first means reassigning the same text leaves the case clean.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
    Public Property yourSSN() As String
        Get
            Return yourSSN_
        End Get

        Set(ByVal Value As String)
            ' Unlike Notes, this setter stores the value before marking dirty; the order has no
            ' effect here since MarkDirty only touches the manager.
            If yourSSN_ <> Value Then
                yourSSN_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property IncomeChangedOption() As Integer
        Get
            Return IncomeChangedOption_
        End Get

        Set(ByVal Value As Integer)
            If IncomeChangedOption_ <> Value Then
                IncomeChangedOption_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property PayPeriod() As Integer
        Get
            Return PayPeriod_
        End Get

        Set(ByVal Value As Integer)
            ' Only a real change triggers recalculation, so setting the current period again does
            ' no work and does not dirty the case.
            If PayPeriod_ <> Value Then
                PayPeriod_ = Value
                ' Annual deductions depend on the period, so they are rebuilt first and the grand
                ' total then picks up the new annual figure; swapping these calls would leave
                ' TotalAnnualIncome one change behind.
                CalculateTotalAnnualDeductionAmt()
                CalculateTotalAnnualIncome()
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property InterestTaxApplnType() As Integer
        Get
            Return InterestTaxApplnType_
        End Get

        Set(ByVal Value As Integer)
            If InterestTaxApplnType_ <> Value Then
                InterestTaxApplnType_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property GiftsTaxApplnType() As Integer
        Get
            Return GiftsTaxApplnType_
        End Get

        Set(ByVal Value As Integer)
            If GiftsTaxApplnType_ <> Value Then
                GiftsTaxApplnType_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property OtherDed1_Desc() As String
        Get
            Return OtherDed1_Desc_
        End Get
        Set(ByVal Value As String)
            If OtherDed1_Desc_ <> Value Then
                MarkDirty = True
                OtherDed1_Desc_ = Value
            End If
        End Set
    End Property
    Public Property OtherDed2_Desc() As String
        Get
            Return OtherDed2_Desc_
        End Get
        Set(ByVal Value As String)
            If OtherDed2_Desc_ <> Value Then
                MarkDirty = True
                OtherDed2_Desc_ = Value
            End If
        End Set
    End Property
    Public Property OtherDed3_Desc() As String
        Get
            Return OtherDed3_Desc_
        End Get
        Set(ByVal Value As String)
            If OtherDed3_Desc_ <> Value Then
                MarkDirty = True
                OtherDed3_Desc_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The amount objects are read-only references; callers change values through the returned
    ''' object, and its events drive the totals here.
    ''' </summary>
    Public ReadOnly Property FederalTax() As SupportNYCalcAmount
        Get
            Return FederalTax_
        End Get
    End Property
    Public ReadOnly Property NYStateTax() As SupportNYCalcAmount
        Get
            Return NYStateTax_
        End Get
    End Property
    Public ReadOnly Property LocalTax() As SupportNYCalcAmount
        Get
            Return LocalTax_
        End Get
    End Property
    Public ReadOnly Property SocialSecurityTax() As SupportNYCalcAmount
        Get
            Return SocialSecurityTax_
        End Get
    End Property
    Public ReadOnly Property MedicareTax() As SupportNYCalcAmount
        Get
            Return MedicareTax_
        End Get
    End Property
    Public ReadOnly Property OtherDed1() As SupportNYCalcAmount
        Get
            Return OtherDed1_
        End Get
    End Property
    Public ReadOnly Property OtherDed2() As SupportNYCalcAmount
        Get
            Return OtherDed2_
        End Get
    End Property
    Public ReadOnly Property OtherDed3() As SupportNYCalcAmount
        Get
            Return OtherDed3_
        End Get
    End Property
    Public ReadOnly Property Bonus() As SupportNYCalcAmount
        Get
            Return Bonus_
        End Get
    End Property
    Public ReadOnly Property Commissions() As SupportNYCalcAmount
        Get
            Return Commissions_
        End Get
    End Property
    Public ReadOnly Property FringeBenefits() As SupportNYCalcAmount
        Get
            Return FringeBenefits_
        End Get
    End Property
    Public ReadOnly Property PartnershipIncome() As SupportNYCalcAmount
        Get
            Return PartnershipIncome_
        End Get
    End Property
    Public ReadOnly Property Royalties() As SupportNYCalcAmount
        Get
            Return Royalties_
        End Get
    End Property
    Public ReadOnly Property SaleOfAssets() As SupportNYCalcAmount
        Get
            Return SaleOfAssets_
        End Get
    End Property
    Public ReadOnly Property DividendsIncome() As SupportNYCalcAmount
        Get
            Return DividendsIncome_
        End Get
    End Property
    Public ReadOnly Property InterestIncome() As SupportNYCalcAmount
        Get
            Return InterestIncome_
        End Get
    End Property
    Public ReadOnly Property RealEstateIncome() As SupportNYCalcAmount
        Get
            Return RealEstateIncome_
        End Get
    End Property
    Public ReadOnly Property TrustIncome() As SupportNYCalcAmount
        Get
            Return TrustIncome_
        End Get
    End Property
    Public ReadOnly Property PensionIncome() As SupportNYCalcAmount
        Get
            Return PensionIncome_
        End Get
    End Property
    Public ReadOnly Property AwardsAndPrizes() As SupportNYCalcAmount
        Get
            Return AwardsAndPrizes_
        End Get
    End Property
    Public ReadOnly Property LegaciesAndGifts() As SupportNYCalcAmount
        Get
            Return LegaciesAndGifts_
        End Get
    End Property
    Public ReadOnly Property AlimonyFromPriorMarriage() As SupportNYCalcAmount
        Get
            Return AlimonyFromPriorMarriage_
        End Get
    End Property
    Public ReadOnly Property ChildSupFromPriorMarriage() As SupportNYCalcAmount
        Get
            Return ChildSupFromPriorMarriage_
        End Get
    End Property
    Public ReadOnly Property DeferredComp() As SupportNYCalcAmount
        Get
            Return DeferredComp_
        End Get
    End Property
    Public ReadOnly Property WageLikeIncome() As SupportNYCalcAmount
        Get
            Return WageLikeIncome_
        End Get
    End Property
    Public ReadOnly Property CapitalGainDed() As SupportNYCalcAmount
        Get
            Return CapitalGainDed_
        End Get
    End Property
    Public ReadOnly Property Depreciation() As SupportNYCalcAmount
        Get
            Return Depreciation_
        End Get
    End Property
    Public ReadOnly Property StockOptions() As SupportNYCalcAmount
        Get
            Return StockOptions_
        End Get
    End Property
    Public ReadOnly Property SSIncome() As SupportNYCalcAmount
        Get
            Return SSIncome_
        End Get
    End Property
    Public ReadOnly Property UnEmpComp() As SupportNYCalcAmount
        Get
            Return UnEmpComp_
        End Get
    End Property
    Public ReadOnly Property DisabilityComp() As SupportNYCalcAmount
        Get
            Return DisabilityComp_
        End Get
    End Property
    Public ReadOnly Property WorkersComp() As SupportNYCalcAmount
        Get
            Return WorkersComp_
        End Get
    End Property
    Public ReadOnly Property DisabilityBenefits() As SupportNYCalcAmount
        Get
            Return DisabilityBenefits_
        End Get
    End Property
    Public ReadOnly Property PublicAssistance() As SupportNYCalcAmount
        Get
            Return PublicAssistance_
        End Get
    End Property
    Public ReadOnly Property Other() As SupportNYCalcAmount
        Get
            Return Other_
        End Get
    End Property
    ''' <summary>
    ''' Derived totals are set only by the Calculate methods; each setter raises PropertyChanged on
    ''' every assignment, even an unchanged value, and never marks the case dirty.
    ''' </summary>
    Public Property TotalDeductions() As Integer
        Get
            Return TotalDeductions_
        End Get
        Set(ByVal Value As Integer)
            TotalDeductions_ = Value
            NotifyPropertyChanged("TotalDeductions")
        End Set
    End Property
    Public Property TotalAnnualDeductions() As Integer
        Get
            Return TotalAnnualDeductions_
        End Get
        Set(ByVal Value As Integer)
            TotalAnnualDeductions_ = Value
            NotifyPropertyChanged("TotalAnnualDeductions")
        End Set
    End Property
    Public Property TotalAnnualBonus() As Integer
        Get
            Return TotalAnnualBonus_
        End Get
        Set(ByVal Value As Integer)
            TotalAnnualBonus_ = Value
            NotifyPropertyChanged("TotalAnnualBonus")
        End Set
    End Property
    Public Property TotalPartnershipIncome() As Integer
        Get
            Return TotalPartnershipIncome_
        End Get
        Set(ByVal Value As Integer)
            TotalPartnershipIncome_ = Value
            NotifyPropertyChanged("TotalPartnershipIncome")
        End Set
    End Property
    Public Property TotalAnnualDivAndInt() As Integer
        Get
            Return TotalAnnualDivAndInt_
        End Get
        Set(ByVal Value As Integer)
            TotalAnnualDivAndInt_ = Value
            NotifyPropertyChanged("TotalAnnualDivAndInt")
        End Set
    End Property
    Public Property TotalAnnualAlimony() As Integer
        Get
            Return TotalAnnualAlimony_
        End Get
        Set(ByVal Value As Integer)
            TotalAnnualAlimony_ = Value
            NotifyPropertyChanged("TotalAnnualAlimony")
        End Set
    End Property
    Public Property TotalAnnualLessTaxPrefItems() As Integer
        Get
            Return TotalAnnualLessTaxPrefItems_
        End Get
        Set(ByVal Value As Integer)
            TotalAnnualLessTaxPrefItems_ = Value
            NotifyPropertyChanged("TotalAnnualLessTaxPrefItems")
        End Set
    End Property
    Public Property TotalAnnualDisabilityBenefits() As Integer
        Get
            Return TotalAnnualDisabilityBenefits_
        End Get
        Set(ByVal Value As Integer)
            TotalAnnualDisabilityBenefits_ = Value
            NotifyPropertyChanged("TotalAnnualDisabilityBenefits")
        End Set
    End Property
    Public Property TotalAnnualIncome() As Integer
        Get
            Return TotalAnnualIncome_
        End Get
        Set(ByVal Value As Integer)
            TotalAnnualIncome_ = Value
            NotifyPropertyChanged("TotalAnnualIncome")
        End Set
    End Property
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Both collections must be non-null before any calculation runs, since
    ''' CalculateTotalAnnualIncome reads them directly; assigning the WithEvents fields here
    ''' attaches their TotalChanged handlers.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager, ByVal SalaryOrWage As SalaryOrWage, ByVal OtherEmployedMember As OtherEmployedMember)
        Manager_ = Manager

        SalaryOrWage_ = SalaryOrWage
        OtherEmployedMember_ = OtherEmployedMember

        ' Every amount is created with the Weekly convert type; assigning each WithEvents field
        ' attaches the Handles clauses below, so recalculation is live from construction.
        FederalTax_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        NYStateTax_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        LocalTax_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        SocialSecurityTax_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        MedicareTax_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        OtherDed1_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        OtherDed2_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        OtherDed3_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        Bonus_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        Commissions_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        FringeBenefits_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        PartnershipIncome_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        Royalties_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        SaleOfAssets_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        DividendsIncome_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        InterestIncome_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        RealEstateIncome_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        TrustIncome_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        PensionIncome_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        AwardsAndPrizes_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        LegaciesAndGifts_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        AlimonyFromPriorMarriage_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        ChildSupFromPriorMarriage_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        DeferredComp_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        WageLikeIncome_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        CapitalGainDed_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        Depreciation_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        StockOptions_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        SSIncome_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        UnEmpComp_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        DisabilityComp_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        WorkersComp_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        DisabilityBenefits_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        PublicAssistance_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
        Other_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Weekly)
    End Sub

#End Region

#Region " Events "

    Friend Event AmountChanged As EventHandler
    Public Event PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
#End Region

#Region " CCollectionContained Members "

    Private WithEvents SalaryOrWage_ As SalaryOrWage
    Private WithEvents OtherEmployedMember_ As OtherEmployedMember


#End Region

#Region " Total Income handlers "

    ''' <summary>
    ''' Raised after annual deductions are recomputed, letting dependent fields refresh; it is sent
    ''' with Nothing for both sender and args.
    ''' </summary>
    Friend Event TotalDeductionsChanged As EventHandler

    ''' <summary>
    ''' Central raise point for PropertyChanged; the string passed must match the property name
    ''' exactly for bindings to refresh.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))

    End Sub
#End Region

#Region " Save Method "

    ''' <summary>
    ''' Writes one element named compName with scalar fields as attributes and each amount as a
    ''' nested child element; derived totals are not written and are rebuilt by the Calculate
    ''' methods.
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)


        ' All amount objects write through this same manager writer, which is why their elements
        ' nest inside the one opened here.
        With Manager_.TextWriter
            ' Attributes must be written before any child element, so every WriteAttributeString
            ' call stays ahead of the first SaveCompElement call.
            .WriteStartElement(compName)
            .WriteAttributeString("Notes", Notes)
            .WriteAttributeString("other_ded1_desc", OtherDed1_Desc)
            .WriteAttributeString("other_ded2_desc", OtherDed2_Desc)
            .WriteAttributeString("other_ded3_desc", OtherDed3_Desc)
            .WriteAttributeString("your_ssn", yourSSN)
            ' Integer properties are converted implicitly to strings for the attribute value.
            .WriteAttributeString("pay_period", PayPeriod)
            .WriteAttributeString("income_changed_option", IncomeChangedOption)
            .WriteAttributeString("interest_taxApplnType", InterestTaxApplnType)
            ' Attribute names here are the keys the loader must match, so renaming one changes the
            ' saved format.
            .WriteAttributeString("GiftsApplnApplnType", GiftsTaxApplnType)

            ' Child element order follows this list; each amount serializes itself under the given
            ' tag.
            FederalTax.SaveCompElement("federal_tax")
            NYStateTax.SaveCompElement("nystate_tax")
            LocalTax.SaveCompElement("local_tax")
            SocialSecurityTax.SaveCompElement("socialsecurity_tax")
            MedicareTax.SaveCompElement("medicare_tax")
            OtherDed1.SaveCompElement("other_ded1")
            OtherDed2.SaveCompElement("other_ded2")
            OtherDed3.SaveCompElement("other_ded3")
            Bonus.SaveCompElement("bonus")
            Commissions.SaveCompElement("commissions")
            FringeBenefits.SaveCompElement("fringe_benefits")
            PartnershipIncome.SaveCompElement("partnership_income")
            Royalties.SaveCompElement("royalties")
            SaleOfAssets.SaveCompElement("saleofassets")
            DividendsIncome.SaveCompElement("dividends_income")
            InterestIncome.SaveCompElement("interest_income")
            RealEstateIncome.SaveCompElement("realestate_income")
            TrustIncome.SaveCompElement("trust_income")
            PensionIncome.SaveCompElement("pension_income")
            AwardsAndPrizes.SaveCompElement("awards_and_prizes")
            LegaciesAndGifts.SaveCompElement("legacies_and_gifts")
            AlimonyFromPriorMarriage.SaveCompElement("alimonyfrompriormarriage")
            ChildSupFromPriorMarriage.SaveCompElement("childsupfrompriormarriage")
            DeferredComp.SaveCompElement("deferred_comp")
            WageLikeIncome.SaveCompElement("wagelikeincome")
            CapitalGainDed.SaveCompElement("capitalgain_ded")
            Depreciation.SaveCompElement("Depreciation")
            StockOptions.SaveCompElement("stockoptions")
            SSIncome.SaveCompElement("ssincome")
            UnEmpComp.SaveCompElement("unemp_comp")
            DisabilityComp.SaveCompElement("disability_comp")
            WorkersComp.SaveCompElement("workers_comp")
            DisabilityBenefits.SaveCompElement("disability_benefits")
            PublicAssistance.SaveCompElement("public_assistance")
            Other.SaveCompElement("other")

            ' Closes the element opened above, after all nested amount elements.
            .WriteEndElement()
        End With
    End Sub

#End Region

#Region "Calculation Methods "

#Region "Out of boundary events "

#Region "Event Handlers "
    ''' <summary>
    ''' All eight tax and deduction amounts funnel here; the per-period sum, its annual value and
    ''' the grand total are rebuilt in that order.
    ''' </summary>
    Private Sub OnTotalDeductionsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FederalTax_.TBDChanged, NYStateTax_.TBDChanged, LocalTax_.TBDChanged, FederalTax_.AmountChanged, NYStateTax_.AmountChanged, LocalTax_.AmountChanged, SocialSecurityTax_.TBDChanged, SocialSecurityTax_.AmountChanged, MedicareTax_.TBDChanged, MedicareTax_.AmountChanged, OtherDed1_.TBDChanged, OtherDed1_.AmountChanged, OtherDed2_.TBDChanged, OtherDed2_.AmountChanged, OtherDed3_.TBDChanged, OtherDed3_.AmountChanged
        ' While the manager is loading data, changes fire as fields are filled in one by one, so
        ' recalculation is skipped and totals stay stale until a later change or
        ' UpdateCalculations.
        If Not Manager_.LoadingData Then
            CalculateTotalDeductionAmt()
            CalculateTotalAnnualIncome()
        End If
    End Sub

    ''' <summary>
    ''' Bonus, commissions and fringe benefits feed TotalAnnualBonus, which must be current before
    ''' the grand total is summed.
    ''' </summary>
    Private Sub OnTotalBonusChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bonus_.TBDChanged, Bonus_.AmountChanged, Commissions_.TBDChanged, Commissions_.AmountChanged, FringeBenefits_.TBDChanged, FringeBenefits_.AmountChanged
        If Not Manager_.LoadingData Then
            CalculateTotalBonusAmt()
            CalculateTotalAnnualIncome()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the partnership, royalties and asset-sale total and then the grand total.
    ''' </summary>
    Private Sub OnTotalPartnershipIncChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartnershipIncome_.TBDChanged, PartnershipIncome_.AmountChanged, Royalties_.TBDChanged, Royalties_.AmountChanged, SaleOfAssets_.TBDChanged, SaleOfAssets_.AmountChanged
        If Not Manager_.LoadingData Then
            CalculateTotalPartnershipIncome()
            CalculateTotalAnnualIncome()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the dividends plus interest total and then the grand total.
    ''' </summary>
    Private Sub OnTotalDivAndIntChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DividendsIncome_.TBDChanged, DividendsIncome_.AmountChanged, InterestIncome_.TBDChanged, InterestIncome_.AmountChanged
        If Not Manager_.LoadingData Then
            CalculateDivAndIntIncome()
            CalculateTotalAnnualIncome()
        End If
    End Sub

    ''' <summary>
    ''' Alimony, prior child support, deferred compensation and wage-like income share one total
    ''' here.
    ''' </summary>
    Private Sub OnTotalAlimonyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlimonyFromPriorMarriage_.TBDChanged, AlimonyFromPriorMarriage_.AmountChanged, ChildSupFromPriorMarriage_.TBDChanged, ChildSupFromPriorMarriage_.AmountChanged, DeferredComp_.TBDChanged, DeferredComp_.AmountChanged, WageLikeIncome_.TBDChanged, WageLikeIncome_.AmountChanged
        If Not Manager_.LoadingData Then
            CalculateTotalAlimony()
            CalculateTotalAnnualIncome()
        End If
    End Sub

    ''' <summary>
    ''' Tax preference changes update the negated total before the grand total is rebuilt.
    ''' </summary>
    Private Sub OnTotalTaxPrefChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapitalGainDed_.TBDChanged, CapitalGainDed_.AmountChanged, Depreciation_.TBDChanged, Depreciation_.AmountChanged, StockOptions_.TBDChanged, StockOptions_.AmountChanged
        If Not Manager_.LoadingData Then
            CalculateTotalTaxPrefItems()
            CalculateTotalAnnualIncome()
        End If
    End Sub

    ''' <summary>
    ''' Unemployment, disability and workers' compensation feed TotalAnnualDisabilityBenefits;
    ''' DisabilityBenefits_ is not in this Handles list.
    ''' </summary>
    Private Sub OnTotalDisabilityChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnEmpComp_.TBDChanged, UnEmpComp_.AmountChanged, DisabilityComp_.TBDChanged, DisabilityComp_.AmountChanged, WorkersComp_.TBDChanged, WorkersComp_.AmountChanged
        If Not Manager_.LoadingData Then
            CalculateTotalDisability()
            CalculateTotalAnnualIncome()
        End If
    End Sub

    ''' <summary>
    ''' These amounts are added into the grand total directly with no category total, so only the
    ''' grand total needs rebuilding.
    ''' </summary>
    Private Sub OnTotalAnnualIncome(ByVal sender As Object, ByVal e As System.EventArgs) Handles RealEstateIncome_.TBDChanged, RealEstateIncome_.AmountChanged, TrustIncome_.TBDChanged, TrustIncome_.AmountChanged, PensionIncome_.TBDChanged, PensionIncome_.AmountChanged, AwardsAndPrizes_.TBDChanged, AwardsAndPrizes_.AmountChanged, LegaciesAndGifts_.TBDChanged, LegaciesAndGifts_.AmountChanged, SSIncome_.TBDChanged, SSIncome_.AmountChanged, PublicAssistance_.TBDChanged, PublicAssistance_.AmountChanged, Other_.TBDChanged, Other_.AmountChanged
        If Not Manager_.LoadingData Then
            CalculateTotalAnnualIncome()
        End If
    End Sub

    ''' <summary>
    ''' The salary and other-member collections raise TotalChanged; their values enter only the
    ''' grand total.
    ''' </summary>
    Private Sub OnCollectionTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalaryOrWage_.TotalChanged, OtherEmployedMember_.TotalChanged

        If Not Manager_.LoadingData Then
            CalculateTotalAnnualIncome()
        End If
    End Sub

#End Region

#Region "Calculations"
    ''' <summary>
    ''' Per-period sum of the five taxes and three other deductions; it then annualizes, so callers
    ''' need not call CalculateTotalAnnualDeductionAmt themselves.
    ''' </summary>
    Private Sub CalculateTotalDeductionAmt()
        TotalDeductions = FederalTax_.GetAmount + NYStateTax_.GetAmount + LocalTax_.GetAmount + _
                            SocialSecurityTax_.GetAmount + MedicareTax_.GetAmount + _
                            OtherDed1_.GetAmount + OtherDed2_.GetAmount + OtherDed3_.GetAmount

        CalculateTotalAnnualDeductionAmt()

    End Sub

    Private Sub CalculateTotalAnnualDeductionAmt()
        ' The multiplier is chosen from the PayPeriod property; with Weekly and 200 per period
        ' this gives 52.18 × 200 = 10436.
        TotalAnnualDeductions = GetAnnualAmount(PayPeriod, TotalDeductions)

        'mark dependent fields within the gross income object
        RaiseEvent TotalDeductionsChanged(Nothing, Nothing)
    End Sub
    Private Sub CalculateTotalBonusAmt()
        ' Sums GetAmount of each item as returned, with no pay-period scaling, unlike the
        ' deduction total.
        TotalAnnualBonus = Bonus.GetAmount + Commissions.GetAmount + FringeBenefits.GetAmount
    End Sub
    Private Sub CalculateTotalPartnershipIncome()
        TotalPartnershipIncome = PartnershipIncome.GetAmount + Royalties.GetAmount + SaleOfAssets.GetAmount
    End Sub
    Private Sub CalculateDivAndIntIncome()
        TotalAnnualDivAndInt = DividendsIncome.GetAmount + InterestIncome.GetAmount
    End Sub
    Private Sub CalculateTotalAlimony()
        TotalAnnualAlimony = AlimonyFromPriorMarriage_.GetAmount + ChildSupFromPriorMarriage_.GetAmount + DeferredComp_.GetAmount + WageLikeIncome_.GetAmount
    End Sub
    Private Sub CalculateTotalTaxPrefItems()
        ' Negated so the grand total can add it; CapitalGainDed 1000 and Depreciation 500 give
        ' −1500, lowering income by 1500.
        TotalAnnualLessTaxPrefItems = -(CapitalGainDed_.GetAmount + Depreciation_.GetAmount + StockOptions_.GetAmount)
    End Sub
    Private Sub CalculateTotalDisability()
        TotalAnnualDisabilityBenefits = UnEmpComp_.GetAmount + DisabilityComp_.GetAmount + WorkersComp_.GetAmount
    End Sub
    ''' <summary>
    ''' Reads the stored category totals, so each must already be current; the handlers above
    ''' refresh the relevant one first. Example: salary 50000, annual deductions 10436, bonus total
    ''' 2000, all else 0 gives 50000 − 10436 + 2000 = 41564.
    ''' </summary>
    Private Sub CalculateTotalAnnualIncome()

        'Annual Deductions will be negative numbers
        TotalAnnualIncome = SalaryOrWage_.TotalAnnualSalaryOrWages - TotalAnnualDeductions + _
                            TotalAnnualBonus + TotalPartnershipIncome + TotalAnnualDivAndInt + _
                TotalAnnualAlimony + TotalAnnualLessTaxPrefItems + TotalAnnualDisabilityBenefits + _
                  RealEstateIncome_.GetAmount + TrustIncome_.GetAmount + PensionIncome_.GetAmount + _
                  AwardsAndPrizes.GetAmount + LegaciesAndGifts_.GetAmount + SSIncome_.GetAmount + _
                  PublicAssistance_.GetAmount + Other_.GetAmount + OtherEmployedMember_.TotalCurrentValue
    End Sub

    ''' <summary>
    ''' Maps the pay period to a yearly multiplier; the result is stored in an Integer, so
    ''' fractional products are rounded, e.g. weekly 3 gives 156.54 and becomes 157.
    ''' </summary>
    Private Function GetAnnualAmount(ByVal Period As Integer, ByVal PayPeriodAmt As Integer)
        Dim Val As Integer
        'following logic is taken from consrtucon tab of PA -- sum('Gross Income'!BU4:BU99)-52.18*sum('Gross Income'!BU4:BU99)
        Select Case PayPeriod
            Case CalcAmtConvertTypes.Weekly
                Val = 52.18 * PayPeriodAmt
            Case CalcAmtConvertTypes.BiWeekly
                ' BiWeekly uses half the weekly factor: 100 per period gives 2609 a year.
                Val = 26.09 * PayPeriodAmt
            Case CalcAmtConvertTypes.SemiMonthly
                Val = 24 * PayPeriodAmt
            Case CalcAmtConvertTypes.Monthly
                Val = 12 * PayPeriodAmt
            Case CalcAmtConvertTypes.Quarterly
                Val = 4 * PayPeriodAmt
            Case CalcAmtConvertTypes.Annually
                Val = PayPeriodAmt
        End Select
        Return Val
    End Function

#End Region

#End Region

#End Region

#Region "Externally Callable functions "
    ''' <summary>
    ''' Rebuilds every derived total in dependency order, category totals before TotalAnnualIncome;
    ''' this also works while handlers are suppressed during loading.
    ''' </summary>
    Public Sub UpdateCalculations()
        CalculateTotalDeductionAmt()
        CalculateTotalAnnualDeductionAmt()
        CalculateTotalBonusAmt()
        CalculateTotalPartnershipIncome()
        CalculateDivAndIntIncome()
        CalculateTotalAlimony()
        CalculateTotalTaxPrefItems()
        CalculateTotalDisability()
        CalculateTotalAnnualIncome()
    End Sub
#End Region

#Region " FtpMethods "

    ''' <summary>
    ''' Returns an empty string when the amount holds DBNull, so a blank input prints blank rather
    ''' than as zero; otherwise the amount is converted to weekly via the pay period and formatted
    ''' by the manager's print helper.
    ''' </summary>
    Private Function GetPrintSupCalAmt(ByVal CalObj As SupportNYCalcAmount) As String
        If CalObj.Amount Is System.DBNull.Value Then
            GetPrintSupCalAmt = ""
        Else
            GetPrintSupCalAmt = Manager_.PrintBO.GetPrintAmount(Common.GetWeeklyAmount(PayPeriod, CalObj.GetAmount))
        End If
    End Function

#End Region

    ''' <summary>
    ''' Default property mapping a print field tag to display text; the tax and deduction tags print
    ''' weekly amounts, the category totals print annual values with a currency format.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            ' Starts as Nothing so any tag not matched below reaches the throw at the end.
            GetFieldData = Nothing
            Select Case FieldName
                Case "FedTax"
                    ' The eight tax and deduction tags share GetPrintSupCalAmt, which handles
                    ' DBNull and weekly conversion.
                    GetFieldData = GetPrintSupCalAmt(FederalTax)
                Case "NYStateTax"
                    GetFieldData = GetPrintSupCalAmt(NYStateTax)
                Case "LocalTax"
                    GetFieldData = GetPrintSupCalAmt(LocalTax)
                Case "SSTax"
                    GetFieldData = GetPrintSupCalAmt(SocialSecurityTax)
                Case "MedicareTax"
                    GetFieldData = GetPrintSupCalAmt(MedicareTax)
                Case "OtherDed1"
                    GetFieldData = GetPrintSupCalAmt(OtherDed1)
                Case "OtherDed2"
                    GetFieldData = GetPrintSupCalAmt(OtherDed2)
                Case "OtherDed3"
                    GetFieldData = GetPrintSupCalAmt(OtherDed3)

                Case "YourSSN"
                    ' The stored SSN is passed to a shared formatter rather than printed as
                    ' stored.
                    GetFieldData = Common.GetFormattedSSNString(yourSSN)
                Case "OtherDed1_Desc"
                    GetFieldData = OtherDed1_Desc
                Case "OtherDed2_Desc"
                    GetFieldData = OtherDed2_Desc
                Case "OtherDed3_Desc"
                    GetFieldData = OtherDed3_Desc

                Case "TotalBonus"
                    ' Positive values use the first format section, so 12345 prints as $12,345 and
                    ' 0 as $0; negatives use the second section, which wraps the value in
                    ' parentheses.
                    GetFieldData = Format(TotalAnnualBonus, "$#,##0;($-#,##0)")
                Case "TotalPartnership"
                    GetFieldData = Format(TotalPartnershipIncome, "$#,##0;($-#,##0)")
                Case "TotalDivAndInt"
                    GetFieldData = Format(TotalAnnualDivAndInt, "$#,##0;($-#,##0)")
                Case "REIncome"
                    ' Single income items use each amount's own GetPrintAmount rather than this
                    ' class's currency format.
                    GetFieldData = RealEstateIncome.GetPrintAmount
                Case "TrustIncome"
                    GetFieldData = TrustIncome.GetPrintAmount
                Case "PensionInc"
                    GetFieldData = PensionIncome.GetPrintAmount
                Case "Awards"
                    GetFieldData = AwardsAndPrizes.GetPrintAmount
                Case "Legacies"
                    GetFieldData = LegaciesAndGifts.GetPrintAmount
                Case "TotalIncFromOtherSrc"
                    ' This tag prints the alimony group total.
                    GetFieldData = Format(TotalAnnualAlimony, "$#,##0;($-#,##0)")
                Case "CapGain"
                    GetFieldData = CapitalGainDed.GetPrintAmount
                Case "StockOptions"
                    GetFieldData = StockOptions.GetPrintAmount
                Case "Depreciation"
                    GetFieldData = Depreciation.GetPrintAmount
                Case "TotalAnnualLessTaxPrefItems"
                    GetFieldData = Format(TotalAnnualLessTaxPrefItems, "$#,##0;($-#,##0)")
                Case "SSIncome"
                    GetFieldData = SSIncome.GetPrintAmount
                Case "TotalDisabilityBenefits"
                    GetFieldData = Format(TotalAnnualDisabilityBenefits, "$#,##0;($-#,##0)")
                Case "PublicAssistance"
                    GetFieldData = PublicAssistance.GetPrintAmount
                Case "Other"
                    GetFieldData = Other.GetPrintAmount
                Case "TotalIncome"
                    GetFieldData = Format(TotalAnnualIncome, "$#,##0;($-#,##0)")

                Case "IncomeChangedOption"
                    ' The stored integer is shown as the YesNoNAType member name.
                    GetFieldData = CType(IncomeChangedOption, YesNoNAType).ToString
                Case "InterestTaxApplnType"
                    ' The value 2 prints as "Non-Taxable"; other values print their
                    ' TaxApplicationType member name.
                    If InterestTaxApplnType = 2 Then
                        GetFieldData = "Non-Taxable"
                    Else
                        GetFieldData = CType(InterestTaxApplnType, TaxApplicationType).ToString
                    End If
                Case "GiftsTaxApplnType"
                    If GiftsTaxApplnType = 2 Then
                        GetFieldData = "Non-Taxable"
                    Else
                        GetFieldData = CType(GiftsTaxApplnType, TaxApplicationType).ToString
                    End If

            End Select
            ' An unknown tag, or any branch that yields Nothing, raises an exception naming the
            ' tag instead of returning an empty value.
            If GetFieldData Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
        End Get
    End Property
End Class
