' Holds the shared constants and enumerations for the divorce-financials program, plus two small
' helpers. CDFEnum only declares values, and many of its enums give several names to one
' underlying number, so code may test or store any alias and get the same integer. Common opens
' current-user registry keys, creating them on first use. It also copies the rows that match a
' filter into a new table with the source schema. No member keeps state, so no call order is
' needed.
Imports ElbeZa.CDF.[Enum]

''' <summary>
''' Acts only as a container: its members are constants and nested enums, referenced as
''' CDFEnum.Name, and it carries no instance state.
''' </summary>
Public Class CDFEnum
    'Application Info
    Public Const ApplicationTextPrefix As String = "Divorce Financials"

    Public Const MinSharedPercentage As Integer = 28
    Public Const OverNightAdjFactor As Double = 0.37
    Public Const SharedParentingAdjFactor As Double = 0.38

    Public Const EQUAL_PARENTING_OVER_NIGHT As Integer = 182

    ''' <summary>
    ''' Only 1 to 4 are distinct values; every other member is an alias, so AB and RALVsCSReport
    ''' both equal 3 and CSP equals 2. Several names share one value, so Enum.ToString or GetName
    ''' returns one of them with no defined choice. Store and compare the integer rather than the
    ''' text.
    ''' </summary>
    Public Enum AliVsCSReport
        TaxAnalysis = 1     'deprecated
        AlimonyAndChildSupportPaymentCases = 2
        AlimonyReceiverBasedPaymentScenarios = 3
        AlimonyCSTradeOff = 4
        AliVsCS_Report = TaxAnalysis
        A_CS_PaySummary = AlimonyAndChildSupportPaymentCases
        AliVsCSReport = AlimonyAndChildSupportPaymentCases
        APTVsCSReport = AlimonyAndChildSupportPaymentCases
        AlimonyVsChildPayment = AlimonyAndChildSupportPaymentCases
        GeneralAliVsCS = AlimonyAndChildSupportPaymentCases
        AlimonyChildPaymentReport = AlimonyAndChildSupportPaymentCases
        AlimonyChildPayment = AlimonyAndChildSupportPaymentCases
        CSP = AlimonyAndChildSupportPaymentCases
        ChildSupportByAlimony = AlimonyAndChildSupportPaymentCases
        PayorGetDefaultAlimonyBased = AlimonyAndChildSupportPaymentCases
        Ali_Rec_PaySummary = AlimonyReceiverBasedPaymentScenarios
        RALVsCSReport = AlimonyReceiverBasedPaymentScenarios
        RecieverChildPayment = AlimonyReceiverBasedPaymentScenarios
        CombinedAliVsCS = AlimonyReceiverBasedPaymentScenarios
        ReceiverAlimonyBudgetReport = AlimonyReceiverBasedPaymentScenarios
        ReceiverAlimonyBudget = AlimonyReceiverBasedPaymentScenarios
        AB = AlimonyReceiverBasedPaymentScenarios
        AlimonyByChildSupport = AlimonyReceiverBasedPaymentScenarios
        PayorMinAliFromCSNTI = AlimonyReceiverBasedPaymentScenarios
        A_CS_Tradeoffs = AlimonyCSTradeOff
    End Enum

    Public Enum AliCSPaymentParamType
        ChildSupportParam = 1
        AlimonyParam = 2
    End Enum

    Public Enum TransType
        Income = 1
        Expense = 2
    End Enum

    ''' <summary>
    ''' Three tree depths, 1 to 3. Account is another name for the top level and Transaction for the
    ''' bottom one, so a test such as level = Statement also matches Transaction.
    ''' </summary>
    Public Enum LifeStyleTreeLevel
        ActType = 1
        ActName = 2
        Statement = 3
        AccountTypeLevel = ActType
        AccountNameLevel = ActName
        StatementLevel = Statement
        Account = ActType
        Transaction = Statement
    End Enum

    ''' <summary>
    ''' Male and Female share 1 and 2 with the Gender enum below, so they convert between the two by
    ''' integer cast; Unisex = 3 exists only here.
    ''' </summary>
    Public Enum GenderType
        Male = 1
        Female = 2
        Unisex = 3
    End Enum

    ''' <summary>
    ''' The values 1 and 2 here differ from the year numbers in LifeExpectancyTableYear (1994,
    ''' 2000), so converting between the two enums needs a mapping, not a cast.
    ''' </summary>
    Public Enum LifeExpectancyType
        UP94 = 1
        RP2000 = 2
        Ind = UP94
        UKTi = RP2000
    End Enum

    ''' <summary>
    ''' Each value is the year itself, so CInt(LifeExpectancyTableYear.RP2000) gives 2000.
    ''' </summary>
    Public Enum LifeExpectancyTableYear
        UP94 = 1994
        RP2000 = 2000
        Ind1994 = UP94
        Ind2000 = RP2000
    End Enum

    ''' <summary>
    ''' Combines table family and gender handling into 1 to 4: (LifeExpectancyType − 1) × 2, plus 1
    ''' for gender-specific or plus 2 for unisex; RP2000 unisex gives (2 − 1) × 2 + 2 = 4.
    ''' </summary>
    Public Enum LifeExpectancyTable
        UP94GenderSpecific = 1
        UP94Unisex = 2
        RP2000GenderSpecific = 3
        RP2000Unisex = 4
        Ind1994 = UP94GenderSpecific
        Ind1994Unisex = UP94Unisex
        UKTi2000 = RP2000GenderSpecific
    End Enum

    Public Enum PayorStatus
        CustodialParent = 1
        NonCustodialParent = 2
    End Enum

    ''' <summary>
    ''' Dollar and Percentage are second names for 1 and 2; values 3 and 4 have no aliases.
    ''' </summary>
    Public Enum DistributionType
        Amount = 1
        Percent = 2
        PadOwingToSpouse = 3
        PerOfNetAmt = 4
        Dollar = Amount
        Percentage = Percent
    End Enum

    ''' <summary>
    ''' Payor = 1 and Receiver = 2 match ALPartyType.H and W and the PensionEnum values, so casts
    ''' across those enums keep the party.
    ''' </summary>
    Public Enum PartyType
        Payor = 1
        Receiver = 2
        Recipient = Receiver
        Client01 = Payor
        NONEJERSEY = Receiver
    End Enum

    ''' <summary>
    ''' Libility and NavGrp are further names for 2 and 1.
    ''' </summary>
    Public Enum AssetLiability
        Assets = 1
        Liabilities = 2
        Asset = Assets
        Liability = Liabilities
        Libility = Liabilities
        NavGrp = Assets
    End Enum

    ''' <summary>
    ''' It has no explicit values, so assets = 0 and liabilities = 1, one less than
    ''' AssetLiability.Assets and Liabilities; a direct cast between the two is off by one.
    ''' </summary>
    Public Enum ExportGroup
        assets
        liabilities
    End Enum
    ''' <summary>
    ''' Only RealProperty is numbered, and the next ten follow implicitly: BankAcctsCDs = 2 through
    ''' Others = 11. Inserting a member before Others renumbers everything after it, so new groups
    ''' belong after Others or need explicit values.
    ''' </summary>
    Public Enum AssetGroup
        RealProperty = 1
        BankAcctsCDs
        Vehicles
        TangiblePersonalProperty
        StocksAndBonds
        PensionRetirementPlans
        IRAs
        BusinessesPartnerships
        LifeInsurance
        LoanReceivables
        Others
        RealEstate = RealProperty
        RealProperties = RealProperty
        Real_Property = RealProperty
        BankCD = BankAcctsCDs
        BanksAndCDs = BankAcctsCDs
        CD_MMF = BankAcctsCDs
        bankAccounts = BankAcctsCDs
        Vehicle = Vehicles
        TPP = TangiblePersonalProperty
        Tangible_Property = TangiblePersonalProperty
        Stock = StocksAndBonds
        Stock_Bonds = StocksAndBonds
        Pension = PensionRetirementPlans
        PensionOrRetirements = PensionRetirementPlans
        IRA = IRAs
        IRA_Keogh = IRAs
        Business = BusinessesPartnerships
        BusinessPartner = BusinessesPartnerships
        Life_Insurance = LifeInsurance
        Loan = LoanReceivables
        Loan_Receivables = LoanReceivables
        loansReceivable = LoanReceivables
        OtherAssets = Others
        Other_Assets = Others
        other = Others
    End Enum

    ''' <summary>
    ''' Mortgages through OtherShortTermDebts run 1 to 4 implicitly. realEstate here equals 1, like
    ''' AssetGroup.RealEstate, but it belongs to a different enum.
    ''' </summary>
    Public Enum LibilityGroup
        Mortgages = 1
        OtherLongTermDebts
        RevolvingCharges
        OtherShortTermDebts
        Mortgage = Mortgages
        realEstate = Mortgages
        OtherLTD = OtherLongTermDebts
        OtherLongTerm = OtherLongTermDebts
        OLT = OtherLongTermDebts
        longtermDebts = OtherLongTermDebts
        Revolving = RevolvingCharges
        OtherSTD = OtherShortTermDebts
        OtherShortTerm = OtherShortTermDebts
        OST = OtherShortTermDebts
        shorttermDebts = OtherShortTermDebts
    End Enum

    Public Enum TaxType
        Taxable = 1
        NonTaxable
    End Enum

    ''' <summary>
    ''' The four regular categories run 1 to 4, bounded by FirstCategory and LastCategory. A loop
    ''' For c = FirstCategory To LastCategory visits Income, Adjustment, Deduction and TaxCredit and
    ''' skips AMTSelfCalcEntry at 99.
    ''' </summary>
    Public Enum Category
        Income = 1
        Adjustment
        Deduction
        TaxCredit
        AMTSelfCalcEntry = 99

        FirstCategory = 1
        LastCategory = 4
        Gross = Income
        Adjustments = Adjustment
        StateAdjustment = Adjustment
        Deductions = Deduction
        ItemizedDeduction = Deduction
        ItemizedDeductions = Deduction
        ItemDed = Deduction
        StateItemizedDeduction = Deduction
        Credit = TaxCredit
        FedTaxCredit = TaxCredit
        Tax = TaxCredit
        AMT = AMTSelfCalcEntry
        InformationOnly = AMTSelfCalcEntry
    End Enum

    ''' <summary>
    ''' TaxCredit is 3 here but 4 in Category, so a TaxCredit value must not be cast from one enum
    ''' to the other.
    ''' </summary>
    Public Enum ReductionType
        Deduction = 1
        Exemption
        TaxCredit
        Fed = Deduction
        Num = Exemption
        Credit = TaxCredit
        BeginIncome = Deduction
    End Enum

    ''' <summary>
    ''' Values are mostly sequential but leave gaps. 10 is unused because RentalIncome = 9 precedes
    ''' 11. 25 is unused because RailroadRetirementBenefits lands on 24 before the explicit 26. 28
    ''' to 41 are skipped before 42. The explicit numbers pin the later items, so new items fit only
    ''' into the gaps or at the end.
    ''' </summary>
    Public Enum DataItem
        SalariesWagesTips = 1
        SelfEmploymentIncomeLoss
        BonusesRoyalties
        OvertimePartTimeSeverancePay
        ImputedIncome
        PropertyGains
        InterestOrdinaryDividends
        CapitalGainOrLoss
        RentalIncome
        AnnuitiesInterestInTrusts = 11
        LifeInsuranceEndowmentContracts
        TaxableRetirementPlanDistributions
        TaxablePersonalInjuryCivilLawsuit
        InterestInDecedentsEstateTrust
        TaxableDisabilityGrantsPayments
        ProfitSharingPlans
        NetGamblingWinnings
        TaxableIncomeTaxCreditsRebates
        UnreportedCashIncome
        ValueInkindBenefits
        SocialSecurityRetirementBenefits
        SocialSecurityDisabilityBenefits
        RailroadRetirementBenefits
        TaxableWorkerComp = 26
        UnemploymentCompensation

        AllOtherFederalStateTaxableIncome = 42
        AllOtherFederalTaxableOnlyIncome = 43
    End Enum

    Public Enum LSAnalysisFor
        Payor = 1
        Receiver = 2
        Joint = 3
    End Enum

    ''' <summary>
    ''' Weekly, Monthly and Yearly have the same 1 to 3 as PaymentTypeEnum's Weekly, Monthly and
    ''' Annually, and PaymentDuration matches PaymentDurationTypeEnum, so each pair converts by
    ''' cast.
    ''' </summary>
    Public Enum PaymentFrequency
        Weekly = 1
        Monthly = 2
        Yearly = 3
    End Enum

    Public Enum PaymentDuration
        Months = 1
        Years = 2
    End Enum

    ''' <summary>
    ''' LatestVer is the literal 400, not a reference to v400, so adding a newer version means
    ''' changing LatestVer by hand. The VER_ names alias the v names.
    ''' </summary>
    Public Enum DFFileVersionNum
        v200 = 200
        v300 = 300
        v301 = 301 '2001/02/22
        v302 = 302 '2001/10/16
        v303 = 303 '2002/2/19
        v400 = 400 '2002/3/13
        'define latest version here
        LatestVer = 400
        VER_200 = v200
        VER_300 = v300
        VER_301 = v301
        VER_302 = v302
        VER_303 = v303
        VER_400 = v400

    End Enum

    ''' <summary>
    ''' Single is bracketed because it is a Visual Basic keyword; the four statuses are 1 to 4 and
    ''' every other member is an alias.
    ''' </summary>
    Public Enum TaxFilingStatus
        [Single] = 1
        MarriedFilingJointly
        MarriedFilingSeperately
        HeadOfHousehold
        MarriedJointly = MarriedFilingJointly
        Joint = MarriedFilingJointly
        MarriedSingle = MarriedFilingSeperately
        Seperate = MarriedFilingSeperately
        HeadOfHouse = HeadOfHousehold
        Household = HeadOfHousehold
    End Enum


    ''' <summary>
    ''' CurrentExportVersion is likewise a literal equal to v3000, so a new export version needs it
    ''' updated too.
    ''' </summary>
    Public Enum ExportVersion
        v2200 = 2200 ' 2004/2/23
        v3000 = 3000 '2004/4/1, CDF version 3.0
        'define latest export version here
        CurrentExportVersion = 3000
        Ver200 = v2200
        Ver300 = v3000
    End Enum

    ''' <summary>
    ''' ExportAssetLiability = 2 and ExportLSA = 3 follow implicitly; Income, AL and CL are aliases.
    ''' </summary>
    Public Enum ImportExport
        ExportIncome = 1
        ExportAssetLiability
        ExportLSA
        Income = ExportIncome
        AL = ExportAssetLiability
        CL = ExportLSA
    End Enum

    ''' <summary>
    ''' Implicit numbering gives CaseInfo = 1, Income = 2, FedTax = 3 and StateTax = 4.
    ''' </summary>
    Public Enum AliVsCS
        CaseInfo = 1
        Income
        FedTax
        StateTax
    End Enum

    Public Enum WorkSheetType
        Sole = 1
        Share = 2
        SoleCustody = Sole
        SharedCustody = Share
    End Enum

    ''' <summary>
    ''' It has no explicit values, so No = 0 and Yes = 1.
    ''' </summary>
    Public Enum YesNoType
        No
        Yes
    End Enum

    ''' <summary>
    ''' Zero-based: MaxCredit1 = 0, MaxCredit2More = 1.
    ''' </summary>
    Public Enum FixedValCol
        MaxCredit1
        MaxCredit2More
    End Enum

    ''' <summary>
    ''' Each identifier is a two-character string, not a number, so comparisons must use the
    ''' zero-padded text: "05" does not equal "5".
    ''' </summary>
    Public Const FedStateID As String = "01"
    Public Const AMTExemptionStateID As String = "02"
    Public Const TMTThresholdLimitStateID As String = "05"
    Public Const TMTAboveThresholdReductionAmtStateID As String = "06"
    Public Const TMTBelowThresholdRateStateID As String = "07"
    Public Const TMTAboveThresholdRateStateID As String = "08"
    Public Const PersonalExemptPhaseoutAGIStateID As String = "04"
    Public Const ExemptPhaseoutRateStateID As String = "09"
    Public Const ExemptPhaseoutBlockStateID As String = "10"
    Public Const ExemptPhaseoutReductionStateID As String = "13"
    Public Const ItemDedPhaseoutAGIStateID As String = "03"
    Public Const ItemDedPhaseoutReduceRateStateID As String = "11"
    Public Const ItemDedPhaseoutMaxRateStateID As String = "12"
    Public Const ItemDedPhaseoutReductionFactorStateID As String = "14"
    Public Const FedCapitalLoseLimitStateID As String = "15"
    Public Const FedAdditionalSTDDeductionStateID As String = "16"
    Public Const FedCapitalGainTaxThresholdStateID As String = "17"

    Public Const NYCStateID As String = "99"

    Public Const c_ImportExport As String = "ImportExport"

    ''' <summary>
    ''' The base path is private, and only the Preference and RecentFiles paths built from it are
    ''' public; the constant concatenation is done at compile time.
    ''' </summary>
    Private Const CISSubKey As String = "Software\ValdaLor\CIS"
    Public Const CISPrefSubKey As String = CISSubKey & "\Preference"
    Private Const DFSubKey As String = "Software\ValdaLor\DF"
    Public Const DFPrefSubKey As String = DFSubKey & "\Preference"

    Public Const RecentFilesSubKey As String = CISSubKey & "\RecentFiles"

    Public Const Preparer As String = "Preparer"
    Public Const PrepAddress As String = "PrepAddress"
    Public Const PrepCity As String = "PrepCity"
    Public Const PrepState As String = "PrepState"
    Public Const PrepZip As String = "PrepZip"
    Public Const DefaultFillingState As String = "DefaultFillingState"
    Public Const DefaultDocumentFolder As String = "DefaultDocumentFolder"
    Public Const DefaultSyncCIS As String = "DefaultSyncCIS"

    Public Const DefaultFileExt As String = "cis"
    ''' <summary>
    ''' Follows the file-dialog Filter format of description and pattern separated by "|", which
    ''' expands to the pattern *.cis.
    ''' </summary>
    Public Const DefaultFileFilter As String = "cis files (*.cis)|*." & DefaultFileExt

    Public Const AlimonyChildSupportPaymentReportCaption As String = "Alimony & Child Support Scenarios"

    Public Const ReceiverAlimonyReportCaption As String = "Alimony Payment Scenarios Based on Receiver's Budget"

    Public Const colTaxYear As String = "TaxYear"
    Public Const colPreparer As String = "Preparer"
    Public Const colPayorReceiverName As String = "PayorReceiverName"
    Public Const colDocketNum As String = "DocketNum"
    Public Const colFileNum As String = "FileNum"
    Public Const colGrpName As String = "GrpName"
    Public Const colPayor As String = "Payor"
    Public Const colReceiver As String = "Receiver"

    Public Const MaxRecentFileAllowed As Integer = 4
    Public Const MaxSaveAllowedInDemo As Integer = 5


    'Week Info
    Public Const NumOfWeeksInYear As Integer = 52
    ''' <summary>
    ''' With these factors a weekly amount of 100 becomes 5200 a year and a monthly 100 becomes
    ''' 1200.
    ''' </summary>
    Public Const NumOfMonthsInYear As Integer = 12

    Public Const ImmediateClose As Integer = -2

    Public Const MaxLoopCnt As Integer = 250

#Region "Document XML File Entries"

    Public Const DOCUMENT_TYPE As String = "document_type"
    Public Const DOCUMENT_DFs_TYPE As String = "DFs"
    Public Const DOC_VERSION_NUMBER As String = "versionNumber"

#End Region

    Public Enum ALReport
        AssetLiability = 1
    End Enum
    Public Const BackupFileExt As String = "cib"

    Public Const UPDATE_PRODUCT As String = "ProductUpdate"

    Public Enum Gender
        Male = 1
        Female = 2
    End Enum

    Public Enum ClientStatus
        SolvableMarriage = 2
    End Enum

    Public Enum PaymentTypeEnum
        Weekly = 1
        Monthly = 2
        Annually = 3
    End Enum

    Public Enum PaymentDurationTypeEnum
        Months = 1
        Years = 2
    End Enum

    Public Enum PayablePayralEnum
        Payable = 1
        Payroll = 2
    End Enum

    Public Enum PensionEnum
        Payor = 1
        Receiver = 2
    End Enum

    Public Enum SyncCISType
        NONE = 0
    End Enum

#Region "AL Enums"
    ''' <summary>
    ''' Unnumbered, so None = 0, which is also the value of a new, unassigned variable; then H = 1,
    ''' W = 2 and J = 3.
    ''' </summary>
    Public Enum ALPartyType
        None
        H
        W
        J
        DontKnow = None
        Payor = H
        Receiver = W
        Marital = J
    End Enum

    ''' <summary>
    ''' Zero-based positions from GroupID = 0 to EffectDistribAmt_W = 33, 34 members in all;
    ''' inserting or reordering a member shifts every later index.
    ''' </summary>
    Public Enum ALExportCol
        GroupID
        Description
        TitleID
        Exempt
        CurrentValue
        StatusID
        EvalDate
        AmtSubjectToDisburse
        EquitableDistributionTypeID
        EquitableDistributionValue
        HusbandEquiDistribAmt
        WifeEquiDistribAmt
        EffectuatingDistributionValue
        EffectuatingDistributionTypeID
        HusbandEffectDistribAmt
        WifeEffectDistribAmt
        AssetGroupID
        OwnerID
        OriginalValue
        EvaluationDate
        DistributionType
        DistributionPercent
        EquitableDistribuionAmt
        ReconciliationType
        TotalOwed
        AmtSubToDis
        DistribPer_H
        DistributionOptionID
        DistribAmt_H
        DistribAmt_W
        EffectDistribPer_H
        EffectDistributionOptionID
        EffectDistribAmt_H
        EffectDistribAmt_W
    End Enum
#End Region

End Class

Public Class Common
    ''' <summary>
    ''' Returns an open current-user subkey, creating it first if it is absent. The key from
    ''' CreateSubKey is writable whatever Writable says, so that handle is closed and the key is
    ''' reopened with the requested access. A read-only request therefore gets a read-only key. The
    ''' caller owns the returned key and must close it.
    ''' </summary>
    Public Shared Function GetRegKey(ByVal Name As String, _
        ByVal Writable As Boolean) As Microsoft.Win32.RegistryKey
        Dim rk As Microsoft.Win32.RegistryKey
        ' Nothing here means the path does not exist yet.
        rk = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Name, Writable)
        If rk Is Nothing Then
            rk = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Name)
            rk.Close()
        End If
        rk = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Name, Writable)
        Return (rk)
    End Function

    ''' <summary>
    ''' Builds a detached table that holds copies of the source rows matching selectFilter, written
    ''' in DataColumn expression syntax such as "Payor = 'X'". Clone copies the columns and
    ''' constraints but no rows. ImportRow then copies each match with its values and row state, so
    ''' edits to the result leave the source unchanged.
    ''' </summary>
    Public Shared Function SelectIntoDataTable(ByVal selectFilter As String, _
                                           ByVal sourceDataTable As DataTable) As DataTable
        Dim dr As DataRow
        Dim drArray As DataRow()
        Dim newDT As DataTable

        newDT = sourceDataTable.Clone()

        ' An empty filter matches every row and gives a full copy; a filter that matches nothing
        ' gives an empty table with the schema; an invalid filter throws here before anything is
        ' imported.
        drArray = sourceDataTable.Select(selectFilter)
        For Each dr In drArray
            newDT.ImportRow(dr)
        Next

        Return newDT

    End Function
End Class
