Imports Microsoft.Win32
Imports System.IO

''' <summary>
''' Shared helpers and enums of EzSupport-AZ. A Module, so that both Common.X and, with
''' Imports ElbeZa.SupportAZ.Common, a plain X bind here. Names that stand for one value under
''' several spellings (the parts were written apart) are members of equal value.
''' </summary>
Public Module Common

#Region " Case values "
    ''' <summary>
    ''' Each constant's value spells its own name.
    ''' </summary>
    Public Const CaseAllDefendant As String = "CaseAllDefendant"
    Public Const CaseAllParties As String = "CaseAllParties"
    Public Const CaseAllPlaintiffs As String = "CaseAllPlaintiffs"
    Public Const CaseAttorneysDetails As String = "CaseAttorneysDetails"
    Public Const CaseServiceProvidersDetails As String = "CaseServiceProvidersDetails"
#End Region

#Region " Enums "
    Public Enum YesNoType
        Yes = 1
        No = 2
    End Enum

    ''' <summary>
    ''' Blank and None are both 0. When a value has several names, Enum.ToString may return any of
    ''' them, so compare values rather than names; this holds for every enum below that has aliases.
    ''' </summary>
    Public Enum YesNoBlankType
        Blank = 0
        None = 0
        Yes = 1
        No = 2
    End Enum

    ''' <summary>
    ''' Unlike YesNoType, No is 1 here and 0 means Empty. A stored 1 therefore reads as No here but
    ''' Yes in YesNoType.
    ''' </summary>
    Public Enum YesNoUnknownNAType
        Empty = 0
        No = 1
        Unknown = 2
        NA = 3
    End Enum

    ''' <summary>
    ''' Father and Husband are 1 here, while CustodialParent below makes Mother and Wife 1. Casting
    ''' a raw number from one enum to the other swaps the parent.
    ''' </summary>
    Public Enum PreliminarySupportObligor
        Neither = 0
        Father = 1
        Husband = 1
        Mother = 2
        Wife = 2
    End Enum

    Public Enum CustodialParent
        Mother = 1
        Wife = 1
        Father = 2
        Husband = 2
        EqualParenting = 3
    End Enum

    ''' <summary>Values are the ParentingTTTypeID of the ParentingTT rows.</summary>
    Public Enum ParentingTimeTable
        TableA = 1
        TableB = 2
    End Enum

    Public Enum OvernightType
        ''' <summary>
        ''' Values run from 0 to 5 with no "none" member, so 0 already means Weekly3to5hr.
        ''' </summary>
        Weekly3to5hr = 0
        Weekly6to11hr = 1
        Weekly12to24hr = 2
        BiWeeklyfulldays = 3
        MonthlyFullDays = 4
        AdditionalAnnulaDays = 5
    End Enum

    Public Enum WarningType
        InformativeWaring = 0
        Warning = 1
    End Enum

    ''' <summary>Values are the docVersion of the case file.</summary>
    Public Enum EzSuppFileVersion
        Version2000 = 2000
        Version2100 = 2100
    End Enum

    Public Enum ChildParty
        ''' <summary>
        ''' Husand keeps that spelling, so code that names this member must use it or its alias Mr.
        ''' </summary>
        Husand = 1
        Mr = 1
        Wife = 2
        Ms = 2
        Child = 3
    End Enum

    Public Enum ChildResidesWith
        Wife = 1
        Husband = 2
        ''' <summary>
        ''' Dad is an alias of Husband; Wife has no matching alias.
        ''' </summary>
        Dad = 2
        Both = 3
        Other = 4
        Self = 5
    End Enum

    Public Enum County
        NotDefined = 0
    End Enum

    Public Enum AddressCombinedType
        Full = 0
        ''' <summary>
        ''' Each Value_N alias matches the member before it. CityStateZip, which is 3, has no alias.
        ''' </summary>
        Value_0 = 0
        OneLine = 1
        Value_1 = 1
        AddressAndCityState = 2
        Value_2 = 2
        CityStateZip = 3
    End Enum

    Public Enum AssetDebt
        Assets = 1
        Asset = 1
        Debts = 2
        Debt = 2
    End Enum

    Public Enum AssetGroup
        ''' <summary>
        ''' Each group from 1 to 9 has two or three names, and any of them stores the same number.
        ''' </summary>
        BanksOrCDsMMA = 1
        BankCD = 1
        CashAndFinancialInstitutionAccounts = 1
        StocksBonds = 2
        StockBond = 2
        InvestmentsStocksBondsNotesCertificaesOfDesposit = 2
        LifeInsurance = 3
        LifeInsuranceCompanyOwnerPolicyNumberInsuredBeneficiaryValues = 3
        PensionRetirementPlans = 4
        Pension = 4
        RetirementPension = 4
        RealEstate = 5
        RealProperty = 5
        BusinessPartnershipCorporation = 6
        BusinessPartner = 6
        BusinessInterestsCorporationsPartnershipsLimitedProprietorships = 6
        Vehicles = 7
        Vehicle = 7
        VehiclesCarsMotorCyclesMotorHomesBoatsTrailers = 7
        TangiblePersonalProperty = 8
        PersonalProp = 8
        PersonalPropertyMoreThat100InValuesHouseInventory = 8
        Others = 9
        UnSpecifiedAssets = 9
        MiscellaneousAssets = 9
    End Enum

    Public Enum DebtGroup
        HomeDebt = 1
        Debts = 1
    End Enum

    Public Enum ALPartyType
        None = 0
        Husband = 1
        Wife = 2
        Joint = 3
    End Enum

    Public Enum ALStatusType
        None = 0
        Estimated = 1
        ''' <summary>
        ''' Estimatied is a second spelling of Estimated; both are 1.
        ''' </summary>
        Estimatied = 1
        Unknown = 2
        TBD = 3
        Canceled = 4
        Closed = 5
        Destroyed = 6
        Missing = 7
    End Enum

    Public Enum AttForType
        Petitioner = 1
        Respondent = 2
        Defendant = 2
        Mediator = 3
    End Enum

    Public Enum ConstIATP
        Husband = 1
        Wife = 2
    End Enum

    Public Enum PetitionerIs
        Husband = 1
        ''' <summary>
        ''' Plaintiff shares 1 with Husband, and Mediator shares 3 with Other, so a stored 3 cannot
        ''' tell Other from Mediator.
        ''' </summary>
        Plaintiff = 1
        Wife = 2
        Defendant = 2
        Other = 3
        Mediator = 3
    End Enum

    Public Enum PlaintiffIs
        Husband = 1
        Wife = 2
    End Enum

    Public Enum Plaint_IS
        Husband = 1
        Father = 1
        Wife = 2
        Mother = 2
        Other = 3
    End Enum

    Public Enum PetitionerPartyType
        Husband = 1
        Wife = 2
    End Enum

    Public Enum Respondent
        Husband = 1
        Wife = 2
    End Enum

    Public Enum SpouceType
        Husband = 1
        Wife = 2
    End Enum

    Public Enum ObligorType
        None = 0
        Petitioner = 1
        Respondent = 2
    End Enum

    Public Enum CostTypeList
        None = 0
        NotSet = 0
        ''' <summary>
        ''' Five names mean 0 and two mean 4. [Nothing] needs brackets because Nothing is a keyword.
        ''' </summary>
        ct_NONE = 0
        [Nothing] = 0
        NOOP = 0
        Actual = 1
        Anticipated = 2
        Estimated = 3
        Unknown = 4
        NotProvided = 4
    End Enum

    ''' <summary>Values are the PayPeriodID of the pay-period list (0 = not chosen).</summary>
    Public Enum PayPeriodType
        ''' <summary>
        ''' 0 means no pay period is chosen. Values 1 to 6 run from the shortest period to the
        ''' longest.
        ''' </summary>
        None = 0
        Weekly = 1
        BiWeekly = 2
        SemiMonthly = 3
        Monthly = 4
        Quarterly = 5
        Annually = 6
    End Enum

    Public Enum PayRateType
        Hours = 0
        Weeks = 1
        Months = 2
        Years = 3
    End Enum

    Public Enum MonthYearType
        Month = 0
        Year = 1
    End Enum

    Public Enum WeekMonthType
        Week = 0
        Month = 1
    End Enum

    Public Enum CalYearType
        ''' <summary>
        ''' Each value is the year itself, so CInt(CalYearType.Year2009) is 2009.
        ''' </summary>
        Year2007 = 2007
        Year2008 = 2008
        Year2009 = 2009
        Year2010 = 2010
        Year2011 = 2011
    End Enum

    Public Enum DistributionType
        Amount = 0
        Percent = 1
        BothParties = 2
    End Enum

    Public Enum StateList
        NotSet = 0
    End Enum

    Public Enum Gender
        Male = 1
        Female = 2
    End Enum

    Public Enum RaceType
        American_Indian = 1
        Asian = 2
        Hispanic = 3
    End Enum

    Public Enum RelationshipType
        None = 0
        Self = 1
        Spouse = 2
        Children = 3
        Brother = 4
        Sister = 5
        Mother = 6
        Father = 7
        [Friend] = 8
    End Enum

    Public Enum ResidenceOccupiedType
        ByRenter = 1
        ByOwner = 2
        Vacant = 3
        Other = 4
    End Enum

    Public Enum EducationalInfoGroup
        HighSchool = 1
        College = 2
        PostGraduate = 3
        Occupational = 4
    End Enum

    Public Enum FieldFormat
        ''' <summary>
        ''' There are no explicit values, so members are numbered from 0 upward in order: lowercase
        ''' is 0 and DoublePercentage is 10. Inserting a member shifts every value after it.
        ''' </summary>
        lowercase
        UPPERCASE
        ProperCase
        SentenceCase
        LongDate
        ShortDate
        NotaryDate
        [Integer]
        [Double]
        Double0
        DoublePercentage
    End Enum

    Public Enum CaseInfoSection
        General = 1
        WifeMotherInfo = 2
        HusbandFatherInfo = 3
        Children = 4
        CourtInfo = 5
        YourFirm = 6
        OpposingAttorney = 7
        MiscParties = 8
        MiscValues = 9
    End Enum

    Public Enum FinancesSection
        GeneralInfo = 1
        CaseId = 1
        Employment = 2
        Income = 3
        ResourcesIncome = 3
        ChildExpenses = 4
        Expenses = 5
        Assets = 6
        Resources = 6
        Debts = 7
        Liabilities = 7
    End Enum

    Public Enum SupportOrderSection
        SupportOrder = 1
        Tickets = 1
        SupportModification = 2
        Priority = 2
    End Enum

    Public Enum WorksheetsSection
        BasicInfo = 1
        CaseInfo = 1
        Income = 2
        ALLOTHERINCOME = 2
        Worksheet = 3
        ALLSOLEEXPENSES = 3
    End Enum

    Public Enum ChangeTabTo
        ''' <summary>
        ''' Four names share 0 and four share 1.
        ''' </summary>
        Left = 0
        Prev = 0
        MovePrevious = 0
        Privious = 0
        Right = 1
        Nest = 1
        MoveNext = 1
        [Next] = 1
    End Enum

    Public Enum DefSettingsTabs
        Local = 0
        No_Local = 1
    End Enum

    Public Enum WorksheetsPrintSection
        CSWorksheets = 1
        CSWorksheetsSummary = 2
    End Enum

    Public Enum BackGroundDataPrintSection
        TimeLog = 1
        Alerts = 2
        InternalCaseNotes = 3
    End Enum

    Public Enum FinanceSection
        Affidavit = 1
    End Enum
#End Region

#Region " Functions "
    ''' <summary>Opens (creating where missing) a key under HKEY_CURRENT_USER; the caller closes it.</summary>
    Public Function GetRegKey(ByVal Name As String, ByVal Writable As Boolean) As RegistryKey
        ' OpenSubKey returns Nothing when the key is missing. In that case the key returned by
        ' CreateSubKey is closed at once and the key is reopened, so the requested Writable flag
        ' is honoured.
        Dim rk As RegistryKey = Registry.CurrentUser.OpenSubKey(Name, Writable)
        If rk Is Nothing Then
            Registry.CurrentUser.CreateSubKey(Name).Close()
            rk = Registry.CurrentUser.OpenSubKey(Name, Writable)
        End If
        Return rk
    End Function

    ''' <summary>The print templates: Forms\ under the start-up folder.</summary>
    Public Function GetFormsFolderPath() As String
        ' The trailing separator lets callers append a file name directly: a start-up folder of
        ' App gives App\Forms\ on Windows.
        Return Path.Combine(System.Windows.Forms.Application.StartupPath, "Forms") & Path.DirectorySeparatorChar
    End Function

    Public Sub CombineMessage(ByRef ExistingMsg As String, ByVal NewMsg As String)
        ' ExistingMsg is ByRef, so the caller's own variable changes. An existing message that is
        ' Nothing or only blanks is replaced, not kept: "" then "A" gives "A", and "A" then "B"
        ' gives "A", a line break, then "B".
        If ExistingMsg Is Nothing OrElse ExistingMsg.Trim.Length = 0 Then
            ExistingMsg = NewMsg
        Else
            ExistingMsg += vbCrLf & NewMsg
        End If
    End Sub

    ''' <summary>A stored amount as a number; empty or not numeric reads as 0.</summary>
    Public Function GetAmount(ByVal objAmount As Object) As Long
        ' Nothing, DBNull and text that is not a number all read as 0. CLng rounds halves to even,
        ' so 2.5 gives 2 and 3.5 gives 4, and a number beyond the Long range throws
        ' OverflowException.
        If objAmount Is Nothing OrElse IsDBNull(objAmount) OrElse Not IsNumeric(objAmount) Then Return 0
        Return CLng(objAmount)
    End Function

    Public Function GetFullName(ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String) As String
        ' Joining with "" turns Nothing into "", so Trim cannot fail. The outer Trim drops the
        ' space left by an empty part, so ("", "M", "L") gives "M L".
        Dim Name As String = ("" & FirstName).Trim
        If ("" & MiddleName).Trim.Length > 0 Then Name = (Name & " " & MiddleName.Trim).Trim
        If ("" & LastName).Trim.Length > 0 Then Name = (Name & " " & LastName.Trim).Trim
        Return Name
    End Function

    ''' <summary>Nine digits as 999-99-9999; anything else as entered.</summary>
    Public Function GetSSNFormat(ByVal SSN As String) As String
        ' Dashes and outer blanks are removed before the check, so "123456789" and "123-45-6789"
        ' both give "123-45-6789". A value that fails the check is returned trimmed, with its
        ' dashes kept.
        Dim Digits As String = ("" & SSN).Replace("-", "").Trim
        If Digits.Length = 9 AndAlso IsNumeric(Digits) Then
            Return Digits.Substring(0, 3) & "-" & Digits.Substring(3, 2) & "-" & Digits.Substring(5)
        End If
        Return ("" & SSN).Trim
    End Function

    ''' <summary>
    ''' Full: address lines and "City, State Zip" on separate lines; OneLine: all of it on one
    ''' line; AddressAndCityState: address lines and city/state/zip joined by ", "; CityStateZip:
    ''' the last line only.
    ''' </summary>
    Public Function GetFullAddress(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, _
                                   ByVal State As String, ByVal Zip As String, ByVal Type As AddressCombinedType) As String
        Dim CityLine As String = ("" & City).Trim
        ' The comma is added only when a city is present: ("C", "S", "Z") gives "C, S Z", and ("",
        ' "S", "Z") gives "S Z".
        If ("" & State).Trim.Length > 0 Then CityLine = If(CityLine.Length > 0, CityLine & ", ", "") & State.Trim
        ' The outer Trim drops the leading space when city and state are both empty, leaving just
        ' the zip.
        If ("" & Zip).Trim.Length > 0 Then CityLine = (CityLine & " " & Zip.Trim).Trim
        Dim Lines As New List(Of String)
        ' CityStateZip leaves out both address lines.
        If Type <> AddressCombinedType.CityStateZip Then
            If ("" & Address1).Trim.Length > 0 Then Lines.Add(Address1.Trim)
            If ("" & Address2).Trim.Length > 0 Then Lines.Add(Address2.Trim)
        End If
        ' Empty parts are never added, so the result has no blank lines or doubled commas. When
        ' every part is empty, the result is an empty string.
        If CityLine.Length > 0 Then Lines.Add(CityLine)
        ' Only Full uses line breaks; every other type joins with ", ". OneLine and
        ' AddressAndCityState therefore give the same text, for example "L1, C, S Z".
        Return String.Join(If(Type = AddressCombinedType.Full, vbCrLf, ", "), Lines.ToArray)
    End Function
#End Region

End Module
