Imports Microsoft.Win32
Imports System.IO

''' <summary>
''' Shared helpers, interfaces and enums of EzSupport-NY. A Module, so that both Common.X and,
''' with Imports ElbeZa.SupportNY.Common, a plain X bind here.
''' </summary>
Public Module Common

#Region " Interfaces "
    Public Interface ISupportNYControl
        Sub RefreshControl()
    End Interface

    Public Interface ISpousalWSXML
        Sub SaveData()
    End Interface
#End Region

#Region " Enums "
    Public Enum ALPartyType
        ''' <summary>
        ''' NONE_CHOSEN and None are both 0, the default of an unset field. GetTitleList uses
        ''' NONE_CHOSEN for its blank row.
        ''' </summary>
        NONE_CHOSEN = 0
        None = 0
        Husband = 1
        Wife = 2
        Juvenile = 3
        Joint = 4
        NA = 5
    End Enum

    Public Enum ALStatusType
        ''' <summary>
        ''' Estimated and ESTIMATE share 1, so a comparison with either matches the same stored
        ''' value. GetStatusList offers only 0 to 3.
        ''' </summary>
        NONE_CHOSEN = 0
        Estimated = 1
        ESTIMATE = 1
        Unknown = 2
        TBD = 3
        ACTUAL = 4
        EXEMPTED = 5
        Closed = 6
        IsForeclosure = 7
        NA = 8
    End Enum

    Public Enum AddressCombinedType
        Horizontal = 0
        HorizontalAddress = 1
        HorizontolAddressWithName = 2
        Vertical = 3
        RightSide = 4
        UseComma = 5
        Vert = 6
        VertComma = 7
        HorzComma = 8
    End Enum

    Public Enum AssetDebt
        Asset = 1
        Debt = 2
    End Enum

    ''' <summary>
    ''' The 18 categories of the asset list (GroupID 1 to 18); the SupportNYlite form's names
    ''' stand on the category they belong to.
    ''' </summary>
    Public Enum AssetGroup
        ''' <summary>
        ''' None (0) has no row in GetAssetCategoryList, which runs 1 to 18. Names that share a
        ''' value are interchangeable in comparisons; for example, AwardsAndRewards and
        ''' AccountsReceivables both match GroupID 9.
        ''' </summary>
        None = 0
        Cash = 1
        CashReserveAndMMFunds = 1
        CheckingAccounts = 2
        CheckingAccount = 2
        SavingsAccounts = 3
        SavingAccount = 3
        SecurityDeposits = 4
        SecurityDeposit = 4
        OtherCash = 5
        OtherFinancialAccountType = 5
        BondsAndMortgages = 6
        StocksAndOptions = 7
        SecuritiesOrStocks = 7
        BrokersMargin = 8
        AccountsReceivables = 9
        BonusMoneyAwaitingReceipt = 9
        AwardsAndRewards = 9
        ValueOfBusinessInterests = 10
        ValueOfEmbeddedInterest = 10
        CashSurrenderValueOfLifeInsurance = 11
        LifeInsurance = 11
        Vehicles = 12
        RealEstate = 13
        VestedInterestInTrust = 14
        ValueOfInterestInTrust = 14
        StatementFromEmployerSOC = 14
        Contingent = 15
        HouseholdFurnishingsAndEquipment = 16
        Furnishings = 16
        ArtJewelryAndFurs = 17
        Jewelry = 17
        Other = 18
        OtherPersonalProperty = 18
        CollectiblesAndIntellectualProperty = 18
    End Enum

    ''' <summary>The 9 categories of the debt list (GroupID 1 to 9).</summary>
    Public Enum DebtGroup
        ''' <summary>
        ''' As with AssetGroup, None has no category row, and aliases such as OtherDebt and
        ''' OtherLiabilities both match GroupID 9.
        ''' </summary>
        None = 0
        AccountsPayable = 1
        AnticipatedProRatedYearEndPayment = 1
        BonusMoneyAwaitingPayment = 1
        NotesPayable = 2
        NoticeOfPromissoryNotes = 2
        InstallmentAccountsPayable = 3
        InstallmentAcctsPayable = 3
        InstallmentPayment = 3
        IndividualAromaticPayments = 3
        BrokersMargin = 4
        BrokersMarginAccts = 4
        MortgagesPayable = 5
        MortgagePayable = 5
        MortgagePayment = 5
        InterestPayable = 6
        TaxesPayable = 7
        TaxPayment = 7
        LifeInsuranceLoans = 8
        LifeInsurancePolicyLoan = 8
        LoansOnLifeInsPol = 8
        OtherLiabilities = 9
        OtherDebt = 9
    End Enum

    Public Enum AttForType
        ''' <summary>
        ''' GetAttorneyForList offers only Petitioner, Respondent and InfantChild. Plaintiff (4) and
        ''' Defendant (5) have no row there.
        ''' </summary>
        Petitioner = 1
        Respondent = 2
        InfantChild = 3
        Plaintiff = 4
        Defendant = 5
    End Enum

    Public Enum AttorneyFor
        Plaintiff = 1
        Defendant = 2
        Atty_for_Both = 3
    End Enum

    Public Enum AttorneyForType
        Husband = 1
        Wife = 2
    End Enum

    ''' <summary>
    ''' The attorney's own party: GeneralInfo sets Plaintiff when it is the husband and Defendent
    ''' when it is the wife, and the SupportNYlite import reads Husband.
    ''' </summary>
    Public Enum AttorneyParty
        Plaintiff = 1
        Husband = 1
        Defendent = 2
    End Enum

    Public Enum BasisVenue
        ''' <summary>
        ''' The one member is 3, matching the third real row of GetBasisVenueList, whose rows 1 and
        ''' 2 carry literal text.
        ''' </summary>
        LastNaturalParentChild = 3
    End Enum

    Public Enum CalcAmtConvertTypes
        ''' <summary>
        ''' These values equal IncomePayPeriods one for one, so a value of either enum reads the
        ''' same in GetWeeklyAmount. Annual is only another name for 6.
        ''' </summary>
        Weekly = 1
        BiWeekly = 2
        SemiMonthly = 3
        Monthly = 4
        Quarterly = 5
        Annually = 6
        Annual = 6
    End Enum

    Public Enum IncomePayPeriods
        ''' <summary>
        ''' GetWeeklyAmount switches on these values, and GetPayPeriodList uses the same IDs 1 to 6.
        ''' </summary>
        Weekly = 1
        BiWeekly = 2
        SemiMonthly = 3
        Monthly = 4
        Quarterly = 5
        Annually = 6
    End Enum

    Public Enum ExpenseType
        Weekly = 1
        Monthly = 2
    End Enum

    ''' <summary>Keys of the Case Info navigation (the DataProvider's names and the pages' names).</summary>
    Public Enum CaseInfoSection
        ''' <summary>
        ''' With no explicit values, members count from 0 in declared order. The navigation tables
        ''' store member names, so reordering changes only these numbers.
        ''' </summary>
        CaseInfo
        Mother
        Father
        Children
        Court
        Att
        OppAtt
        Misc
        MiscValues
        CaseInfoGeneral
        CaseInfoFamily
        CaseInfoCustody
        CaseInfoChildren
        CaseInfoCourt
        CaseInfoPetitioners
        CaseInfoRespondents
        CaseInfoOtherExp
        CaseInfoOtherParty
    End Enum

    Public Enum FinancesSection
        BasicInfo
        Exps1
        Exps2
        Income
        Assets
        Debts
        Statements
    End Enum

    Public Enum WorksheetsSection
        BasicInfo
        Income
        Deductions
        ChildSuppWorksheet
        SpousalWorksheet
        ChildSupport
    End Enum

    Public Enum ChangeTabTo
        ''' <summary>
        ''' Each direction has two names for the same value, 0 back and 1 forward.
        ''' </summary>
        MovePrevious = 0
        BackTab = 0
        MoveNext = 1
        NextTab = 1
    End Enum

    Public Enum ChildInsProvidedBy
        None = 0
        Husband = 1
        Wife = 2
    End Enum

    Public Enum InsProvidedBy
        NONE_CHOSEN = 0
        Husband = 1
        Wife = 2
        Other = 3
    End Enum

    ''' <summary>
    ''' Children of this relationship (Mine, 1 like the husband's PlaintiffIs) and of the other
    ''' relationship (Other, 2 like the wife's): the Children page, the file reader and the
    ''' SupportNYlite import name them by the aliases below.
    ''' </summary>
    Public Enum ChildParty
        Mine = 1
        NonMaj = 3
        Other = 2
        Atty = 4
        ''' <summary>
        ''' A member set from another member takes its value: ThisParty, Husband and Current are 1,
        ''' while OtherParty, Wife and Joint are 2. NonMaj (3) and Atty (4) have no aliases, and
        ''' GetChildResidesWithList compares against Atty.
        ''' </summary>
        ThisParty = Mine
        OtherParty = Other
        Husband = Mine
        Wife = Other
        Joint = Other
        Current = Mine
    End Enum

    Public Enum ChildResidesWith
        Husband = 1
        Wife = 2
        Both = 3
        Attorney = 4
        Other = 5
        Other_All = 6
        Guardian = 7
    End Enum

    Public Enum County
        ''' <summary>
        ''' Albany is 2 and each later member is one more, so Yates is 63. These match the CountyID
        ''' rows of GetCountyList, where 1 is the blank. Inserting a member would shift every value
        ''' after it.
        ''' </summary>
        Albany = 2
        Allegany
        Bronx
        Broome
        Cattaraugus
        Cayuga
        Chautauqua
        Chemung
        Chenango
        Clinton
        Columbia
        Cortland
        Delaware
        Dutchess
        Erie
        Essex
        Franklin
        Fulton
        Genesee
        Greene
        Hamilton
        Herkimer
        Jefferson
        Kings
        Lewis
        Livingston
        Madison
        Monroe
        Montgomery
        Nassau
        NewYork
        Niagara
        Oneida
        Onondaga
        Ontario
        Orange
        Orleans
        Oswego
        Otsego
        Putnam
        Queens
        Rensselaer
        Richmond
        Rockland
        SaintLawrence
        Saratoga
        Schenectady
        Schoharie
        Schuyler
        Seneca
        Steuben
        Suffolk
        Sullivan
        Tioga
        Tompkins
        Ulster
        Warren
        Washington
        Wayne
        Westchester
        Wyoming
        Yates
    End Enum

    Public Enum CustNonCustType
        Custodial = 1
        NonCustodial = 2
    End Enum

    ''' <summary>
    ''' ChildSupport reads 1 (husband/father custodial) and 2 (wife/mother); SpousalWS treats any
    ''' value but Wife_is_Custodian as the husband's custody, so an unspecified worksheet is 1.
    ''' </summary>
    Public Enum CustodialParentIs
        NOT_SPECIFIED = 1
        Father = 1
        Husb_is_Custodian = 1
        Mother = 2
        Wife_is_Custodian = 2
    End Enum

    Public Enum DistributionType
        Amount = 1
        Percent = 2
        JOINT = 3
    End Enum

    Public Enum EzSuppFileVersion
        v2000 = 2000
        v2100 = 2100
        v2200 = 2200
        v2300 = 2300
    End Enum

    Public Enum FieldFormat
        Upper
        Lower
        TitleCase
        FullTitleCase
        MMDDYYYY
        DayDateYear
        NYStyleDate
        IntegerNumberFormat
        DecimalFormat
        DollarNumberFormat
        DollarDecimalFormat
    End Enum

    Public Enum Gender
        ''' <summary>
        ''' Undefined and Unknown are both 0, the default. GetGenderList lists only Male and Female,
        ''' so 0 has no row there.
        ''' </summary>
        Undefined = 0
        Unknown = 0
        Male = 1
        Female = 2
    End Enum

    Public Enum GenderType
        Male = 1
        Female = 2
    End Enum

    Public Enum EnumGender
        Male = 1
        Female = 2
    End Enum

    Public Enum LocalityType
        Village = 1
        City = 2
        Town = 3
    End Enum

    Public Enum PaymentMadeType
        PaymentMadePriorSep_PaymentDuty = 1
        PaymentMadePriorSep_VoluntaryPayment = 2
    End Enum

    Public Enum PlaintiffIs
        Husband = 1
        PL_Husb = 1
        Dad = 1
        Wife = 2
        PL_Wife = 2
        Mom = 2
        Other = 3
    End Enum

    Public Enum PlaintiffType
        Husband = 1
        Wife = 2
    End Enum

    Public Enum PriorMarriageFinancialsType
        Paying = 1
        Receiving = 2
    End Enum

    Public Enum PriorSepFinancialsType
        Paid = 1
        Received = 2
    End Enum

    Public Enum FinancialsStPayPeriodType
        Week = 1
        Month = 2
    End Enum

    Public Enum RaceType
        ''' <summary>
        ''' Only 2, 3 and 5 are members, the IDs GetRaceList gives these names. Its rows 1 and 4 use
        ''' literal text.
        ''' </summary>
        Caucasian = 2
        Asian = 3
        Other = 5
    End Enum

    Public Enum ResidenceOccupiedBy
        None = 0
        Father = 1
        Mother = 2
        Both = 3
        Neither = 4
    End Enum

    Public Enum ResidenceOccupiedType
        Audio = 1
        Video = 2
        Both = 3
        Neither = 4
    End Enum

    Public Enum TaxApplicationType
        Taxable = 1
        NonTaxable = 2
        Mixed = 3
    End Enum

    Public Enum TempMaintenancePayorType
        ''' <summary>
        ''' NOT_SPECIFIED and None are both 0, so an unset payor reads as either.
        ''' </summary>
        NOT_SPECIFIED = 0
        None = 0
        Plaintiff = 1
        Defendant = 2
    End Enum

    Public Enum WarningType
        Warning = 1
        ''' <summary>
        ''' Brackets are needed because Error is a Visual Basic keyword.
        ''' </summary>
        [Error] = 2
    End Enum

    Public Enum YesNoType
        ''' <summary>
        ''' There is no 0 member, so an unset field matches neither answer. Yes and YesType share 1,
        ''' and .NET does not define which of two names ToString returns for a shared value.
        ''' </summary>
        Yes = 1
        YesType = 1
        No = 2
    End Enum

    Public Enum YesNoBlankType
        ''' <summary>
        ''' Blank is 0, so a new field starts blank. GetYesNoNoneList lists it last.
        ''' </summary>
        Blank = 0
        Yes = 1
        No = 2
    End Enum

    Public Enum YesNoNAType
        ''' <summary>
        ''' Here Yes is 0, the default, so an unset field reads as Yes. GetYesNoNAList uses these
        ''' same IDs.
        ''' </summary>
        Yes = 0
        No = 1
        NA = 2
    End Enum

    Public Enum DefSettingsTabs
        ''' <summary>
        ''' No explicit values, so the tabs are 0 to 4 in declared order.
        ''' </summary>
        tbConfig
        tbEmail
        tbFamilyDocsSetting
        Admin
        Attorney
    End Enum

    Public Enum DirtyControls
        docs
    End Enum
#End Region

#Region " Functions "
    ''' <summary>Opens (creating where missing) a key under HKEY_CURRENT_USER; the caller closes it.</summary>
    Public Function GetRegKey(ByVal Name As String, ByVal Writable As Boolean) As RegistryKey
        ' OpenSubKey returns Nothing for a missing key. CreateSubKey then makes it, including any
        ' missing parents, and its handle is closed at once, so the caller gets only the reopened
        ' key with the requested Writable access.
        Dim rk As RegistryKey = Registry.CurrentUser.OpenSubKey(Name, Writable)
        If rk Is Nothing Then
            Registry.CurrentUser.CreateSubKey(Name).Close()
            rk = Registry.CurrentUser.OpenSubKey(Name, Writable)
        End If
        Return rk
    End Function

    ''' <summary>The user's documents folder, root of the default data and template folders.</summary>
    Public Function GetRootFolderName() As String
        ' Trailing separators are trimmed so callers can append "\" and a folder name without
        ' doubling it.
        Return Environment.GetFolderPath(Environment.SpecialFolder.Personal).TrimEnd("\"c, "/"c)
    End Function

    Public Sub MakeSureFolderExists(ByVal FolderName As String)
        ' CreateDirectory also creates missing parent folders, and the Exists check lets this be
        ' called repeatedly.
        If Not Directory.Exists(FolderName) Then Directory.CreateDirectory(FolderName)
    End Sub

    Public Sub CombineMessage(ByRef ExistingMsg As String, ByVal NewMsg As String)
        ' Nothing, empty or whitespace-only counts as empty and is replaced outright. Calls with
        ' "A" and then "B" give "A", a line break, then "B", with no leading break.
        If ExistingMsg Is Nothing OrElse ExistingMsg.Trim.Length = 0 Then
            ExistingMsg = NewMsg
        Else
            ExistingMsg += vbCrLf & NewMsg
        End If
    End Sub

    ''' <summary>Whole years from DOB to AsOf.</summary>
    Public Function GetAge(ByVal DOB As Date, ByVal AsOf As Date) As Integer
        Dim Age As Integer = AsOf.Year - DOB.Year
        ' Whole years counted by the year alone, minus one when AsOf falls before the birthday in
        ' its year. For example, years 30 apart with AsOf in the same month but day 10 against day
        ' 15 gives 29. A 29 February birth counts on 1 March in other years, not 28 February.
        If AsOf.Month < DOB.Month OrElse (AsOf.Month = DOB.Month AndAlso AsOf.Day < DOB.Day) Then Age -= 1
        Return Age
    End Function

    ''' <summary>An amount of one pay period (IncomePayPeriods) as a weekly amount.</summary>
    Public Function GetWeeklyAmount(ByVal PayPeriod As Integer, ByVal Amount As Double) As Double
        ' Each period is scaled to a year and then divided by 52. A Monthly 1,300 gives 1,300 × 12
        ' / 52 = 300. Case Else returns Amount unchanged, which covers Weekly (1) and any unlisted
        ' number such as 0.
        Select Case PayPeriod
            Case IncomePayPeriods.BiWeekly : Return Amount / 2
            Case IncomePayPeriods.SemiMonthly : Return Amount * 24 / 52
            Case IncomePayPeriods.Monthly : Return Amount * 12 / 52
            Case IncomePayPeriods.Quarterly : Return Amount * 4 / 52
            Case IncomePayPeriods.Annually : Return Amount / 52
            Case Else : Return Amount
        End Select
    End Function

    ''' <summary>
    ''' Employee FICA of a yearly income: social security 4.2% up to the 106,800 wage base plus
    ''' Medicare 1.45% of all of it (2011 rates).
    ''' </summary>
    Public Function CalculateFICA(ByVal Income As Integer) As Integer
        ' Zero or negative income gives 0. For 200,000: 106,800 × 0.042 = 4,485.6, plus 200,000 ×
        ' 0.0145 = 2,900, gives 7,385.6, rounded to 7,386. Math.Round with no mode sends exact
        ' halves to the even integer.
        If Income <= 0 Then Return 0
        Return CInt(Math.Round(Math.Min(Income, 106800) * 0.042 + Income * 0.0145))
    End Function

    ''' <summary>CSSA percentage of the combined parental income by number of children.</summary>
    Public Function GetCombinedChildSupportMultiplierPct(ByVal NumOfChildren As Integer) As Integer
        Select Case NumOfChildren
            ' Zero and negative counts are caught first. Five or more children all get 35.
            Case Is <= 0 : Return 0
            Case 1 : Return 17
            Case 2 : Return 25
            Case 3 : Return 29
            Case 4 : Return 31
            Case Else : Return 35
        End Select
    End Function

    Public Function GetFullName(ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String) As String
        ' Empty parts are skipped so no double spaces appear. "Ann", "", "Lee" gives "Ann Lee".
        Dim Name As String = FirstName.Trim
        If MiddleName.Trim.Length > 0 Then Name = (Name & " " & MiddleName.Trim).Trim
        If LastName.Trim.Length > 0 Then Name = (Name & " " & LastName.Trim).Trim
        Return Name
    End Function

    ''' <summary>Nine digits as 999-99-9999; anything else as entered.</summary>
    Public Function GetFormattedSSNString(ByVal SSN As String) As String
        ' Hyphens are stripped first, so "123-45-6789" and "123456789" format alike. Any other
        ' length is returned trimmed, with its own hyphens kept.
        Dim Digits As String = SSN.Replace("-", "").Trim
        If Digits.Length = 9 AndAlso IsNumeric(Digits) Then
            Return Digits.Substring(0, 3) & "-" & Digits.Substring(3, 2) & "-" & Digits.Substring(5)
        End If
        Return SSN.Trim
    End Function

    Public Function GetSSNFormat(ByVal SSN As String) As String
        Return GetFormattedSSNString(SSN)
    End Function

    Public Function GetFormattedZip(ByVal Zip As String) As String
        Dim Digits As String = Zip.Replace("-", "").Trim
        ' Only nine digits get the 5-4 hyphen. A five-digit zip comes back trimmed as entered.
        If Digits.Length = 9 AndAlso IsNumeric(Digits) Then Return Digits.Substring(0, 5) & "-" & Digits.Substring(5)
        Return Zip.Trim
    End Function

    ''' <summary>Address lines on separate lines, city, state and zip on the last.</summary>
    Public Function getFullAddress(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String) As String
        Dim Lines As New List(Of String)
        If Address1.Trim.Length > 0 Then Lines.Add(Address1.Trim)
        If Address2.Trim.Length > 0 Then Lines.Add(Address2.Trim)
        Dim CityLine As String = City.Trim
        ' The comma is added only when a city precedes the state. City "" with State "NY" and Zip
        ' "" gives just "NY", and an all-empty city line adds no line at all.
        If State.Trim.Length > 0 Then CityLine = If(CityLine.Length > 0, CityLine & ", ", "") & State.Trim
        If Zip.Trim.Length > 0 Then CityLine = (CityLine & " " & GetFormattedZip(Zip)).Trim
        If CityLine.Length > 0 Then Lines.Add(CityLine)
        Return String.Join(vbCrLf, Lines.ToArray)
    End Function

    Public Function GetCombinedPhoneFax(ByVal Phone As String, ByVal Fax As String) As String
        Dim ReturnVal As String = ""
        ' Parentheses and hyphens are removed only for the emptiness test, so a field holding just
        ' the mask characters counts as empty while the text shown keeps its formatting.
        If Phone.Replace("(", "").Replace(")", "").Replace("-", "").Trim.Length > 0 Then ReturnVal = "Phone: " & Phone.Trim
        If Fax.Replace("(", "").Replace(")", "").Replace("-", "").Trim.Length > 0 Then
            ' With no phone, the outer Trim removes the leading space, so the result starts with
            ' "Fax:".
            ReturnVal = (ReturnVal & " Fax: " & Fax.Trim).Trim
        End If
        Return ReturnVal
    End Function

    ''' <summary>Firm name, address, phone/fax and web site, one per line, empty parts left out.</summary>
    Public Function GetLetterHeadInfo(ByVal FirmName As String, ByVal Address1 As String, ByVal Address2 As String, _
                                      ByVal City As String, ByVal State As String, ByVal Zip As String, _
                                      ByVal Phone As String, ByVal Fax As String, ByVal WebSite As String) As String
        Dim Parts As New List(Of String)
        ' Each part is trimmed or already built from trimmed pieces, and empty ones are dropped
        ' below, so the letterhead has no blank lines. A multi-line address keeps its own line
        ' breaks.
        For Each Part As String In New String() {FirmName.Trim, getFullAddress(Address1, Address2, City, State, Zip), _
                                                 GetCombinedPhoneFax(Phone, Fax), WebSite.Trim}
            If Part.Length > 0 Then Parts.Add(Part)
        Next
        Return String.Join(vbCrLf, Parts.ToArray)
    End Function
#End Region

End Module
