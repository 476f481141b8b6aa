Imports Microsoft.Win32

''' <summary>
''' The enums and helpers that the CIS parts (and CDF) share, in namespace ElbeZa.CIS.Common.
''' </summary>
Public Module Common

    ''' <summary>The docVersion of a case file.</summary>
    Public Enum CISFileVersion
        ''' <summary>
        ''' Each member's value is the docVersion number itself, so file versions can be compared as
        ''' numbers, and a newer version is always the larger value.
        ''' </summary>
        ver100 = 100
        ver2200 = 2200
        ver2300 = 2300
        ver2400 = 2400
        ver2500 = 2500
        ver2600 = 2600
        ver2700 = 2700
        ver2800 = 2800
        ''' <summary>
        ''' An alias: CIS2_800 and ver2800 are one value, so code cannot tell them apart, and
        ''' ToString of 2800 may give either name.
        ''' </summary>
        CIS2_800 = ver2800
    End Enum

    Public Enum CISLiteFilVersion
        Ver3 = 3
        Ver4 = 4
    End Enum

    ''' <summary>The version of an ExportIncome or ExportAL element.</summary>
    Public Enum ImportExportVersion
        ''' <summary>
        ''' These values equal CISFileVersion.ver2200 and ver2300, so the same number names matching
        ''' versions in both enums.
        ''' </summary>
        Ver22 = 2200
        Ver23 = 2300
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so an unset field that still holds 0 matches neither member.
    ''' </summary>
    Public Enum ExportedByType
        StandAlone = 1
        CDF = 2
    End Enum

    ''' <summary>
    ''' The members have implicit values from 0 in declaration order (Full is 0,
    ''' VenueResidenceAddressCombined is 16), so inserting a member in the middle renumbers every
    ''' later one and changes any stored number.
    ''' </summary>
    Public Enum AddressCombinedType
        Full
        ''' <summary>
        ''' In GetFullAddress only Vertical and Horizontal change the separators; every other
        ''' member, Full included, takes the line-broken layout.
        ''' </summary>
        Vertical
        Horizontal
        SingleLine
        CSZ
        FORMAL
        NamePlusVAddress
        NamePlusHAddress
        AddrOneLine
        View
        WithoutAddress2
        SpaceOnly
        SpaceWithComma
        CommaSpaceMinusSeparated
        CityStateZip_C
        VenueAddressCombined
        VenueResidenceAddressCombined
    End Enum

    ''' <summary>
    ''' Several names share a value: Judge equals Joint (3) and Empty equals None (0); 4 has no
    ''' member, and the converters below never return NotSet (-1) or any value from 5 up.
    ''' </summary>
    Public Enum ALPartyType
        None = 0
        Plaintiff = 1
        Defendant = 2
        Joint = 3
        ''' <summary>The title list's "J": the joint title.</summary>
        Judge = Joint
        DontKnow = 5
        Husband = 6
        Wife = 7
        Marital = 8
        Payor = 9
        Receiver = 10
        NotSet = -1
        Empty = None
    End Enum

    ''' <summary>The party numbering of older files (husband and wife).</summary>
    Public Enum ALOldPartyType
        ''' <summary>
        ''' Joint is 3 here as in ALPartyType, so it maps straight across; Husband and Wife are
        ''' fixed sides that the converters below turn into plaintiff or defendant by who the
        ''' plaintiff is.
        ''' </summary>
        None = 0
        Husband = 1
        Wife = 2
        Joint = 3
    End Enum

    ''' <summary>
    ''' Empty and Estimate are aliases of None and Estimated; the other statuses run from 1 through
    ''' 13 without gaps, so a stored number outside 0 to 13 has no name.
    ''' </summary>
    Public Enum ALStatusType
        None = 0
        Empty = None
        Estimated = 1
        Estimate = Estimated
        TBD = 2
        Disputed = 3
        NotAvailable = 4
        Unknown = 5
        Sold = 6
        Gifted = 7
        Deleted = 8
        Merged = 9
        Abandon_or_Waste = 10
        Dissipate = 11
        Resolved_2200 = 12
        LisPens_2300 = 13
    End Enum

    ''' <summary>The asset groups of Part E; the other names are the same groups as the screens and printouts call them.</summary>
    Public Enum AssetGroup
        ''' <summary>
        ''' Only the first name of each group takes a new number, 1 to 11; every later name is an
        ''' alias, so a loop over Enum.GetValues meets most groups more than once.
        ''' </summary>
        None = 0
        RealProperty = 1
        Real_Property = RealProperty
        RealProperties = RealProperty
        RealEstate = RealProperty
        BankAccounts = 2
        Bank_Accounts = BankAccounts
        BankAcctsCDs = BankAccounts
        BanksAndCDs = BankAccounts
        BankCD = BankAccounts
        Vehicles = 3
        Vehicle = Vehicles
        TangiblePersonalProperty = 4
        Tangible_Personal_Property = TangiblePersonalProperty
        TPP = TangiblePersonalProperty
        BondsPaperandPartialPaper = 5
        Stocks_and_Bonds = BondsPaperandPartialPaper
        StocksAndBonds = BondsPaperandPartialPaper
        Stock = BondsPaperandPartialPaper
        PensionRetirementPlans = 6
        Pensions = PensionRetirementPlans
        PensionPlans = PensionRetirementPlans
        PensionOrRetirements = PensionRetirementPlans
        IRAS = 7
        IRA = IRAS
        SalesBusiness = 8
        Business = SalesBusiness
        BusPartnerships = SalesBusiness
        BusinessPartner = SalesBusiness
        LifeInsurance = 9
        Life_Insurance = LifeInsurance
        LifeIns = LifeInsurance
        LifeRights = 10
        Loan_Receivables = LifeRights
        LoanReceivables = LifeRights
        Loan = LifeRights
        Other = 11
        Others = Other
        OtherAssets = Other
    End Enum

    ''' <summary>
    ''' Every alias shares its group's value, so Property, Mortgage and RealEstateMortgage compare
    ''' equal, and a value read back may print under any of its names.
    ''' </summary>
    Public Enum LibilityGroup
        None = 0
        RealEstateMortgage = 1
        Mortgages = RealEstateMortgage
        Mortgage = RealEstateMortgage
        OtherLongTermDebts = 2
        OtherLTD = OtherLongTermDebts
        OtherLongTerm = OtherLongTermDebts
        RevolvingCredit = 3
        RevolvingCharges = RevolvingCredit
        Revolving = RevolvingCredit
        OtherShortTermDebts = 4
        OtherSTD = OtherShortTermDebts
        OtherShortTerm = OtherShortTermDebts
        ContingentLiabilities = 5
        Contingent = ContingentLiabilities
        ''' <summary>The five groups by the names the totals use: income deductions are the contingent ones.</summary>
        [Property] = RealEstateMortgage
        LongTermDebt = OtherLongTermDebts
        Personal = RevolvingCredit
        ShortTermDebt = OtherShortTermDebts
        IncomeDeduction = ContingentLiabilities
    End Enum

    Public Enum AssetLiability
        Asset = 1
        Assets = Asset
        Liability = 2
        Liabilities = Liability
    End Enum

    Public Enum AssetLibCatg
        ChildSupport_Arrears = 1
    End Enum

    ''' <summary>Children of this relationship (the first party) and of other relationships.</summary>
    Public Enum ChildParty
        ''' <summary>
        ''' PChild (1) and OChild (2) each have many aliases, while Joint (3) and OverrnightsTotal
        ''' (4) are separate values with none.
        ''' </summary>
        PChild = 1
        This = PChild
        ThisChild = PChild
        ThisRelation = PChild
        ThisRelationship = PChild
        This_Relation = PChild
        ThisParty = PChild
        Yours = PChild
        You = PChild
        Child = PChild
        First = PChild
        PartyA = PChild
        OChild = 2
        Other = OChild
        OtherChild = OChild
        OtherRelationship = OChild
        Other_Child = OChild
        OtherParty = OChild
        PartyB = OChild
        Joint = 3
        OverrnightsTotal = 4
    End Enum

    ''' <summary>
    ''' None (0) is the unset value; the others run from 1 to 10 without gaps.
    ''' </summary>
    Public Enum ChildResidesWith
        None = 0
        Mother = 1
        Father = 2
        Both = 3
        Other = 4
        Plaintiff = 5
        Defendant = 6
        PetitionerParentOrGuardian = 7
        OtherParentOrGuardian = 8
        NoChildRequested = 9
        OtherParent = 10
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so 0 matches no filing type; Married is an alias of MarriedJointly
    ''' (2), not of MarriedSeparately (4).
    ''' </summary>
    Public Enum MaritalFilingType
        [Single] = 1
        IsSingle = [Single]
        MarriedJointly = 2
        IsMarriedJointly = MarriedJointly
        Married = MarriedJointly
        Head_of_Household = 3
        MarriedSeparately = 4
    End Enum

    ''' <summary>
    ''' Value 3 has no member, and Equally shares Percent's value 2, so a test for Percent also
    ''' takes an even split.
    ''' </summary>
    Public Enum DistributionType
        Amount = 1
        Dollar = Amount
        AmountPer = Amount
        Percent = 2
        Percentage = Percent
        ''' <summary>A new row's even split: its D and P are percentages.</summary>
        Equally = Percent
        PadOwingToSpouse = 4
        AllowanceReceivedFromSpouse = 5
        PerOfNetAmt = 6
    End Enum

    ''' <summary>The liability dialog's types, kept in the same DistributionOptionID column: EqualBoth is Percent, OlnyPart is Amount.</summary>
    Public Enum DistributionOption
        ''' <summary>
        ''' Built from DistributionType so that both enums put the same numbers in one column;
        ''' changing DistributionType's values moves these with them.
        ''' </summary>
        EqualBoth = DistributionType.Percent
        OlnyPart = DistributionType.Amount
    End Enum

    ''' <summary>
    ''' Blank, None and NotSpecifed are one value, 0, the unset state; PersonalBusiness is its own
    ''' value 3 and has PersonalAndBusiness as its alias.
    ''' </summary>
    Public Enum UseOfVehicleType
        Blank = 0
        None = Blank
        NotSpecifed = Blank
        Business = 1
        Personal = 2
        PersonalBusiness = 3
        PersonalAndBusiness = PersonalBusiness
    End Enum

    ''' <summary>How a party's taxes are found: table IX-H, Circular E, Appendix IX-H or other.</summary>
    Public Enum TaxMethodType
        ''' <summary>
        ''' Unlike most enums here it starts at 0, so IXH is also the value of a field that was
        ''' never set.
        ''' </summary>
        IXH = 0
        CirE = 1
        CircE = CirE
        App9H = 2
        APPLYC_9H = App9H
        Other = 3
    End Enum

    ''' <summary>
    ''' Takes three of TaxMethodType's values and leaves out IXH, so a TaxMethod field that was
    ''' never set holds 0, which has no name here.
    ''' </summary>
    Public Enum TaxMethod
        App9H = TaxMethodType.App9H
        CircE = TaxMethodType.CirE
        Other = TaxMethodType.Other
    End Enum

    ''' <summary>
    ''' Plaintiff shares 1 with Husband and Defendant shares 2 with Wife, so the converters' test
    ''' for PlaintiffIs.Wife is also true for Defendant.
    ''' </summary>
    Public Enum PlaintiffIs
        None = 0
        Husband = 1
        Wife = 2
        ''' <summary>The worksheets' custodial parent, numbered as CustodialParentIs.</summary>
        Plaintiff = 1
        Defendant = 2
        Plaintiff_Is_Father = Husband
    End Enum

    ''' <summary>
    ''' This enum and the next two number their two sides 1 and 2, so the same integer names the
    ''' same side in each.
    ''' </summary>
    Public Enum PlaintiffIsType
        ThePlaintiff = 1
        TheDefendant = 2
    End Enum

    Public Enum Plaintiff_Is_Type
        Husband = 1
        Wife = 2
    End Enum

    Public Enum PL_DE
        Plaintiff = 1
        Defendant = 2
    End Enum

    ''' <summary>
    ''' Auto is an alias of Automobile; MiscInsType uses the same 1 and 2 for Health and Life.
    ''' </summary>
    Public Enum InsuranceType
        Health = 1
        Life = 2
        Automobile = 3
        Auto = Automobile
        Home = 4
        Misc = 5
    End Enum

    Public Enum MiscInsType
        Health = 1
        Life = 2
    End Enum

    Public Enum ChangeTabTo
        Previous = 1
        PrevTab = Previous
        Back = Previous
        ''' <summary>
        ''' Next is bracketed because it is a Visual Basic keyword; the enum still refers to it as
        ''' ChangeTabTo.Next.
        ''' </summary>
        [Next] = 2
        NextTab = [Next]
    End Enum

    ''' <summary>
    ''' The values are implicit from 0: sGeneral is 0 and sMiscValues 8; reordering the members
    ''' changes them.
    ''' </summary>
    Public Enum CaseInfoSection
        sGeneral
        sPlaintiff
        sDefendant
        sChildren
        sCourtInfo
        sYourFirm
        sOppositionAttorney
        sMiscParties
        sMiscValues
    End Enum

    ''' <summary>
    ''' Page1 is 0, so PageN has the value N minus 1; Assets is 9 and Liabilities 10.
    ''' </summary>
    Public Enum CISPagesSection
        Page1
        Page2
        Page3
        Page4
        Page5
        Page6
        Page7
        Page8
        Page9
        Assets
        Liabilities
    End Enum

    ''' <summary>The attachment sheets: the first five are the navigator keys, the others the print sections.</summary>
    Public Enum CISAttachmentsSection
        Litigant = 1
        Insurance = 2
        PriorAction = 3
        EmpBenefits = 4
        Commisions = 5
        ConfLitigantSheet = 6
        InsuranceCertification = 7
        PriorFamilyActions = 8
        EmploymentBenefitsSummary = 9
        CommissionBonusSummary = 10
    End Enum

    ''' <summary>
    ''' Shared is bracketed because it is a keyword; like the two enums below, this one numbers its
    ''' members from 0 in declaration order.
    ''' </summary>
    Public Enum WorksheetsSection
        CaseInfo
        Income
        Sole
        [Shared]
    End Enum

    Public Enum WorksheetsPrintSection
        Sole
        Share
        ODD_CP
        ODD_NCP
        Custodial_ChildCare
        NonCustodial_ChildCare
        WorksheetSummary
    End Enum

    Public Enum BackGroundDataPrintSection
        CaseNotes
        Income_TaxReport
        IncomeTaxAllocation
        TimeLog
        WSWarnings
    End Enum

    ''' <summary>
    ''' Plaintiff and Defendant use the same numbers as PlaintiffIs and CustodialParentIsType, so
    ''' one integer names the same party in each.
    ''' </summary>
    Public Enum CustodialParentIs
        None = 0
        Plaintiff = 1
        Defendant = 2
        ''' <summary>A new worksheet's custodial parent is the plaintiff; the other party is the defendant.</summary>
        Self = Plaintiff
        AffectedParty = Defendant
    End Enum

    Public Enum CustodialParentIsType
        Plaintiff = 1
        Defendant = 2
    End Enum

    Public Enum Cust_Parent_Is_Type
        Husband = 1
        Wife = 2
    End Enum

    Public Enum CustNonCustType
        Custodial = 1
        About = 2
        Other = 3
    End Enum

    Public Enum ChildSupportOrderFlagType
        None = 0
        Was = 1
        WasNot = 2
        IsPrinted = 3
        IsNotPrinted = 4
    End Enum

    Public Enum BonusType
        None = 0
        Included = 1
        NotIncluded = 2
        NotPaidToYou = 3
        NotPaidRegularly = 4
    End Enum

    ''' <summary>
    ''' MedForPlaintiff and Contempt_Plaintiff share 3, and MedForDefendant and Contempt_Defendant
    ''' share 4, so a stored 3 or 4 reads back as both names.
    ''' </summary>
    Public Enum AttForType
        Plaintiff = 1
        Defendant = 2
        MedForPlaintiff = 3
        MedForDefendant = 4
        Contempt_Plaintiff = 3
        Contempt_Defendant = 4
    End Enum

    ''' <summary>
    ''' Most of the attorney and preparer enums that follow give the plaintiff 1 and the defendant
    ''' 2, so a side kept as an integer carries over between them.
    ''' </summary>
    Public Enum AttorneyParty
        Plaintiff = 1
        Defendant = 2
    End Enum

    Public Enum AttorneyFor_Type
        Plaintiff = 1
        Defendant = 2
        PlaintiffSpouse = 3
        DefendantSpouse = 4
    End Enum

    Public Enum AttorneyCategory
        PLAINTIFF = 1
        DEFENDANT = 2
        APPELLANT = 3
        RESPONDENT = 4
    End Enum

    Public Enum ATTypeClient
        PetitionerAttorney = 1
        RespondentAttorney = 2
        PetitionerOther_AttorneyAttorney = 3
        RespondentOther_AttorneyAttorney = 4
    End Enum

    Public Enum GroupAttorneyParty
        Plaintiff = 1
        Defendant = 2
        Petitioner = 3
        Respondent = 4
    End Enum

    Public Enum GroupParty
        Plaintiff = 1
        Defendant = 2
        Relator = 3
        Respondent = 4
    End Enum

    Public Enum CaseAttorneyType
        Plaintiff = 1
        Defendant = 2
    End Enum

    Public Enum Preparer_A_Type
        Plaintiff = 1
        Defendant = 2
    End Enum

    Public Enum Preparer_B_Type
        Plaintiff = 1
        Defendant = 2
    End Enum

    ''' <summary>
    ''' The preparer's side, numbered as Preparer_A_Type: UpdatePreparerStatus gives Wife for the
    ''' plaintiff's attorney and Husband for the defendant's.
    ''' </summary>
    Public Enum Preparer_A_Or_B_Type
        ''' <summary>
        ''' Here Wife is 1 and Husband is 2, the reverse of Plaintiff_Is_Type and
        ''' Cust_Parent_Is_Type, so casting a number between those enums and this one swaps the
        ''' sides.
        ''' </summary>
        None = 0
        Wife = 1
        Husband = 2
    End Enum

    Public Enum Preparer_C_Is
        Custodial = 1
        NonCustodial = 2
    End Enum

    ''' <summary>
    ''' Same numbers as Preparer_C_Is, plus None (0) for a field that has not been set.
    ''' </summary>
    Public Enum Preparer_C_Type
        None = 0
        Custodial = 1
        NonCustodial = 2
    End Enum

    ''' <summary>
    ''' No is 0 here, while YesNoBlankType and YesNoNAType keep 0 for unset and use 2 for No; Yes is
    ''' 1 in all three.
    ''' </summary>
    Public Enum YesNoType
        No = 0
        Yes = 1
    End Enum

    Public Enum YesNoBlankType
        None = 0
        Blank = None
        NotSelected = None
        Yes = 1
        No = 2
    End Enum

    Public Enum YesNoNAType
        NA = 0
        Yes = 1
        No = 2
    End Enum

    ''' <summary>The New Jersey counties, as the county list numbers them (1 is blank).</summary>
    Public Enum County
        ''' <summary>
        ''' Unknown is 1 and the rest follow in order, so Atlantic is 2 and Warren 22; 0 has no
        ''' name.
        ''' </summary>
        Unknown = 1
        Atlantic
        Bergen
        Burlington
        Camden
        CapeMay
        Cumberland
        Essex
        Gloucester
        Hudson
        Hunterdon
        Mercer
        Middlesex
        Monmouth
        Morris
        Ocean
        Passaic
        Salem
        Somerset
        Sussex
        Union
        Warren
    End Enum

    Public Enum ExpenseFor
        Current = 1
        Joint = 2
    End Enum

    ''' <summary>
    ''' GetFileName treats any value other than PDF, including an undefined one, as RTF.
    ''' </summary>
    Public Enum ExternalFileType
        PDF = 1
        PDFFile = PDF
        RTF = 2
        WordFile = RTF
    End Enum

    Public Enum Gender
        Empty = 0
        None = Empty
        Undefined = Empty
        Male = 1
        Female = 2
    End Enum

    Public Enum EyeColorType
        None = 0
        Black
        Blue
        Brown
        Green
        Grey
        Hazel
    End Enum

    ''' <summary>
    ''' Black to Red take 1 to 4, then Bald is set to 6, so Blue is 7 and Green 8, and 5 has no
    ''' member.
    ''' </summary>
    Public Enum HairColorType
        None = 0
        Black
        Blonde
        Brown
        Red
        Bald = 6
        Blue
        Green
    End Enum

    ''' <summary>
    ''' Only 0, 2, 3 and 5 are named; a stored 1 or 4 has no member.
    ''' </summary>
    Public Enum RaceType
        None = 0
        Asian = 2
        Caucasian = 3
        Hispanic = 5
    End Enum

    Public Enum MarriageType
        None = 0
        R
        C
    End Enum

    Public Enum OvernightType
        Weekly = 1
        BiWeekly = 2
        Monthly = 3
        AdditionalAnnual = 4
    End Enum

    Public Enum Pay_Period
        Weekly = 1
        EveryTwoWeeks = 2
        TwicePerMonth = 3
        Monthly = 4
    End Enum

    Public Enum ResidenceOccupiedType
        None = 0
        City
        County
        Parish
        Borough
    End Enum

    Public Enum CalYearType
        LastYear_2 = 1
        LastYear_1 = 2
        CurrentYear = 3
        NextYear_1 = 4
    End Enum

    Public Enum PPStatus
        Add = 1
        Edit = 2
    End Enum

    ''' <summary>The other templates (letters) stored in a case; the code names none.</summary>
    Public Enum OtherTemplateID
        None = 0
    End Enum

    ''' <summary>The formats of a document's merge fields; the names are stored in the templates.</summary>
    Public Enum FieldFormat
        ''' <summary>
        ''' The implicit values run from NoFormat (0) to him_her (19); since the templates hold the
        ''' names, renaming a member means a stored name no longer matches it, while reordering only
        ''' changes the numbers.
        ''' </summary>
        NoFormat
        Trim
        Split
        Check_Uncheck
        UnCheck_Check
        UPPERCASE
        lowercase
        FirstCharUpper
        AllTitleCase
        date_dd_mmmm_yyyy
        date_month_dd_yyyy
        Currency_USD
        Currency_NoCurrency
        Numercic
        Percent
        Yes_No
        True_False
        Male_Female
        He_She
        him_her
    End Enum

    ''' <summary>The messages the Application sends to ask a page whether it holds unsaved changes.</summary>
    Public Enum DirtyControls
        CheckDirty
    End Enum

    Public Enum WarningType
        ''' <summary>
        ''' Error is bracketed because it is a Visual Basic keyword; it is 1 and Warning 2.
        ''' </summary>
        [Error] = 1
        Warning = 2
    End Enum

    ''' <summary>
    ''' None is 0 and the rest take implicit values from 1 in list order; DISTRICT_OF_COLUMBIA sits
    ''' between CONNECTICUT and DELAWARE, so it is 8 and DELAWARE 9, and the territories come after
    ''' WYOMING (51).
    ''' </summary>
    Public Enum StateList
        None = 0
        ALABAMA
        ALASKA
        ARIZONA
        ARKANSAS
        CALIFORNIA
        COLORADO
        CONNECTICUT
        DISTRICT_OF_COLUMBIA
        DELAWARE
        FLORIDA
        GEORGIA
        HAWAII
        IDAHO
        ILLINOIS
        INDIANA
        IOWA
        KANSAS
        KENTUCKY
        LOUISIANA
        MAINE
        MARYLAND
        MASSACHUSETTS
        MICHIGAN
        MINNESOTA
        MISSISSIPPI
        MISSOURI
        MONTANA
        NEBRASKA
        NEVADA
        NEW_HAMPSHIRE
        NEW_JERSEY
        NEW_MEXICO
        NEW_YORK
        NORTH_CAROLINA
        NORTH_DAKOTA
        OHIO
        OKLAHOMA
        OREGON
        PENNSYLVANIA
        RHODE_ISLAND
        SOUTH_CAROLINA
        SOUTH_DAKOTA
        TENNESSEE
        TEXAS
        UTAH
        VERMONT
        VIRGINIA
        WASHINGTON
        WEST_VIRGINIA
        WISCONSIN
        WYOMING
        AMERICAN_SAMOA
        FEDERATED_STATES_OF_MICRONESIA
        GUAM
        MARSHALL_ISLANDS
        NORTHERN_MARIANA_ISLANDS
        PUERTO_RICO
        VIRGIN_ISLANDS
    End Enum

    ''' <summary>
    ''' Values are implicit from None (0) in declaration order, so Rent, the last, is 75, and
    ''' inserting a member shifts every later number.
    ''' </summary>
    Public Enum LSACategory
        None = 0
        AutoIns
        DebtService
        Part_DA_HomeOwner_GarbageRemoval
        Part_DA_HomeOwner_Gas
        Part_DA_HomeOwner_Heat
        Part_DA_HomeOwner_HomeOwnerIns
        Part_DA_HomeOwner_LawnCare
        Part_DA_HomeOwner_Maintenance
        Part_DA_HomeOwner_Mortgage
        Part_DA_HomeOwner_Other
        Part_DA_HomeOwner_OtherMortLoan1
        Part_DA_HomeOwner_OtherMortLoan2
        Part_DA_HomeOwner_OtherMortLoan3
        Part_DA_HomeOwner_RealEstateTaxes
        Part_DA_HomeOwner_Repairs
        Part_DA_HomeOwner_SnowRemoval
        Part_DA_HomeOwner_Water
        Part_DA_TenantOrHomeOwner_CableTV
        Part_DA_TenantOrHomeOwner_Equipment
        Part_DA_TenantOrHomeOwner_InternetCharges
        Part_DA_TenantOrHomeOwner_Mobile
        Part_DA_TenantOrHomeOwner_Other
        Part_DA_TenantOrHomeOwner_Plumber
        Part_DA_TenantOrHomeOwner_ServiceContracts
        Part_DA_TenantOrHomeOwner_Telephone
        Part_DA_Tenant_Gas
        Part_DA_Tenant_Heat
        Part_DA_Tenant_Insurance
        Part_DA_Tenant_Other
        Part_DA_Tenant_Parking
        Part_DB_Transportation_AutoPayment
        Part_DB_Transportation_CommutingExpenses
        Part_DB_Transportation_Fuel
        Part_DB_Transportation_Maintenance
        Part_DB_Transportation_Other
        Part_DB_Transportation_Registration
        Part_DC_Personal_Alcohol_Tobacco
        Part_DC_Personal_Babysitting
        Part_DC_Personal_Camps
        Part_DC_Personal_Children_Lessons
        Part_DC_Personal_Children_PrivateSchoolCost
        Part_DC_Personal_Clothing
        Part_DC_Personal_ClubMembership
        Part_DC_Personal_Contributions
        Part_DC_Personal_Daycare_Expenses
        Part_DC_Personal_Dental
        Part_DC_Personal_DomesticHelp
        Part_DC_Personal_DryCleaning
        Part_DC_Personal_Entertainment
        Part_DC_Personal_EyeCare
        Part_DC_Personal_FoodSupplies
        Part_DC_Personal_Gifts
        Part_DC_Personal_HairCare
        Part_DC_Personal_LifeInsurance
        Part_DC_Personal_Medical
        Part_DC_Personal_MedicalIns
        Part_DC_Personal_NewsPapers
        Part_DC_Personal_NonChild_Dependants
        Part_DC_Personal_NonPrescriptionDrugs
        Part_DC_Personal_Orthodontic
        Part_DC_Personal_Other
        Part_DC_Personal_OtherFamilyPriorObligations
        Part_DC_Personal_Parent_EducationalCost
        Part_DC_Personal_ParentingTimeExp
        Part_DC_Personal_PrescriptionDrugs
        Part_DC_Personal_ProfessionalExp1
        Part_DC_Personal_Psychiatric
        Part_DC_Personal_Restaurants
        Part_DC_Personal_SavingsInvestment
        Part_DC_Personal_SchoolLunch
        Part_DC_Personal_SportsHobbies
        Part_DC_Personal_TaxReserve
        Part_DC_Personal_ThisFamilyPriorObligations
        Part_DC_Personal_Vacation
        Rent
    End Enum


#Region " Enums of the BO "
    ''' <summary>
    ''' These enums are nested in a class, so callers name them as Enums.eAttorneyFor and
    ''' Enums.eFilingStatus; BOTH (3) is its own value, not a combination of PLAINTIFF and
    ''' DEFENDANT.
    ''' </summary>
    Public Class Enums
        Public Enum eAttorneyFor
            PLAINTIFF = 1
            DEFENDANT = 2
            BOTH = 3
            THIRD_PARTY_DEFENDANT = 4
        End Enum

        Public Enum eFilingStatus
            Yours = 1
            Joint = 2
        End Enum
    End Class

    Public Enum CaseLiabilitiesStatusType
        PERSON = 1
    End Enum
#End Region

#Region " Functions "
    ''' <summary>Blank for 0, else the amount in the given format.</summary>
    Public Function ZeroAmountToBlank(ByVal Value As Object, Optional ByVal FormatString As String = "$#,##0;($-#,##0)") As String
        ' Zero is tested on the whole amount from GetAmount, so 0.4 and non-numeric text give
        ' blank, while 0.6 rounds to 1 and is then formatted from its unrounded double, showing
        ' "$1" under the default format.
        If GetAmount(Value) = 0 Then Return ""
        Return Format(CDbl(Value), FormatString)
    End Function

    ''' <summary>Blank for Nothing, DBNull, a blank text or 0, else the amount in the given format.</summary>
    Public Function NullObjectOrZeroValueToBlank(ByVal Value As Object, ByVal FormatString As String) As String
        ' Nothing and DBNull are caught before ZeroAmountToBlank, so neither reaches CDbl.
        If Value Is Nothing OrElse Value Is DBNull.Value Then Return ""
        Return ZeroAmountToBlank(Value, FormatString)
    End Function

    ''' <summary>0 for Nothing, DBNull or a non-numeric text; else the value rounded to a whole number.</summary>
    Public Function GetAmount(ByVal Value As Object) As Long
        ' IsNumeric also accepts numeric text; CLng rounds halves to even, so "12.5" gives 12 and
        ' "13.5" gives 14, and a number beyond the Long range makes CLng throw an
        ' OverflowException.
        If Value Is Nothing OrElse Value Is DBNull.Value OrElse Not IsNumeric(Value) Then Return 0
        Return CLng(Value)
    End Function

    Public Sub CombineMessage(ByRef ExistingMsg As String, ByVal NewMsg As String)
        ' A Nothing or whitespace-only message is replaced, not appended to, so the result never
        ' starts with a line break; NewMsg is not checked, so a blank one still adds an empty
        ' line.
        If ExistingMsg Is Nothing OrElse ExistingMsg.Trim.Length = 0 Then
            ExistingMsg = NewMsg
        Else
            ExistingMsg += vbCrLf & NewMsg
        End If
    End Sub

    ''' <summary>The non-blank parts joined by single spaces.</summary>
    Public Function GetFullName(ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String) As String
        ' Each part is trimmed, and Nothing or blank parts are dropped before the join, so (" A ",
        ' Nothing, "B") gives "A B" with no double space, and all-blank parts give "".
        Return String.Join(" ", (From n In New String() {FirstName, MiddleName, LastName} Where n IsNot Nothing AndAlso n.Trim.Length > 0 Select n.Trim).ToArray())
    End Function

    ''' <summary>"Last, First Middle"; without a last name just "First Middle".</summary>
    Public Function GetLastFirstAndMidName(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleName As String) As String
        ' Passing "" as the last name reuses GetFullName to trim and join just the first and
        ' middle names.
        Dim FirstMid As String = GetFullName(FirstName, MiddleName, "")
        If LastName Is Nothing OrElse LastName.Trim.Length = 0 Then Return FirstMid
        ' With no first or middle name the comma is left off, and only the trimmed last name is
        ' returned.
        If FirstMid.Length = 0 Then Return LastName.Trim
        Return LastName.Trim & ", " & FirstMid
    End Function

    ''' <summary>
    ''' Street lines, then city, state and zip; Vertical and Horizontal join the street lines with
    ''' ", ", Horizontal keeps the whole address on one line, the other types break lines.
    ''' </summary>
    Public Function GetFullAddress(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal CombinedType As AddressCombinedType) As String
        ' All five texts are trimmed directly, so none may be Nothing; pass "" for a missing part.
        Dim HalfAddress As String = Address1.Trim
        If Address2.Trim.Length > 0 Then
            ' The separator goes in only when both street lines are present, so a lone Address2
            ' gets no leading comma or line break.
            If HalfAddress.Length > 0 Then HalfAddress += If(CombinedType = AddressCombinedType.Vertical OrElse CombinedType = AddressCombinedType.Horizontal, ", ", vbNewLine)
            HalfAddress += Address2.Trim
        End If
        Dim CityStateZip As String = City.Trim
        If State.Trim.Length > 0 Then
            If CityStateZip.Length > 0 Then CityStateZip += ", "
            CityStateZip += State.Trim
        End If
        ' The zip follows the state after a space, or the city after a comma when there is no
        ' state: ("Town", "NJ", "08608") gives "Town, NJ 08608", and ("Town", "", "086081234")
        ' gives "Town, 08608-1234".
        If Zip.Trim.Length > 0 Then
            If State.Trim.Length > 0 Then
                CityStateZip += " "
            ElseIf City.Trim.Length > 0 Then
                CityStateZip += ", "
            End If
            CityStateZip += GetFormattedZip(Zip)
        End If
        ' When one half is empty the other is returned alone, so no separator is left dangling.
        If CityStateZip.Length = 0 Then Return HalfAddress
        If HalfAddress.Length = 0 Then Return CityStateZip
        ' Vertical puts commas between the street lines but still breaks before the city line;
        ' only Horizontal stays on one line.
        Return HalfAddress & If(CombinedType = AddressCombinedType.Horizontal, ", ", vbNewLine) & CityStateZip
    End Function

    ''' <summary>A zip longer than five characters gets a dash after the fifth: "123456789" gives "12345-6789".</summary>
    Public Function GetFormattedZip(ByVal Zip As String) As String
        Zip = Zip.Trim
        ' TrimStart drops a dash already typed after the fifth character, so "12345-6789" stays as
        ' it is rather than getting a second dash; a zip of five characters or fewer comes back
        ' trimmed.
        If Zip.Length > 5 Then Return Zip.Substring(0, 5) & "-" & Zip.Substring(5).TrimStart("-"c)
        Return Zip
    End Function

    ''' <summary>"123456789" gives "123-45-6789"; any other text is returned as it is.</summary>
    Public Function GetSSNFormat(ByVal SSN As String) As String
        ' Length and IsNumeric are tested on the trimmed text; a dashed "123-45-6789" is 11
        ' characters long, so on that or any other failure the input comes back untrimmed and
        ' unchanged.
        If SSN.Trim.Length = 9 AndAlso IsNumeric(SSN.Trim) Then Return SSN.Trim.Substring(0, 3) & "-" & SSN.Trim.Substring(3, 2) & "-" & SSN.Trim.Substring(5)
        Return SSN
    End Function

    ''' <summary>"Phone: ... Fax: ..." for the parts that hold digits.</summary>
    Public Function GetCombinedPhoneFax(ByVal Phone As String, ByVal Fax As String) As String
        Dim ReturnVal As String = ""
        ' Trimming brackets, dashes and spaces shows whether any other character is left, so a
        ' bare mask such as "(   )   -" counts as empty; the text that is shown keeps its
        ' punctuation.
        If Phone.Trim.Trim("("c, ")"c, "-"c, " "c).Length > 0 Then ReturnVal = "Phone: " & Phone.Trim
        ' The outer Trim drops the leading space when there is no phone, so a fax alone reads
        ' "Fax: ...".
        If Fax.Trim.Trim("("c, ")"c, "-"c, " "c).Length > 0 Then ReturnVal = (ReturnVal & " Fax: " & Fax.Trim).Trim
        Return ReturnVal
    End Function

    ''' <summary>Firm name, address, phone and fax, and web site, each non-blank part on its own line.</summary>
    Public Function GetLetterHeadInfo(ByVal FirmName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Phone As String, ByVal Fax As String, ByVal WebSite As String) As String
        ' The address uses the Full layout, so it may itself span two or three lines.
        Dim Parts() As String = {FirmName.Trim, GetFullAddress(Address1, Address2, City, State, Zip, AddressCombinedType.Full).Trim, GetCombinedPhoneFax(Phone, Fax), WebSite.Trim}
        ' Blank parts are removed before the CRLF join, so a missing web site or address leaves no
        ' empty line.
        Return String.Join(vbCrLf, (From p In Parts Where p.Length > 0).ToArray())
    End Function

    ''' <summary>The key under HKEY_CURRENT_USER, created when missing. The caller closes it.</summary>
    Public Function GetRegKey(ByVal Name As String, ByVal Writable As Boolean) As RegistryKey
        ' The key that CreateSubKey returns is closed at once, and the key is then opened again
        ' with the requested write access, so the caller gets one handle to close.
        If Registry.CurrentUser.OpenSubKey(Name) Is Nothing Then Registry.CurrentUser.CreateSubKey(Name).Close()
        Return Registry.CurrentUser.OpenSubKey(Name, Writable)
    End Function

    ''' <summary>The drive of the program ("C:"), or "" where paths have no drive.</summary>
    Public Function GetRootFolderName() As String
        ' "C:\Prog\app.exe" gives "C:"; a path with no colon (IndexOf gives -1), or one that
        ' starts with a colon (0), gives "".
        Dim CurrentLoc As String = Application.ExecutablePath
        Dim Col As Integer = CurrentLoc.IndexOf(":")
        If Col > 0 Then Return CurrentLoc.Substring(0, Col + 1)
        Return ""
    End Function

    Public Sub MakeSureFolderExists(ByVal FolderName As String)
        ' CreateDirectory also makes any missing parent folders, so one call covers a nested path.
        If Not IO.Directory.Exists(FolderName) Then IO.Directory.CreateDirectory(FolderName)
    End Sub

    ''' <summary>Husband or wife (older files, CIS-Lite, CDF) to plaintiff or defendant, by who the plaintiff is.</summary>
    Public Function ConverHWPartyTypeToPD(ByVal PlaintiffIs As PlaintiffIs, ByVal Value As ALOldPartyType) As ALPartyType
        ' Husband is the plaintiff unless PlaintiffIs is Wife (so PlaintiffIs.None counts as
        ' husband-is-plaintiff); with PlaintiffIs = Wife, an old Husband becomes Defendant.
        Select Case Value
            Case ALOldPartyType.Joint : Return ALPartyType.Joint
            Case ALOldPartyType.Husband : Return If(PlaintiffIs = PlaintiffIs.Wife, ALPartyType.Defendant, ALPartyType.Plaintiff)
            Case ALOldPartyType.Wife : Return If(PlaintiffIs = PlaintiffIs.Wife, ALPartyType.Plaintiff, ALPartyType.Defendant)
        End Select
        ' Old None, or any number outside 1 to 3, falls through to None.
        Return ALPartyType.None
    End Function

    ''' <summary>Plaintiff or defendant to husband or wife (the numbering CDF reads), by who the plaintiff is.</summary>
    Public Function ConverPDPartyTypeToHW(ByVal PlaintiffIs As PlaintiffIs, ByVal Value As ALPartyType) As ALOldPartyType
        ' The inverse of ConverHWPartyTypeToPD for Joint, Plaintiff and Defendant; Judge is the
        ' same value as Joint and maps to Joint, while the other ALPartyType values,
        ' ALPartyType.Husband (6) included, give None.
        Select Case Value
            Case ALPartyType.Joint : Return ALOldPartyType.Joint
            Case ALPartyType.Plaintiff : Return If(PlaintiffIs = PlaintiffIs.Wife, ALOldPartyType.Wife, ALOldPartyType.Husband)
            Case ALPartyType.Defendant : Return If(PlaintiffIs = PlaintiffIs.Wife, ALOldPartyType.Husband, ALOldPartyType.Wife)
        End Select
        Return ALOldPartyType.None
    End Function
    ''' <summary>Asks the user where to save a PDF or RTF file; "" when cancelled. The extension is added when missing.</summary>
    Public Function GetFileName(ByVal FileType As ExternalFileType, Optional ByVal InitialDirectoryPath As String = "") As String
        ' Any type other than PDF takes the rtf extension and filter.
        Dim FileExt As String = If(FileType = ExternalFileType.PDF, "pdf", "rtf")
        Using sf As New SaveFileDialog
            sf.Filter = If(FileType = ExternalFileType.PDF, "PDF Files (*.pdf)|*.pdf", "Rich Text format (*.rtf)|*.rtf")
            sf.DefaultExt = FileExt
            sf.OverwritePrompt = True
            ' InitialDirectoryPath is trimmed, so it must not be Nothing; the default "" leaves
            ' the dialog's own start folder in place.
            If InitialDirectoryPath.Trim.Length > 0 Then sf.InitialDirectory = InitialDirectoryPath
            ' Returning from inside the Using block still disposes the dialog.
            If sf.ShowDialog <> DialogResult.OK Then Return ""
            ' The test ignores case, so "Report.PDF" is kept as typed, while a returned "a.txt"
            ' becomes "a.txt.pdf".
            If sf.FileName.EndsWith("." & FileExt, StringComparison.CurrentCultureIgnoreCase) Then Return sf.FileName
            Return sf.FileName & "." & FileExt
        End Using
    End Function

    ''' <summary>The template file of an other template, in the program's Templates folder.</summary>
    Public Function GetTemplateFullName(ByVal TemplateID As OtherTemplateID) As String
        ' StartupPath is the executable's folder; OtherTemplateID.None gives "Templates\None.rtf"
        ' under it.
        Return Application.StartupPath & "\Templates\" & GetTemplateNameWithoutExtension(TemplateID) & ".rtf"
    End Function

    Public Function GetTemplateNameWithoutExtension(ByVal TemplateID As OtherTemplateID) As String
        ' ToString gives the member name, or the digits for a number with no member, so template 3
        ' yields "3".
        Return TemplateID.ToString
    End Function

    ''' <summary>The user's own spelling dictionary, beside the CIS data folder.</summary>
    Public Function GetUserDictionaryFileName() As String
        ' The fixed subfolder is combined under the user's roaming application-data folder and
        ' created before use, so the dictionary file can be written there.
        Dim Folder As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ValdaLor\CIS")
        MakeSureFolderExists(Folder)
        ' The file is only named here, not created.
        Return Folder & "\UserDictionary.dic"
    End Function

    ''' <summary>Asks the CIS Application plugin to show Tools > Default Settings.</summary>
    Public Sub ShowDefaultSettings()
        ' The message name is used as both the item's values and its Tag.
        Dim Msg As New ElbeZa.Item("ShowDefaultSettings", "ShowDefaultSettings")
        Msg.Tag = "ShowDefaultSettings"
        ' The plugin is looked up by its registered name on each call; nothing is kept between
        ' calls.
        ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Application").SendMessage("ShowDefaultSettings", Msg)
    End Sub
#End Region

End Module
