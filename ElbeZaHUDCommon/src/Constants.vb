' Supplies the fixed values the rest of the program reads to store settings, build and parse case
' data, fill grids, format money and dates, and print forms; nothing here runs or keeps state.
' Enums give small integer codes, many with several names for one value. String constants give the
' keys, column names, node names and format patterns that a writer and a reader must spell
' identically. A Const value is copied into each calling assembly when that assembly is compiled,
' so another assembly sees a changed value only after it is rebuilt. A renamed key string leaves
' data written under the old spelling unread.
Imports System.Windows.Forms

''' <summary>
''' The class holds only constants and enums. A Const is implicitly Shared, so members are read as
''' Constants.Name with no instance. Inside the ElbeZa.HUD namespace the name Constants binds to
''' this class ahead of Microsoft.VisualBasic.Constants, so Constants.vbCrLf written there looks in
''' this class.
''' </summary>
Public Class Constants

	''' <summary>
	''' Several names share one value here. Continuous, Checks3PerSheet and
	''' BlankWithPlacedEndoresment all equal ChkChkChk (1), and Blank and CheckSheetSingle equal
	''' ChkStubStub (2). A comparison or Select Case sees only the number, so a Case for Continuous
	''' also catches Checks3PerSheet. When two such Case arms are listed, the first one wins.
	''' </summary>
	Public Enum PrintCheckType
		ChkChkChk = 1			'Check Check Check
		ChkStubStub = 2			'Check stub stub
		None = 0				'names the settings and check printing use
		Blank = ChkStubStub
		BlankWithPlacedEndoresment = ChkChkChk
		Checks3PerSheet = ChkChkChk
		Continuous = ChkChkChk
		CheckSheetSingle = ChkStubStub
	End Enum

	''' <summary>
	''' The values pair up by party: buyer 0 and 1, seller 2 and 3, both 4 and 5, with the charge
	''' even and the credit odd. So value \ 2 gives the party and value Mod 2 tells a credit from a
	''' charge; SellerCredit 3 gives 3 \ 2 = 1 and 3 Mod 2 = 1. Each alias below lands on one of
	''' these six numbers; PRORATION_ITEM and StandardItem, for example, are both 4.
	''' </summary>
	Public Enum SummaryItemType
		BuyerCharge = 0			'Summary of Borrowers Transaction
		BuyerCredit = 1			'Borrower's Transaction
		SellerCharge = 2		'Summary of Seller's Transaction
		SellerCredit = 3		'Seller's Transaction
		BothCharge = 4			'Summary of New Loan
		BothCredit = 5			'Loan Amount
		BuyerAndSellerCharge = BothCharge	'names the BO files use
		BuyerAndSellerCredit = BothCredit
		Buyer = BuyerCharge
		BuyerChanges = BuyerCharge
		SellerChanges = SellerCharge
		B5 = BothCharge
		BorrowerPOC = BuyerCharge
		Escrow = BuyerCharge
		StandardItem = BothCharge
		Normal = BothCharge
		PRORATION_ITEM = BothCharge
		SellerPaidItem = SellerCredit
		OtherItemsPaidBySeller = SellerCharge
	End Enum
	''' <summary>
	''' Orignal is 0, so a field of this type that was never assigned reads as Orignal.
	''' CorrectedSubmission and Corrected are the same value, 2.
	''' </summary>
	Public Enum Seller1099SubmitionType	'Used in Form1099
		Orignal = 0
		Void = 1
		Corrected = 2
		CorrectedSubmission = Corrected
	End Enum
	''' <summary>
	''' Four of the eight names (Undefined, Unknown, Unspecified, nTin) are None's 0, and FIN is
	''' EIN's 2, so only three distinct values exist: 0, 1 and 2. A fresh TaxIdType therefore holds
	''' None.
	''' </summary>
	Public Enum TaxIdType		'TaxID Types
		None = 0
		SSN = 1
		EIN = 2
		FIN = EIN
		Undefined = None
		Unknown = None
		Unspecified = None
		nTin = None
	End Enum

	''' <summary>
	''' The names far outnumber the six values 1 to 6. Each alias resolves to All, BuyerOnly,
	''' SellerOnly or NoTotal, so BuyerSummarySheet (5) and SellerSummarySheet (6) have no second
	''' name. The value, not the wording of the name, decides what a report receives: Borrower and
	''' SellerCopy carry SellerOnly's 3, while Seller, BorrowerData and LendorCopy carry BuyerOnly's
	''' 2. No member is 0.
	''' </summary>
	Public Enum DataType	'Used to specify the type of HUD Data Set used in reports
		All = 1
		BuyerOnly = 2
		SellerOnly = 3
		NoTotal = 4					'Same as All with out the grand totals at the end
		BuyerSummarySheet = 5		'Use in 1200s where Grand Total has to be between Borrower
		SellerSummarySheet = 6		'and Seller column
		Original = All			'names the BO files use for the same loads
		Textual = All
		Borrower = SellerOnly
		ToLeft = SellerOnly
		SellerData = SellerOnly
		Empty = SellerOnly
		Amt = SellerOnly
		AmountType = SellerOnly
		Seller = BuyerOnly
		ToRight = BuyerOnly
		BorrowerData = BuyerOnly
		BitType = BuyerOnly
		NoTotals = NoTotal
		W2FixedWidth = NoTotal
		TextValue = NoTotal
		ToStringFormat = NoTotal
		Stream = NoTotal
		CLOSING_COST_QUOTE = NoTotal
		Bk = NoTotal
		''' <summary>
		''' BlankForm, and ClearAllData through it, equal BuyerOnly (2). A member may name another
		''' alias, and the compiler follows the chain to the final number, so report code cannot
		''' tell a blank-form request from a buyer-only one.
		''' </summary>
		BlankForm = BuyerOnly		'the seller's lines 500 and 600 blank
		ClearAllData = BlankForm
		UnderWriter = NoTotal
		Actual = All			'names the print screens use
		BorrowerCopy = All
		SellerCopy = SellerOnly
		LendorCopy = BuyerOnly
		StateLocalEstimateCopy = NoTotal
		AllData = All			'names the Application uses
		WithoutTotal = NoTotal
	End Enum

	''' <summary>
	''' FileType, RTOrderType and CaseType (HUD = 1, REF = 2) share the numbers 1 and 2 for purchase
	''' and refinance; CaseTransType does not. No member is 0, so an unassigned FileType variable
	''' holds 0 and matches neither. ToString of a number with several names gives the one
	''' Mono's sorted search finds (the third of 1, the second of 2): the order keeps Purchase and
	''' Refinance, the names that settings and messages print.
	''' </summary>
	Public Enum FileType 'Type of Open File PurchaseType=1 RefinanceType =2
		''' <summary>
		''' Refi names Refinance before Refinance is declared. An enum member may refer to a later
		''' member as long as the references do not loop; the compiler settles Refi at 2.
		''' </summary>
		Refi = Refinance
		Refinance = 2
		HUDCase = Purchase
		HUD_1 = Purchase
		Purchase = 1
		HUD_1A = Refinance
		''' <summary>
		''' GFE, SellerStatement, A_Settlement, PDF and REO have one name each: 3, 4, 5, 8 and 9. No
		''' member has 6 or 7, so CType(6, FileType) compiles and runs, but
		''' Enum.IsDefined(GetType(FileType), 6) returns False.
		''' </summary>
		GFE = 3
		SellerStatement = 4
		A_Settlement = 5
		e2010_GFE = Refinance	' the HUD-1A's title charges end at 1112
		e2020_GFE = Purchase	' the HUD-1's at 1111
		PDF = 8
		HUD = Purchase
		REO = 9
	End Enum


	''' <summary>
	''' Tab numbers run from 1 to 8 with no 0 member, and each alias repeats one of them, so Page1,
	''' HUD1 and HUDPage1 are interchangeable. The same member name can carry a different number in
	''' RefTabs: tbGFE is 3 here and 2 there, tbLedger 4 against 3, tbCaseInfo 7 against 4, and
	''' tbDocs 8 against 5. A stored tab number therefore means a different tab depending on which
	''' enum reads it.
	''' </summary>
	Public Enum HudTabs 'All tab of hud screen
		HUDPage1 = 1
		HUDPage2 = 2
		tbGFE = 3
		tbLedger = 4
		tb1099s = 5
		tbReleaseTrack = 6
		tbCaseInfo = 7
		tbDocs = 8
		HUD1 = HUDPage1		'names the pages and menus use
		Page1 = HUDPage1
		Tab2 = HUDPage2
		Page2 = HUDPage2
		GFE = tbGFE
		Page3 = tbGFE
		Ledger = tbLedger
		Page4 = tbLedger
		Forms1099 = tb1099s
		Page5 = tb1099s
		ReleaseTrack = tbReleaseTrack
		CaseInfo = tbCaseInfo
		DOCUMENTS = tbDocs
		Docs = tbDocs
	End Enum

	''' <summary>
	''' Tabs 1 to 5 follow the refinance page order. Tab2, HUD3 and HUD4 take 6, 7 and 8, past
	''' tbDocs, so a loop from tbPage1 to tbDocs never reaches them. Tab3 to Tab6 alias 2 to 5, so a
	''' TabN name here is not the Nth tab: Tab3 is the second.
	''' </summary>
	Public Enum RefTabs 'All tab of refinance screen
		tbPage1 = 1
		tbGFE = 2
		tbLedger = 3
		tbCaseInfo = 4
		tbDocs = 5
		HUD1 = tbPage1		'names the refinance pages use
		Tab3 = tbGFE
		Tab4 = tbLedger
		Tab5 = tbCaseInfo
		Tab6 = tbDocs
		Tab2 = 6
		HUD3 = 7
		HUD4 = 8
	End Enum

	''' <summary>
	''' Auto entry is 1 and manual entry is 2, and the three aliases all mean manual entry. No
	''' member is 0, so an unassigned GFETab matches neither member.
	''' </summary>
	Public Enum GFETab
		tabAutoGFE_ = 1
		tabManualGFE_ = 2
		GFEValues = tabManualGFE_	'names the pages use
		ManualGFE = tabManualGFE_
		GFEManualEntry = tabManualGFE_
	End Enum

	''' <summary>
	''' Three choices, 1 to 3, each with one alias. The labels GfeHudNegativeDiffPrint,
	''' GfeHudNegativeDiffDoNotPrint and GfeHudNegativeDiffZeroPrint further down are plain strings.
	''' Nothing in this class pairs a label with a member, so a new option needs its label added on
	''' its own.
	''' </summary>
	Public Enum GfeHudNegativeDiffPrintOption
		PrintAsIs = 1
		DonotPrint = 2
		PrintZero = 3
		PrintAsNegative = PrintAsIs
		NoPrint = DonotPrint
		PrintAsZero = PrintZero
	End Enum

	''' <summary>
	''' FileInfo is 1, PayeeAddress 2 and None 3, so None is not the zero default here; an
	''' unassigned CheckAdditionalInfo is 0 and equals no member. Default_Yes and NamesAndAddresses
	''' both mean PayeeAddress, and Ask means FileInfo.
	''' </summary>
	Public Enum CheckAdditionalInfo		'printing options
		FileInfo = 1                    'Print file caption only
		PayeeAddress = 2                'Print payee name and address only
		None = 3
		Default_Yes = PayeeAddress	'names the settings and check printing use
		Default_No = None
		Ask = FileInfo
		NamesAndAddresses = PayeeAddress
		NoInfo = None
	End Enum

	''' <summary>
	''' Settings tabs 1 to 3 with no aliases, so ToString returns exactly tbConfig, tbSettlement or
	''' tbEmail, and an unset value (0) is none of them.
	''' </summary>
	Public Enum DefSettingsTabs
		tbConfig = 1
		tbSettlement = 2
		tbEmail = 3
	End Enum

	''' <summary>
	''' No member has an explicit value, so VB numbers them from 0 in declaration order: None 0,
	''' UpperCase 1, up to him_her 18, then Title 19 up to Percent 26. Inserting a member anywhere
	''' but the end shifts every number after it. Any format saved as a number would then change
	''' meaning, while lookups by name keep working.
	''' </summary>
	Public Enum FieldFormat
		None			'None Field Format
		UpperCase		'Caps
		LowerCase		'lower case
		FirstCap		'First Character capital sentence case
		TitleCase		'title case
		LongDate		'Long date format
		ShortDate		'Short date format
		NotaryDate		'Date format of Notary, overrides short and long
		Number			'Numeric format with 0 decimal places
		Currency		'Currency format without $ sign
		DollarCurrency
		Percentage
		Chk_Unchk		'Check=Y Unchecked = ' ' (space)
		Unchk_Chk		'Check=Y Uncehck = \
		Yes_No			'Yes / No
		True_False		'True / False
		Male_Female		'Male / Female
		He_She			'He / She
		him_her			'him / her
		''' <summary>
		''' Title (19) and TitleCase (4), and Percent (26) and Percentage (11), are distinct
		''' members, so a lookup by name must match the whole word. Enum.Parse without its
		''' ignoreCase argument also requires the exact letter case.
		''' </summary>
		Title			'format names the templates carry (compared by name)
		Sentence
		Date1
		Date2
		Date3
		Money1
		Money2
		Percent
	End Enum


	''' <summary>
	''' Invoice is 0, so an RTTemplateID never assigned already equals Invoice. The two longer names
	''' are aliases of the same two numbers.
	''' </summary>
	Public Enum RTTemplateID
		Invoice = 0
		Payoff = 1
		RT_INVOICE_TEMPLATEfile = Invoice
		RT_PAYOFF_TEMPLATEfile = Payoff
	End Enum

	''' <summary>
	''' LienRelease shares 2 with Refinance, and TitleInsurance shares 1 with Purchase. When several
	''' names share a value, ToString does not promise which one it returns, so text produced from a
	''' value may read as either name.
	''' </summary>
	Public Enum RTOrderType
		Purchase = 1
		Refinance = 2
		LienRelease = Refinance
		TitleInsurance = Purchase
	End Enum

	''' <summary>
	''' AK equals None (0), the value a fresh REDocsStates holds, so a test for no state chosen also
	''' passes for AK, and ToString of 0 may give either name. NJ and NY are 1 and 2.
	''' </summary>
	Public Enum REDocsStates
		None = 0
		NJ = 1
		NY = 2
		AK = None
	End Enum

	''' <summary>
	''' The page names lead to just two values: SmartForm and DirtyPage1 mean RE_DOCS (1), and
	''' DirtyPage2 means NOTES (2). Or-ing both gives 3, which is no member.
	''' </summary>
	Public Enum DirtyControls
		RE_DOCS = 1
		NOTES = 2
		SmartForm = RE_DOCS	'names the pages use
		DirtyPage1 = RE_DOCS	'names the Application uses
		DirtyPage2 = NOTES
	End Enum


	''' <summary>
	''' All four names are the single value 1, and no other value is declared, so every defined
	''' PushDataControls value is NotesData.
	''' </summary>
	Public Enum PushDataControls
		NotesData = 1
		CaseNotesControl = NotesData	'names the pages use
		Notes = NotesData
		Page2 = NotesData
	End Enum

	''' <summary>
	''' FirstDayAfterSettlementMonth is 1 and LastDayOfSettlementMonth is 2. An unassigned variable
	''' holds 0 and equals neither.
	''' </summary>
	Public Enum Proration901
		FirstDayAfterSettlementMonth = 1
		LastDayOfSettlementMonth = 2
	End Enum

	''' <summary>
	''' None is 0, and the four formats 1 to 4 have no aliases, so ToString gives exactly Upper,
	''' Lower, FirstCap or Caps. These are the same words Word field codes take after a \* switch,
	''' so MRG_TEXT_FLD_FORMAT_PREFIX &amp; MergeTextFormat.Caps.ToString() yields \* Caps.
	''' </summary>
	Public Enum MergeTextFormat
		None = 0
		Upper = 1
		Lower = 2
		FirstCap = 3
		Caps = 4
	End Enum

	''' <summary>
	''' None is 0, the default, and the five entity kinds are 1 to 5 with one name each, so ToString
	''' is exact for every member.
	''' </summary>
	Public Enum EntityType
		None = 0
		Corporation = 1
		LLC = 2
		Partnership = 3
		LP = 4
		Trust = 5
	End Enum

	''' <summary>
	''' The titles are 1 to 6 with no 0 member and no aliases. An unassigned TitleType matches none
	''' of them, and its ToString gives the digit 0, since 0 has no name.
	''' </summary>
	Public Enum TitleType
		President = 1
		VicePresident = 2
		Secretary = 3
		ManagingMember = 4
		Member = 5
		Partner = 6
	End Enum

	''' <summary>
	''' None is 0, then FHA 1, RHS 2, ConvUnins 3, VA 4 and ConvIns 5. Each conventional kind has
	''' three more spellings, such as Uninsured, Conv_Unins and CONVENTIONAL_UNINS for 3. VB names
	''' ignore case but not underscores, so ConvUnins and Conv_Unins are separate declarations
	''' holding one value.
	''' </summary>
	Public Enum LoanType
		None = 0
		FHA = 1
		RHS = 2
		ConvUnins = 3
		VA = 4
		ConvIns = 5
		Uninsured = ConvUnins
		Insured = ConvIns
		Conv_Unins = ConvUnins		'names the pages use
		CONVENTIONAL_UNINS = ConvUnins
		Conv_Ins = ConvIns
		CONVENTIONAL_INS = ConvIns
	End Enum

	''' <summary>
	''' None is 0, Check 1 and Wire 2. TrustAcctCheck and WireTransfer are the same two values under
	''' other names.
	''' </summary>
	Public Enum LenderFundTransferType
		None = 0
		Check = 1
		Wire = 2
		TrustAcctCheck = Check
		WireTransfer = Wire
	End Enum

	''' <summary>
	''' First is 1 and Dual is 2. Purchase names First, and Bwer names Purchase, so that chain also
	''' ends at 1.
	''' </summary>
	Public Enum MortgageType
		First = 1
		Dual = 2
		Purchase = First		'names the ledger uses
		Bwer = Purchase
	End Enum


	''' <summary>
	''' Single is a VB keyword, so the declaration needs brackets. After a dot it needs none, and
	''' MaritalStatus.Single compiles. None, Unspecified and nMaritalStatus are all 0, the default
	''' value.
	''' </summary>
	Public Enum MaritalStatus
		None = 0
		[Single] = 1
		Married = 2
		CivilUnion = 3
		Unmarried = 4
		Widow = 5
		Unspecified = None
		nMaritalStatus = None
	End Enum
	''' <summary>
	''' Four property uses, 1 to 4, with no 0 member and no aliases.
	''' </summary>
	Public Enum PropUseType
		Family1 = 1
		Family2 = 2
		MultiUnitApartments = 3
		Commercial = 4
	End Enum

	''' <summary>
	''' The numbers do not follow period length: Monthly (2) is less than Quarterly (3), but
	''' Semi_Annual (4) is greater than Annual (1). Comparing two TaxPeriodType values with &lt; or
	''' &gt; therefore says nothing about which period is longer.
	''' </summary>
	Public Enum TaxPeriodType
		Annual = 1
		Monthly = 2
		Quarterly = 3
		Semi_Annual = 4
		CalendarYear = Annual
		CalendarMonth = Monthly
		Quarter = Quarterly
		HalfYear = Semi_Annual
	End Enum

	''' <summary>
	''' Yes is 1 and No is 2, not the 0 and 1 of BooleanDBValues. An unassigned YesNo is 0 and
	''' matches neither. Converting either member to Boolean gives True, because both are nonzero.
	''' </summary>
	Public Enum YesNo
		Yes = 1
		No = 2
	End Enum

	''' <summary>
	''' None is 1, not 0, and BOTH shares that 1, so the value cannot tell no side from both sides.
	''' BORROWER is Buyer's 2. A fresh variable holds 0, outside every member.
	''' </summary>
	Public Enum CaseRepresentType
		None = 1
		Buyer = 2
		Seller = 3
		BOTH = None
		BORROWER = Buyer
	End Enum


	''' <summary>
	''' Deed 1 and Mortgage 2 are the same numbers RFType1201 gives its first two members;
	''' RFType1201 adds Release as 3.
	''' </summary>
	Public Enum OtherFeeType	'used One Approval letter task
		Deed = 1
		Mortgage = 2
	End Enum

	''' <summary>
	''' Each value is its line number less 1201: OF1202 is 1 and OF1205 is 4, so the line is value +
	''' 1201. The GroupNNNState aliases keep the same numbers. The STATE_CHARGES1202 to
	''' STATE_CHARGES1205 strings further down carry the same line numbers as text.
	''' </summary>
	Public Enum OtherFeeGrpType
		OF1202 = 1
		OF1203 = 2
		OF1204 = 3
		OF1205 = 4
		Group202State = OF1202	'names the state charges screen uses
		Group203State = OF1203
		Group204State = OF1204
		Group205State = OF1205
	End Enum

	''' <summary>
	''' Values 1 to 3 with no aliases, so ToString returns Deed, Mortgage or Release with a capital.
	''' The DEED, MORTGAGE and RELEASE strings further down are lower case. The = operator under the
	''' default Option Compare Binary, and String.Equals, treat the two spellings as different.
	''' </summary>
	Public Enum RFType1201
		Deed = 1
		Mortgage = 2
		Release = 3
	End Enum

	''' <summary>
	''' Two values, ForFisrt 1 and Till 2. An unset Tier1AmtLimitType is 0 and matches neither.
	''' </summary>
	Public Enum Tier1AmtLimitType
		ForFisrt = 1
		Till = 2
	End Enum

	''' <summary>
	''' Deposit is 1 and Payment is 2, the same digits the TRANSACTION_TYPE_DEPOSIT and
	''' TRANSACTION_TYPE_PAYMENT strings hold. BuyerCredit and Credit alias Deposit; BuyerDebit,
	''' Withdraw and Debit alias Payment.
	''' </summary>
	Public Enum TransType
		Deposit = 1
		Payment = 2
		BuyerCredit = Deposit
		BuyerDebit = Payment
		Withdraw = Payment
		Credit = Deposit
		Debit = Payment
	End Enum

	''' <summary>
	''' Only five values exist, 0 to 4, spread over 23 names: eight for 0, four for 1, six for 2,
	''' three for 3 and two for 4. Each member has an explicit value, so moving lines changes
	''' nothing. A member added at the end without a value would take the previous value plus one,
	''' here 2 + 1 = 3, the same as Street.
	''' </summary>
	Public Enum AddressCombinedType
		None = 0
		Add1Add2 = 1
		All = 2
		FullAddress = None		'names the BO files use: one part a line
		Normal = None
		MultiLine = None
		NoCombine = None
		nMailingAddress = None
		nLenderAddress = None
		StReCountrySTZip = None
		Address1CommaAddress2 = Add1Add2	'street on one line, city, state, zip on the next
		AddAdd1ToAdd2 = Add1Add2
		AddAdd2ToAdd1 = Add1Add2
		Flat = All			'all on one line
		OneLine = All
		Address1CommaCitySateZip = All
		StreetCityZip = All
		Street = 3			'street lines only
		OnlyAdd = Street
		NoCityCountyZip = Street
		CityStateZip = 4		'city, state, zip only
		CSZ_NoCounty = CityStateZip
		Address1_2City_State_Zip = All
	End Enum

	''' <summary>
	''' Option1 is 1 and Option2 is 2, and StandardEmployer and Ref1A alias them. No member is 0.
	''' </summary>
	Public Enum RefDisclosureOption
		Option1 = 1
		Option2 = 2
		StandardEmployer = Option1
		Ref1A = Option2
	End Enum

	''' <summary>
	''' NoWraping is 0, the default, then OneLine 1 and TwoLines 2. Enum members are always written
	''' with their enum, so TextWraping.OneLine (1) and AddressCombinedType.OneLine (2) do not
	''' clash, but they are different numbers.
	''' </summary>
	Public Enum TextWraping		'how an address is wrapped
		NoWraping = 0
		OneLine = 1
		TwoLines = 2
	End Enum

	''' <summary>
	''' CInt(True) in VB is -1, which is neither member, while CBool maps 0 to False and every
	''' nonzero number, 1 and -1 alike, to True. The bracketed names are written
	''' BooleanDBValues.False and BooleanDBValues.True after the dot.
	''' </summary>
	Public Enum BooleanDBValues	'read back with CBool
		[False] = 0
		[True] = 1
	End Enum

	''' <summary>
	''' 0 is IsNotPropertyExchange, so a fresh value means no exchange. CBool turns 0 and 1 into
	''' False and True in the same order.
	''' </summary>
	Public Enum PropertyExchangeOption
		IsNotPropertyExchange = 0
		IsPropertyExchange = 1
	End Enum

	''' <summary>
	''' Domestic is 0, the default for any unassigned value; foreign is 1.
	''' </summary>
	Public Enum ForeignAddressOption
		IsDomesticAddress = 0
		IsForeignAddress = 1
	End Enum

	''' <summary>
	''' IncludeClosingDate is 1 and ClosingDateExcluded is 2, with no 0 member. The Tax_Pro_Exp
	''' string further down holds TaxProExp, the same text as this enum's own name.
	''' </summary>
	Public Enum TaxProExp
		IncludeClosingDate = 1
		ClosingDateExcluded = 2
	End Enum

	''' <summary>
	''' Plain Integer limits. MaxRecentFileAllowed and MaxLienPerOrderCnt are both 4, but as
	''' separate literals, so changing one leaves the other at 4.
	''' </summary>
	Public Const MaxRecentFileAllowed As Integer = 4
	Public Const ImmediateClose As Integer = -2
	Public Const MaxSaveAllowedInDemo As Integer = 5
	Public Const MaxLienPerOrderCnt As Integer = 4
	''' <summary>
	''' Each key path is written out in full rather than built from HUDSubKey, so renaming the root
	''' means editing each path from here to RTFilerKey. The paths nest by backslash: PrefSubKey
	''' sits under HUDSubKey; the settlement, email, firm, filer, printer and RT keys sit under
	''' PrefSubKey; SettlePlaceSubKey sits under SettleSubKey; RTFilerKey sits under RTSubKey.
	''' RecentFilesSubKey sits beside Preference, not inside it.
	''' </summary>
	Public Const HUDSubKey As String = "Software\ValdaLor\HUD"
	Public Const PrefSubKey As String = "Software\ValdaLor\HUD\Preference"
	Public Const SettleSubKey As String = "Software\ValdaLor\HUD\Preference\SettlementAgent"
	Public Const SettlePlaceSubKey As String = "Software\ValdaLor\HUD\Preference\SettlementAgent\PlaceOfSettlement"
	Public Const EmailSubKey As String = "Software\ValdaLor\HUD\Preference\Email"
	Public Const FirmSubKey As String = "Software\ValdaLor\HUD\Preference\Firm"
	Public Const RecentFilesSubKey As String = "Software\ValdaLor\HUD\RecentFiles"
	Public Const FilerSubKey As String = "Software\ValdaLor\HUD\Preference\Filer"
	Public Const PrinterSettingsSubKey As String = "Software\ValdaLor\HUD\Preference\PrinterSettings"
	Public Const RTSubKey As String = "Software\ValdaLor\HUD\Preference\RT"
	Public Const RTFilerKey As String = "Software\ValdaLor\HUD\Preference\RT\Filer"


	''' <summary>
	''' The three printer constants hold their own identifiers as text, while UPDATE_PRODUCT holds
	''' the reversed wording ProductUpdate.
	''' </summary>
	Public Const UPDATE_PRODUCT As String = "ProductUpdate"
	Public Const PrinterName As String = "PrinterName"
    Public Const PrinterPaperSize As String = "PrinterPaperSize"
	Public Const PrinterPaperSource As String = "PrinterPaperSource"

	''' <summary>
	''' DB_NAME and DBNAME differ only by an underscore, which VB counts; its case-insensitivity
	''' merges only names that differ in letter case. They hold two different file names that share
	''' the .ehd extension.
	''' </summary>
	Public Const DB_LOCATION As String = "DefaultDbLocation"
	Public Const DB_NAME As String = "EasyHUDData.ehd"
	Public Const DEFAULT_FILE_FOLDER As String = "DefaultHUDFilesFolder"
	Public Const DEFAULT_JURISDICTION As String = "DefaultJurisdiction"
	Public Const PRORATION_901 As String = "901ToDate"
	Public Const DEFAULT_TEMP_LOC As String = "DefaultTemplatePath"
	Public Const USER_DOCS_TEMP_LOC As String = "UserDocsTemplatePath"
	Public Const FINAL_AMOUNT As String = "FinalAmount"
	Public Const REDOCS_DEFAULT_STATE As String = "REDocsDefaultState"
	Public Const HUD_TEMPLATE As String = "DefaultHUD300Template"
	Public Const REF_TEMPLATE As String = "DefaultREF300Template"
	Public Const DEFAULT_FILE_TYPE As String = "DefaultApplication"
	Public Const DEFAULT_CHECK_TYPE As String = "CheckType"
	Public Const DEFAULT_CHECK_ADD_INFO As String = "CheckAddInfo"
	Public Const Tax_Pro_Exp As String = "TaxProExp"
	Public Const DEFAULT_REF_DISC_OPT As String = "RefDisclosureOption"
	Public Const DEFAULT_AUTO_CALC_1101_OPT As String = "AutoCalc1101"
	Public Const LEDGER_AUTH_SECTION As String = "LedgerAuthSection"
	Public Const DOCS_VERSION As String = "DocsVersion"
    Public Const DOCS_COMMON_STATE As String = "CM"
	Public Const DBPWD As String = "DB_PASSWORD_PLACEHOLDER"
	Public Const DBNAME As String = "EHSC.ehd"
	''' <summary>
	''' N1099s and FORM_1099S_1 further down hold the same text, form1099_1, so the two identifiers
	''' compare equal.
	''' </summary>
	Public Const N1099s As String = "form1099_1"	'Template IDs desired
	''' <summary>
	''' Name holds the same text as colName in the Case Log group. TIN holds upper-case TIN while
	''' colTin holds Tin; ordinary string comparison and XML names treat the two as different.
	''' </summary>
	Public Const Name As String = "Name"
	Public Const Firm As String = "Firm"
	Public Const Address As String = "Address"
	Public Const TIN As String = "TIN"
	Public Const TIN_TYPE As String = "TinType"
	Public Const TAXID_2 As String = "TaxID2"
	Public Const TaxID_2_TYPE As String = "TaxID2Type"
	Public Const LotCaption As String = "LotCaption"
	Public Const BlockCaption As String = "BlockCaption"
	Public Const MARRITAL_STATUS As String = "MaritalStatus"
	Public Const IS_PARTY_ENTITY As String = "IsPartyEntity"
	Public Const ENTITY_TYPE As String = "EntityType"
	Public Const SIGN_NAME As String = "SignName"
	Public Const SIGN_TITLE As String = "SignTitle"
	Public Const MAIDEN_NAME As String = "MaidenName"

	''' <summary>
	''' These extensions carry no leading dot, unlike TemplateExt (.rtf) further down. A file name
	''' is therefore built as name &amp; "." &amp; PurchaseFileExt but as name &amp; TemplateExt.
	''' Path.ChangeExtension accepts either form. DOCUMENT_TYPE_HUD further down holds the same text
	''' as PurchaseFileExt.
	''' </summary>
	Public Const PurchaseFileExt As String = "hud"
	Public Const PurchaseTemplateExt As String = "hudt"
	''' <summary>
	''' Filter strings follow the Windows Forms file dialog format of description|pattern pairs
	''' joined by |. AllFileFilter holds two pairs, and FilterIndex counts from 1, so index 1
	''' selects purchase files and index 2 refinance files.
	''' </summary>
	Public Const PurchaseFileFilter As String = "Purchase files (*.hud)|*.hud"
	Public Const PurchaseTemplateFilter As String = "Purchase Template (*.hudt)|*.hudt"

	Public Const RefFileExt As String = "ref"
	Public Const RefTemplateExt As String = "reft"
	Public Const RefFileFilter As String = "Refinance files (*.ref)|*.ref"
	Public Const RefTemplateFilter As String = "Refinance Template (*.reft)|*.reft"
	Public Const AllFileFilter As String = "Purchase files (*.hud)|*.hud|Refinance files (*.ref)|*.ref"

	Public Const RtfFileExt As String = "rtf"
	Public Const RtfFileFilter As String = "Rich Text format (*.rtf)|*.rtf"

	Public Const PdfFileExt As String = "pdf"
	Public Const PdfFileFilter As String = "PDF Files (*.pdf)|*.pdf"
	Public Const TemplateExt As String = ".rtf"

	''' <summary>
	''' Both end in a space, so text such as a date can be appended directly and still read as two
	''' words. FROMDATE and TODATE further down hold from and to without the space.
	''' </summary>
	Public Const c_FROM As String = "from "
	Public Const c_TO As String = "to "

	' Financial format strings
	Public Const DOLLAR_CURRENCY As String = "$#,##0.00;($#,##0.00)"
	''' <summary>
	''' The part after the semicolon formats negative numbers and drops the minus sign; zero uses
	''' the first part. NUMBER_FORMAT rounds to whole units with grouping: 1234.6 gives 1,235 and -7
	''' gives (7). DOLLAR_CURRENCY above gives $0.00 for 0 and ($1,234.50) for -1234.5.
	''' </summary>
	Public Const NUMBER_FORMAT As String = "#,##0;(#,##0)"
	Public Const MONEY_FORMAT_SIGN As String = "$#,##0.00"
	''' <summary>
	''' MONEY_FORMAT has one section, so -5 gives -5.00 with a minus sign. FormatedCurrencyFormat
	''' below uses the same pattern with a negative section and gives (5.00). The comma and point in
	''' all these patterns are placeholders replaced by the current culture's group and decimal
	''' separators.
	''' </summary>
	Public Const MONEY_FORMAT As String = "#,##0.00"
	''' <summary>
	''' These three differ only in their decimal places, 3, 4 and 5, so 2.5 becomes 2.500, 2.5000
	''' and 2.50000. Grouping works as in MONEY_FORMAT, so 1234.5 becomes 1,234.500 under the first.
	''' </summary>
	Public Const MONEY_Decimal3_FORMAT As String = "#,##0.000"
	Public Const MONEY_Decimal4_FORMAT As String = "#,##0.0000"
	Public Const MONEY_Decimal5_FORMAT As String = "#,##0.00000"
	''' <summary>
	''' The pattern has no comma, so 1234.5 gives 1234.50 with no grouping, and -5 gives -5.00. The
	''' 0 before the point always prints a digit, so 0.5 gives 0.50.
	''' </summary>
	Public Const CURRENCY_FORMAT As String = "0.00"
	Public Const FormatedCurrencyFormat As String = "#,##0.00;(#,##0.00)"
	''' <summary>
	''' The two grid masks differ only in the minus after the {LOC} prefix. Each allows ten n
	''' positions before the point and two after it.
	''' </summary>
	Public Const GridCurrencyMask As String = "{LOC}-nnnnnnnnnn.nn"

	Public Const GridPositiveCurrencyMask As String = "{LOC}nnnnnnnnnn.nn"
	''' <summary>
	''' In .NET custom date formats, / stands for the culture's date separator, so this prints dots
	''' or dashes under a culture that uses them. MM is the month (mm would be minutes), and MM and
	''' dd pad to two digits, so day 5 prints as 05.
	''' </summary>
	Public Const DateFormat As String = "MM/dd/yyyy"
	''' <summary>
	''' MMMM prints the full month name in the current culture, and dd keeps the leading zero, so
	''' day 5 prints as 05. NotaryMonthYearFormat leaves out the day and prints month name, comma
	''' and four-digit year.
	''' </summary>
	Public Const LongDateFormat As String = "MMMM dd, yyyy"
	Public Const NotaryMonthYearFormat As String = "MMMM, yyyy"
    ''' <summary>
    ''' MMM is the abbreviated month name and hh the hour on a 12-hour clock. Spaces separate the
    ''' time parts, so the text holds no colon, a character Windows file names cannot contain.
    ''' </summary>
    Public Const DateTimeFileFormat As String = "MMM dd, yyyy hh mm ss"
	''' <summary>
	''' These single characters take their check-box look only when drawn in the CheckBoxFont face
	''' below; in any other font they show as the ordinary character.
	''' </summary>
	Public Const CheckedWinding As String = "T"				'Wingding 2 Font 84
	Public Const UnCheckedWinding As String = "£"			'Wingding 2 Font 163
	''' <summary>
	''' Five spaces, so an empty field still takes width in merged text. String.IsNullOrEmpty on it
	''' returns False, while String.IsNullOrWhiteSpace returns True.
	''' </summary>
	Public Const t_FieldEmptyValue As String = "     "		'blank space when empty value
	Public Const DefaultMergeFieldFont As String = "Courier New"
	Public Const DefaultMergeFieldFontSize As Integer = 165	'10 point as appears in WordPad
	Public Const CheckBoxFont As String = "wingdings 2"
	''' <summary>
	''' The three sizes are Integers: ArialFontSize 155 is 10 below DefaultMergeFieldFontSize 165,
	''' and CheckBoxFontSize 180 is 15 above it. Each is its own literal, not derived from the
	''' others.
	''' </summary>
	Public Const CheckBoxFontSize As Integer = 180
	Public Const ArialFont As String = "Arial"
	Public Const ArialFontSize As Integer = 155
	Public Const FormattingPrinter As String = "Display"						'Formatting Printer

	' Percentage amount format
	Public Const PER_RATE_AMOUNT_FORMAT As String = "0.000"
	' Per diem format
	Public Const PER_DIEM_FORMAT As String = "0.00000"
	Public Const MORE As String = "More"

	''' <summary>
	''' c_TRUE and c_FALSE equal Boolean.ToString output exactly, so Boolean.Parse reads them back.
	''' Boolean.Parse also accepts other letter case, which an = comparison against these constants
	''' does not.
	''' </summary>
	Public Const c_TRUE As String = "True"
	Public Const c_FALSE As String = "False"
	Public Const c_YES As String = "Yes"
	Public Const c_NO As String = "No"
	Public Const c_None As String = "None"
	''' <summary>
	''' TAXID_MAX_UNFORMATTED_LENGTH 9 plus TAXID_MAX_DASH_ALLOWED 2 gives TAXID_MAX_LEN 11, but the
	''' three are separate literals, so changing one does not update the sum. SSN_MASK further down
	''' has 9 digits and 2 dashes, 11 characters; EIN_MASK has 9 digits and 1 dash, 10;
	''' TAXID_DEFAULT_MASK is the 9 digits alone.
	''' </summary>
	Public Const TAXID_MAX_UNFORMATTED_LENGTH As Integer = 9 ' max allowed length of taxid without no of - (dashes) allowed in TaxID masked field
	Public Const TAXID_MAX_LEN As Integer = 11	'Max allowed Length for Tax ID total including masked dash(s)
	Public Const TAXID_MAX_DASH_ALLOWED As Integer = 2 'Max number of Dash allowed for Tax ID masked field

	''' <summary>
	''' mnuTaxPro holds text with a space, Tax Proration. The other eight hold their own identifiers
	''' as text.
	''' </summary>
	Public Const mnuTaxPro As String = "Tax Proration"
	Public Const mnuLedger As String = "mnuLedger"
	Public Const mnu1099S As String = "mnu1099S"
	Public Const mnuPage1 As String = "mnuPage1"
	Public Const mnuPage2 As String = "mnuPage2"
	Public Const mnuHPage3 As String = "mnuHPage3"
	Public Const mnuRPage3 As String = "mnuRPage3"
	Public Const mnuPage4 As String = "mnuPage4"
	Public Const mnuPage5 As String = "mnuPage5"

	''' <summary>
	''' These are character caps per HUD line group; the purchase group caps run from 34 to 73. The
	''' refinance caps below are lower for the same group numbers: 63 against 41 for 800, 57 against
	''' 38 for 1100, 72 against 50 for 1300. The cap that applies therefore depends on whether the
	''' file is purchase or refinance.
	''' </summary>
	Public Const NameNumChars As Integer = 33
	Public Const grp200DescNumChars As Integer = 34
	Public Const grp700NumChars As Integer = 73
	Public Const grp800NumChars As Integer = 63
	Public Const grp900NumChars As Integer = 63
	Public Const grp1100NumChars As Integer = 57
	Public Const grp1200NumChars As Integer = 53
	Public Const grp1300NumChars As Integer = 72

	'Refinance constants

	Public Const Ref_grp800NumChars As Integer = 41
	Public Const Ref_grp900NumChars As Integer = 41
	Public Const Ref_grp1100NumChars As Integer = 38
	Public Const Ref_grp1300NumChars As Integer = 50
	Public Const Ref_grp1500NumChars As Integer = 55
	''' <summary>
	''' Ref_803_Payor_Max_Length of 15 is well under the 41 that Ref_grp800NumChars gives the 800
	''' group.
	''' </summary>
	Public Const Ref_803_Payor_Max_Length As Integer = 15				'Max Payor length in 803 section

	'Transaction Ledger
	Public Const colAmt As String = "amount"
	''' <summary>
	''' Each ledger column name here has a twin under Ledger Constants with the same text:
	''' colTransID and TRANSACTION_ID are both transId, and colTransType, colWireFlag, colTransDate,
	''' colRefNum, colPayee and colMemo match likewise. colAmt equals AMOUNT further down. Renaming
	''' one of a pair leaves the two unequal unless both are changed.
	''' </summary>
	Public Const colPayee As String = "payee"
	Public Const colMemo As String = "memo"
	Public Const colTransID As String = "transId"
	Public Const colTransType As String = "transType"
	Public Const colWireFlag As String = "wireFlag"
	Public Const colTransDate As String = "transDate"
	Public Const colRefNum As String = "refNum"
	Public Const colDummy1 As String = "dummy1"
	Public Const colDummy2 As String = "dummy2"
	''' <summary>
	''' Password holds the shorter text Pwd, so the name read or written is Pwd, not Password.
	''' </summary>
	Public Const SMTP As String = "SMTP"
	Public Const SenderName As String = "SenderName"
	Public Const SenderEmail As String = "SenderEmail"
	Public Const Port As String = "Port"
	Public Const Authenticate As String = "Authenticate"
	Public Const AuthEmail As String = "AuthEmail"
	Public Const Password As String = "Pwd"

	'Merge Fields
	Public Const FLD_PRE_TEXT As String = "«"
	''' <summary>
	''' Wrapping a field name in FLD_PRE_TEXT and FLD_POST_TEXT gives «Name» for Name. Both are
	''' single non-ASCII characters, each two bytes in UTF-8, so byte counts and string lengths
	''' differ.
	''' </summary>
	Public Const FLD_POST_TEXT As String = "»"


	'Flds Table
	Public Const c_FORMTEXT As String = "FORMTEXT"
	''' <summary>
	''' These strings, together with c_FORMTEXT above, are the field-type keywords of Word and RTF
	''' field codes, written in the upper case those codes use.
	''' </summary>
	Public Const c_FORMCHECKBOX As String = "FORMCHECKBOX"
	Public Const c_FORMDROPDOWN As String = "FORMDROPDOWN"
	Public Const c_MERGEFIELD As String = "MERGEFIELD"
	Public Const c_PRINTDATE As String = "PRINTDATE"

	''' <summary>
	''' In a Word field code, \* starts a format switch, and the trailing space separates it from
	''' the switch word, so appending Upper gives \* Upper.
	''' </summary>
	Public Const MRG_TEXT_FLD_FORMAT_PREFIX As String = "\* "

	Public Const GfeHudNegativeDiffPrint As String = "Print"
	''' <summary>
	''' The label contains an apostrophe, which must be escaped wherever the text goes inside a
	''' quoted SQL or XPath literal.
	''' </summary>
	Public Const GfeHudNegativeDiffDoNotPrint As String = "Don't Print"
	Public Const GfeHudNegativeDiffZeroPrint As String = "Print 0"

	'CaseDocs Constants
	Public Const c_HUD_DOCS As String = "Documents"
	''' <summary>
	''' c_Doc is the start of the four names after it, DocID to DocFullPath, so a StartsWith(c_Doc)
	''' test matches all five.
	''' </summary>
	Public Const c_Doc As String = "Doc"
	Public Const c_DocID As String = "DocID"
	Public Const c_DocName As String = "DocName"
	Public Const c_DocRTF As String = "DocRTF"
	Public Const c_DocShowPath As String = "DocShowPath"
	Public Const c_DocFullPath As String = "DocFullPath"

	Public Const colFldGrpID As String = "FldGroupID"
	Public Const colFldName As String = "FldName"
	Public Const colFldTypeID As String = "FldTypeID"
	Public Const colSortID As String = "SortID"

	''' <summary>
	''' These four strings equal the names of SummaryItemType members 0 to 3, so
	''' Enum.Parse(GetType(SummaryItemType), …) turns them into 0 to 3 reliably. In the other
	''' direction, ToString is exact only for BuyerCredit, the one of the four with no alias;
	''' SellerCharge, for instance, shares 2 with SellerChanges and OtherItemsPaidBySeller.
	''' </summary>
	Public Const BuyerCharge As String = "BuyerCharge"
	Public Const BuyerCredit As String = "BuyerCredit"
	Public Const SellerCharge As String = "SellerCharge"
	Public Const SellerCredit As String = "SellerCredit"
	Public Const Charge As String = "Charge"
	Public Const Credit As String = "Credit"

	'Release Track Constants
	Public Const RT_MAX_FLD_LEN As Integer = 255
	Public Const RT As String = "ReleaseTrack"
	Public Const RTOrder As String = "ReleaseOrder"
	Public Const RT_ORDER_TYPE As String = "RTOrderType"
	Public Const INCLUDE_STATUARY_LANGUAGE As String = "IncludeStatuary"
	Public Const STATE_STATUARY_LANGUAGE As String = "StatuaryLanguage"
	Public Const STATE_STATUARY_MANDATE_FLAG As String = "StatuaryMandatoryFlag"

	Public Const ES_PHONE As String = "ES_PHONE"
	Public Const ES_EMAIL As String = "ES_EMAIL"
	Public Const ES_FAX As String = "ES_FAX"
	Public Const VENDOR_PHONE As String = "VENDOR_PHONE"
	Public Const VENDOR_EMAIL As String = "VENDOR_EMAIL"
	Public Const VENDOR_FAX As String = "VENDOR_FAX"
	Public Const PER_LIEN_ES_CHARGE As String = "PerLienESCharge"

	Public Const INV_PAY_ADDRESS As String = "InvPayAddress"
	Public Const RELEASE_MAIL_ADDRESS As String = "ReleaseMailAddress"
	Public Const SELLER_FORWARD_ADDRESS As String = "SellerForwardAddress"

	''' <summary>
	''' The text says Borrower where the identifiers say Buyer, so RTBuyer1 holds Borrower1;
	''' MoreBorrowers below keeps the same wording.
	''' </summary>
	Public Const RTBuyer1 As String = "Borrower1"
	Public Const RTBuyer2 As String = "Borrower2"
	Public Const RTSeller1 As String = "Seller1"
	Public Const RTSeller2 As String = "Seller2"
	Public Const MoreBorrowers As String = "MoreBorrowers"
	Public Const MoreSellers As String = "MoreSellers"

	''' <summary>
	''' TRACKS and TRACK hold Tracks and Track, plural and singular of one word, as TRANSACTIONS and
	''' TRANSACTION do further down. A Contains or StartsWith test for the singular also matches the
	''' plural.
	''' </summary>
	Public Const TRACKS As String = "Tracks"
	Public Const TRACK As String = "Track"
	Public Const LIEN_GUID As String = "LienGuid"
	Public Const LIEN_HOLDER As String = "LienHolder"
	Public Const LIEN_HOLDER_ADDRESS As String = "LienHolderAddress"
	Public Const LIEN_DATE As String = "LienDate"
	Public Const VOLUME As String = "Volume"
	Public Const PAGE As String = "Page"
	Public Const DOCUMENT_NUM As String = "DocumentNum"
	Public Const ASSIGN_INFO As String = "AssignInfo"
	Public Const PAYOFF_DATE As String = "PayoffDate"
	Public Const PAYOFF_ENTITY As String = "PayoffEntity"
	Public Const PAYOFF_AMT As String = "PayoffAmt"
	Public Const RECORDING_MONEY_TO_ES As String = "RecordingMoneyToES"
	Public Const RECORDING_AMT As String = "RecordingAmt"

	Public Const ORG_LIEN_HOLDER_SAME_AS_CURRENT As String = "OrgLienHolderSameAsCurrent"
	Public Const FUND_TO_LENDER_TYPE As String = "FundToLenderType"
	Public Const ADDITIONAL_INFO As String = "AdditionalInfo"
	Public Const FIRST_NAME As String = "FName"
	Public Const LAST_NAME As String = "LName"
	Public Const H_NAME As String = "hName"
	Public Const H_ADDRESS As String = "hAddress"
	Public Const LOCATION_1 As String = "location1"
	Public Const LOCATION_2 As String = "location2"
	Public Const E_NAME As String = "eName"
	Public Const G_LOCATION As String = "gLocation"
	Public Const H_TIN As String = "hTin"
	Public Const E_TIN As String = "eTin"
	Public Const ACCOUNT As String = "account"
	Public Const I_DATE As String = "idate"
	Public Const I_DATE2 As String = "idate2"
	''' <summary>
	''' AMOUNT1 to AMOUNT4 hold lower-case amountN, while AMT1 to AMT4 hold AmtN. These are eight
	''' different strings, and no two of them compare equal.
	''' </summary>
	Public Const AMOUNT1 As String = "amount1"
	Public Const AMOUNT2 As String = "amount2"
	Public Const AMOUNT3 As String = "amount3"
	Public Const AMOUNT4 As String = "amount4"
	Public Const AMT1 As String = "Amt1"
	Public Const AMT2 As String = "Amt2"
	Public Const AMT3 As String = "Amt3"
	Public Const AMT4 As String = "Amt4"
	Public Const DESCRIPTION1 As String = "Description1"
	Public Const DESCRIPTION2 As String = "Description2"
	Public Const DESCRIPTION3 As String = "Description3"
	Public Const DESCRIPTION4 As String = "Description4"
	Public Const AMOUNT_DESC1 As String = "amount_desc1"
	Public Const AMOUNT_DESC2 As String = "amount_desc2"
	Public Const AMOUNT_DESC3 As String = "amount_desc3"
	Public Const AMOUNT_DESC4 As String = "amount_desc4"
	Public Const TOTALAMOUNT As String = "TotalAmount"
	Public Const INSTRUCTIONS As String = "Instructions"
	Public Const OPTION1 As String = "option1"
	Public Const OPTION2 As String = "option2"
	Public Const OPTION3 As String = "option3"
	Public Const ADDRESS3 As String = "address3"
	Public Const ADDRESS4 As String = "address4"
	Public Const CHECK1 As String = "check1"
	Public Const CHECK2 As String = "check2"
	Public Const CHECK3 As String = "check3"
	Public Const CHECK4 As String = "check4"
	Public Const CHECK5 As String = "check5"
	Public Const CHECK6 As String = "check6"
	Public Const CHECK7 As String = "check7"

	' Constant Strings
	' 1099s info
	Public Const FILER_ADDRESS As String = "filer_address"
	Public Const FILER_PHONE As String = "filer_phone"
	Public Const GROSS_PROCEEDS As String = "gross_proceed"
	Public Const OMB_NUMBER As String = "omb_number"
	Public Const FILER_FEDRAL_ID As String = "filer_fedral_id"
	Public Const FILER_FEDRAL_ID_TYPE As String = "filer_fedral_id_type"
	Public Const TRANSFEROR_ID As String = "transferor_id"

	'HUD Cooperative Seller specific 1099 constants
	Public Const ADDRESS_LEGAL As String = "address_legal"
	Public Const TRANSFEROR_ADDRESS As String = "transferor_address"
	Public Const ACCOUNT_NO As String = "account_no"
	Public Const TRANSFEROR_OPTION4 As String = "transferor_option4"
	Public Const BUYERS_TAX As String = "buyers_tax"

	Public Const VOID_OPTION As String = "void_option"
	Public Const CORRECTED_OPTION As String = "corrected_option"
	Public Const CLOSING_DATE As String = "closing_date"
	Public Const PART3_DATE As String = "part3_date"
	''' <summary>
	''' TRANSFERORS and TRANSFEROR, like TRACKS and TRACK, differ by a final s only.
	''' </summary>
	Public Const TRANSFERORS As String = "transferors"
	Public Const TRANSFEROR As String = "transferor"

	Public Const CONFIRMATION_NUM As String = "confirmationNum"
	Public Const SUBMIT_TYPE As String = "submitType"
	Public Const FOREIGN_ADDR_OPTION As String = "foreignAddrOption"
	Public Const TAX_NUMBER_TYPE As String = "taxNumberType"
	Public Const GROSS_ALLOCATION As String = "grossAllocation"
	Public Const EXCHANGE_OPTION As String = "exchangeOption"
	Public Const COMPANY As String = "Company"
	Public Const FILER_CONTACT_NAME As String = "filerContactName"
	Public Const FILER_TITLE As String = "filerTitle"
	Public Const FILER_FAX As String = "filerFax"
	Public Const FILER_EMAIL As String = "filerEMail"
	Public Const CASE_FILE_NUM As String = "caseFileNum"
	Public Const TAX_YEAR As String = "taxYear"
	Public Const SELLERS_TAX_CREDIT As String = "sellersTaxCredit"
	Public Const PROPERTY_ADDRESS As String = "propertyAddress"
	Public Const PROPERTY_STREET As String = "propertyStreet"
	Public Const PROPERTY_CITY As String = "propertyCity"
	Public Const PROPERTY_STATE As String = "propertyState"
	Public Const PROPERTY_ZIP As String = "propertyZip"
	Public Const PROPERTY_LOT As String = "propertyLot"
	Public Const PROPERTY_BLOCK As String = "propertyBlock"
	''' <summary>
	''' GROSS_ALLOCATIONPERCENT holds grossAllocationPct, which starts with GROSS_ALLOCATION's
	''' grossAllocation, so a prefix test for the shorter name also matches the longer.
	''' </summary>
	Public Const GROSS_ALLOCATIONPERCENT As String = "grossAllocationPct"
	Public Const FILER As String = "Filer"
	Public Const TRANSFEROR_GUID As String = "transferorGuid"
	Public Const TRANSACTION_INFO As String = "transaction_info"

	'Release Track table Property field
	Public Const FalseInteger As Integer = 0
	''' <summary>
	''' FalseInteger and TrueInteger repeat BooleanDBValues' 0 and 1 as plain Integers, so they
	''' compare with integer data without a cast.
	''' </summary>
	Public Const TrueInteger As Integer = 1

	'Common Grid constants
	Public Const colNumber As String = "Num"
	''' <summary>
	''' colBorroAmt, colSellerAmt and colIncludeAmt hold AmountB, AmountS and AmountI, which differ
	''' in the last letter only. colAmount holds its own identifier, colAmount, and differs from
	''' colAmt's amount.
	''' </summary>
	Public Const colLineID As String = "LineID"
	Public Const colDesc As String = "Description"
	Public Const colPayor As String = "Payor"
	Public Const colNetFlag As String = "NetFlag"
	Public Const colBorroAmt As String = "AmountB"
	Public Const colSellerAmt As String = "AmountS"
	Public Const colIncludeAmt As String = "AmountI"
	Public Const colAmount As String = "colAmount"
	Public Const colGfeText As String = "GfeText"
	Public Const colEmptyCol As String = "EmptyCol"
	Public Const colEmptyCol1 As String = "EmptyCol1"
	Public Const colEmptyCol2 As String = "EmptyCol2"

	Public Const colMonths As String = "Months"
	Public Const colRate As String = "Rate"

	''' <summary>
	''' colFirstName and colLastName equal FIRST_NAME and LAST_NAME above (FName, LName). colName1,
	''' colName2, colAdd1, colAdd2, colCity, colState and colZip are capitalised twins of NAME1,
	''' NAME2, ADDRESS1, ADDRESS2, CITY, STATE and ZIP further down, so case-sensitive comparison
	''' keeps the two sets apart.
	''' </summary>
	Public Const colFirstName As String = "FName"
	Public Const colLastName As String = "LName"
	Public Const colName1 As String = "Name1"
	Public Const colName2 As String = "Name2"
	Public Const colAdd1 As String = "Address1"
	Public Const colAdd2 As String = "Address2"
	Public Const colCity As String = "City"
	Public Const colState As String = "State"
	Public Const colZip As String = "Zip"
	Public Const colTin As String = "Tin"

    Public Const colSign1 As String = "Sign1"						' Sign1
    Public Const colSign2 As String = "Sign2"						' Sign2
	'Common Grid constants END

	'Document
	Public Const DOCUMENT_TYPE As String = "document_type"
	''' <summary>
	''' DOCUMENT_TYPE_HUD has the same text as PurchaseFileExt, hud, while the refinance type is
	''' hud1a rather than RefFileExt's ref. DOCUMENT_TYPE_MORTGAGE equals MORTGAGE further down.
	''' </summary>
	Public Const DOCUMENT_TYPE_HUD As String = "hud"
	Public Const DOCUMENT_TYPE_REFINANCE As String = "hud1a"
	Public Const DOCUMENT_TYPE_MORTGAGE As String = "mortgage"
	Public Const DOCUMENT_TYPE_TITLE As String = "title"
	Public Const SECOND_HUD As String = "secondHud"
	Public Const DOC_VERSION_NUMBER As String = "versionNumber"
	Public Const DOC_FILE_TYPE As String = "FileType"
	Public Const E_SELLER_TIN As String = "e_SellerTin"
	Public Const H_AGENT_TIN As String = "h_AgentTin"
	Public Const F_LENDER_NAME As String = "f_LenderName"
	Public Const F_LENDER_ADDRESS As String = "f_LenderAddress"
	Public Const G_LOT As String = "g_lot"
	Public Const G_LOT_CAPTION As String = "g_lot_Caption"
	Public Const G_BLOCK As String = "g_Block"
	Public Const G_BLOCK_CAPTION As String = "g_Block_Caption"
	Public Const PLACE_OF_SETTLEMENT As String = "placeOfSettlement"
	Public Const PLACE_OF_SETTLEMENT_CITY As String = "placeOfSettlementCity"
	Public Const PLACE_OF_SETTLEMENT_STATE As String = "placeOfSettlementState"
	Public Const PLACE_OF_SETTLEMENT_ZIP As String = "placeOfSettlementZip"
	Public Const UNLIMITED_CHAR_ALLOWED As String = "UnlimitedCharAllowed"
	Public Const CASE_NOTES As String = "CaseNotes"
	Public Const I_SETTLEMENT_DATE As String = "i_settlementDate"
	Public Const FUNDING_DATE As String = "fundingDate"

	'HUD
	Public Const N603 As String = "n603"
	Public Const N303 As String = "n303"

	'TaxData
	Public Const TAX_DATA As String = "tax_data"

	'Attorney
	Public Const B As String = "b"
	Public Const D As String = "d"
	Public Const E As String = "e"
	Public Const F As String = "f"
	Public Const CASE_LENDER_2 As String = "case_lender_2"
	Public Const G As String = "g"
	Public Const H As String = "h"

	'HUD Groups
	Public Const N100 As String = "n100"
	''' <summary>
	''' The group names run from n100 to n1600 in steps of one hundred but skip n300 and n600. N303
	''' and N603 above carry 303 and 603 instead.
	''' </summary>
	Public Const N200 As String = "n200"
	Public Const N400 As String = "n400"
	Public Const N500 As String = "n500"
	Public Const N700 As String = "n700"
	Public Const N800 As String = "n800"
	Public Const N900 As String = "n900"
	Public Const N1000 As String = "n1000"
	Public Const N1100 As String = "n1100"
	Public Const N1200 As String = "n1200"
	Public Const N1300 As String = "n1300"
	Public Const N1400 As String = "n1400"
	Public Const N1500 As String = "n1500"
	Public Const N1600 As String = "n1600"

	'Real estate broker
	Public Const MORT_COMP_1 As String = "MortComp1"
	Public Const MORT_COMP_2 As String = "MortComp2"
	Public Const OTHER_ATTORNEY As String = "OtherAttorney"
	Public Const YOUR_FIRM As String = "YourFirm"
	Public Const REALTOR_1 As String = "Realtor1"
	Public Const REALTOR_2 As String = "Realtor2"
	Public Const TITLE As String = "Title"
	Public Const RECORDING_OFFICE As String = "Recording_Office"
	Public Const TAX_OFFICE As String = "Tax_Office"
	Public Const SURVEY As String = "Survey"
	Public Const MISC_PARTY_1 As String = "MiscParty1"
	Public Const MISC_PARTY_2 As String = "MiscParty2"
	Public Const MISC_PARTY_3 As String = "MiscParty3"
	Public Const MISC_TEXTS As String = "MiscTexts"
	Public Const MISC_NUMBERS As String = "MiscNumbers"
	Public Const MISC_DATES As String = "MiscDates"
	Public Const N801NOTE As String = "N801Note"
	Public Const BORROWERS_1400 As String = "borrowers"
	Public Const SELLERS_1400 As String = "sellers"
	Public Const INITIAL_ESCROW As String = "initialEscrowDisclosure"
	Public Const LEDGER As String = "ledger"

	''' <summary>
	''' FORM_1099S_1 extends FORM_1099S by _1, so a StartsWith(FORM_1099S) test matches both, and it
	''' also equals N1099s above.
	''' </summary>
	Public Const FORM_1099S As String = "form1099"
	Public Const FORM_1099S_1 As String = "form1099_1"
	Public Const CHECK_INFO As String = "check"
	Public Const CHECK_PRINTING As String = "checkPrinting"

	Public Const MORTGAGE_CLOSING As String = "mortgageClosing"
	Public Const TITLE_CLOSING As String = "titleClosing"

	''' <summary>
	''' All six names from here to STATE_CHARGES1205 start with StateCharges, the text of
	''' STATECHARGES further down. StateCharges1201 is also the start of StateCharges1201Deed.
	''' </summary>
	Public Const STATE_CHARGES1201 As String = "StateCharges1201"
	Public Const ST_CHARGESOTHERFEES As String = "StChargesOtherFees"
	Public Const ST_CHARGESOTHERFEESCOL As String = "StChargesOtherFeesCol"
	Public Const STATE_CHARGES1201DEED As String = "StateCharges1201Deed"
	Public Const STATE_CHARGES1202 As String = "StateCharges1202"
	Public Const STATE_CHARGES1203 As String = "StateCharges1203"
	Public Const STATE_CHARGES1204 As String = "StateCharges1204"
	Public Const STATE_CHARGES1205 As String = "StateCharges1205"
	Public Const SCSALEAMT As String = "scSaleAmt"
	Public Const SCLOANAMT As String = "scLoanAmt"
	Public Const SCSALEAMTFLAG As String = "scSaleAmtFlag"
	Public Const SCLOANAMTFLAG As String = "scLoanAmtFlag"
	Public Const AUTO_CALC_L1_B_AMT As String = "AutoCalcL1BAmt"

	Public Const OTHERCHARGES As String = "OtherCharges"
	Public Const TRANSACTIONS As String = "transactions"
	Public Const TRANSACTION As String = "transaction"

	'Case Data
	Public Const FILE_NUMBER_6 As String = "fileNo_6"			'File#
	''' <summary>
	''' FILE_NUMBER_6, LOAN_NUMBER_7 and CASE_NUMBER_8 carry their digit in both identifier and text
	''' (fileNo_6, loanNo_7, caseNo_8). LOAN_NUMBER holds loanNum, with no digit.
	''' </summary>
	Public Const LOAN_OPTION As String = "loanOption"			'Loan#/Case#
	Public Const LOAN_NUMBER As String = "loanNum"
	Public Const LOAN_NUMBER_7 As String = "loanNo_7"
	Public Const CASE_NUMBER_8 As String = "caseNo_8"
	Public Const CREATED_BY As String = "createdBy"
	Public Const STATUS As String = "Status"
	Public Const FILE_TITLE As String = "FileTitle"
	Public Const CONTRACT_DATE As String = "ContractDate"
	Public Const CONT_CLOSE_DATE As String = "ContCloseDate"
	Public Const TRANS_AMT As String = "TransAmt"
	Public Const INITIAL_AMT As String = "InitialAmt"
	Public Const INITIAL_DATE As String = "InitialDate"
	Public Const SEC_DEP_AMT As String = "SecDepositAmt"
	Public Const SEC_DEP_DATE As String = "SecDepositDate"
	Public Const TOT_DEP_AMT As String = "TotDepAmt"
	Public Const MORT_CONT_DATE As String = "MortContDate"
	Public Const SELLER_CONCESSION As String = "SellerConcession"
	Public Const CONCESSION_PCT_FLAG As String = "ConcessionPctFlag"
	Public Const INSPECTION_DATE As String = "InspectionDate"
	Public Const DETAIL_DESC As String = "DetailDesc"
	Public Const PREPARED_BY As String = "PreparedBy"
	Public Const PREPAIRER_TITLE As String = "PrepairerTitle"
    Public Const PREPAIRER_INIT As String = "PrepairerInit"
	Public Const NOTARY_NAME As String = "NotaryName"
	Public Const NOTARY_TITLE As String = "NotaryTitle"
	Public Const NOTES As String = "Notes"
	Public Const chkRefinance As String = "chkRefinance"			'Buyers label"REFINANCE"
	Public Const chkPurchase As String = "chkPurchase"				'Buyers label"PURCHASE"
	Public Const chkSale As String = "chkSale"						'Sellers label"SALE"

	''' <summary>
	''' BAL_DUE_AT_CLOSING and BalDueAtClosing hold the same words in two spellings, as ESCROW_AGENT
	''' and ESCROWAGENT do. They are different strings and never compare equal.
	''' </summary>
	Public Const BAL_DUE_AT_CLOSING As String = "bal_due_at_closing"
	Public Const BalDueAtClosing As String = "BalDueAtClosing"
	Public Const ESCROW_AGENT As String = "escrow_agent"
	Public Const ESCROWAGENT As String = "EscrowAgent"

	'taxdata
	Public Const MORTAMOUNT As String = "MortAmount"

	Public Const TAX_START As String = "tax_start"
	Public Const TAX_END As String = "tax_end"
	Public Const SEWER_START As String = "sewer_start"
	Public Const SEWER_END As String = "sewer_end"
	Public Const FISCAL As String = "fiscal"
	Public Const TAX_DAYS As String = "tax_days"

	Public Const NAME1 As String = "name1"
	Public Const NAME2 As String = "name2"
	Public Const ADDRESS1 As String = "address1"
	Public Const ADDRESS2 As String = "address2"
	Public Const CITY As String = "city"
	Public Const STATE As String = "state"
	Public Const ZIP As String = "zip"
	Public Const PHONE As String = "phone"
	Public Const FAX As String = "fax"
	Public Const CELL As String = "cell"
	Public Const EMAIL As String = "email"
	Public Const AMOUNT As String = "amount"
	''' <summary>
	''' DESCRIPTION holds lower-case description, while colDesc and colDescription both hold
	''' Description.
	''' </summary>
	Public Const DESCRIPTION As String = "description"
	Public Const FROMDATE As String = "from"
	Public Const TODATE As String = "to"
	Public Const PAYOR As String = "payor"

	Public Const NET As String = "net"
	Public Const BORROWER_FUND As String = "borrowerFund"
	Public Const SELLER_FUND As String = "sellerFund"
	Public Const AT As String = "at"

	Public Const CALCULATE As String = "calculate"
	Public Const BROKER701PCT As String = "Broker701Pct"
	Public Const S700PRICE As String = "s700Price"
	Public Const MONTHS As String = "months"
	Public Const INCLUDE As String = "include"
	Public Const PRINTCERTIFICATE As String = "PrintcertonCurPage"

	Public Const SETTLEMENT_AGENT As String = "settlementAgent"

	Public Const SETTLEMENT_DATE As String = "settlementDate"
	Public Const PRINT_B_POC As String = "PrintBPOC"
	Public Const PRINT_S_POC As String = "PrintSPOC"
	Public Const PRINT_L_POC As String = "PrintLPOC"

	Public Const DEED As String = "deed"
	Public Const MORTGAGE As String = "mortgage"
	Public Const RELEASE As String = "release"

	Public Const VALDALORNODE As String = "valdalor"
	Public Const HUDNODE As String = "HUD"

	'Ledger Constants
	Public Const TRANSACTION_ID As String = "transId"
	Public Const TRANSACTION_TYPE As String = "transType"
	Public Const REPRESENT_TYPE As String = "RepresentType"
	Public Const WIRE_FLAG As String = "wireFlag"
	Public Const TRANSACTION_DATE As String = "transDate"
	Public Const REFERENCE_NUMBER As String = "refNum"
	Public Const PAYEE As String = "payee"
	Public Const MEMO As String = "memo"

	''' <summary>
	''' These are the TransType numbers as text. CInt(TransType.Deposit).ToString() gives 1 and
	''' matches TRANSACTION_TYPE_DEPOSIT. TransType.Deposit.ToString() gives a name instead, and
	''' which of Deposit, BuyerCredit or Credit it gives is not fixed.
	''' </summary>
	Public Const TRANSACTION_TYPE_DEPOSIT As String = "1"
	Public Const TRANSACTION_TYPE_PAYMENT As String = "2"
	''' <summary>
	''' VERSION_NUMBER and DOC_VERSION_NUMBER above both hold versionNumber.
	''' </summary>
	Public Const VERSION_NUMBER As String = "versionNumber"

	''' <summary>
	''' Both are 40, as NAME_MAX_LEN and STREET_MAX_LEN below are, but each is its own literal, so
	''' they can change independently.
	''' </summary>
	Public Const Max_Payee_Length As Integer = 40
	Public Const Max_Memo_Length As Integer = 40

	' 1201 State Charges constants
	Public Const STATEID As String = "stateID"
	''' <summary>
	''' Each text here is its identifier with the underscores removed and mixed case, so
	''' SET1_PAGEAMT holds Set1PageAmt.
	''' </summary>
	Public Const SET1_NUMPAGES As String = "Set1NumPages"
	Public Const SET1_PAGEAMT As String = "Set1PageAmt"
	Public Const SET2_NUMPAGES As String = "Set2NumPages"
	Public Const SET2_PAGEAMT As String = "Set2PageAmt"
	Public Const SET1_FIXED As String = "Set1Fixed"
	Public Const SET2_FIXED As String = "Set2Fixed"
	Public Const BUYERPAY As String = "BuyerPay"
	Public Const SELLERPAY As String = "SellerPay"
	Public Const FIXEDAMT As String = "FixedAmt"
	Public Const CHKFIXEDAMT As String = "ChkFixedAmt"
	Public Const PAYABLEBY As String = "PayableBy"
	Public Const TOTAL As String = "Total"
	''' <summary>
	''' CHKAUTOCALCTAX holds AutoCalcTax without the Chk, while CHKFIXEDAMT above keeps it as
	''' ChkFixedAmt.
	''' </summary>
	Public Const CHKAUTOCALCTAX As String = "AutoCalcTax"
	Public Const UIFLAG As String = "UIFlag"
	Public Const STATECHARGES As String = "StateCharges"

	Public Const TIER1AMTLIMITID As String = "Tier1AmtLimitID"
	Public Const TIER1UNITRATE As String = "Tier1UnitRate"
	Public Const TIER1UNITSIZE As String = "Tier1UnitSize"
	Public Const TIER1AMTLIMIT As String = "Tier1AmtLimit"
	Public Const TIER2UNITRATE As String = "Tier2UnitRate"
	Public Const TIER2UNITSIZE As String = "Tier2UnitSize"
	Public Const MAXTAX As String = "MaxTax"

	Public Const LINE_INCLUDE_TO As String = "IncludeTo"
	Public Const TAX_PRORATION As String = "Tax_Proration"

	Public Const COUNTY As String = "county"
	Public Const CONDO As String = "condo"
	Public Const SCHOOL As String = "school"
	Public Const SEWER As String = "sewer"
	Public Const SHOWCOPY As String = "ShowCopy"
	Public Const PERIOD_TYPE As String = "PeriodType"
	''' <summary>
	''' TAXDAYS holds TaxDays, while TAX_DAYS above holds tax_days; the two do not compare equal.
	''' </summary>
	Public Const TAXDAYS As String = "TaxDays"
	Public Const DUETAXAMOUNT As String = "DueTaxAmount"
	Public Const SELLERAMT As String = "SellerAmt"
	Public Const COPYSUMMARY As String = "CopySummary"

	''' <summary>
	''' Each date name has an Exists companion: StartDate with StartDateExists, ClosingDate with
	''' ClosingDateExists, and further down DueDate with DueDateExists.
	''' </summary>
	Public Const STARTDATE As String = "StartDate"
	Public Const STARTDATE_EXISTS As String = "StartDateExists"
	Public Const CLOSINGDATE As String = "ClosingDate"
	Public Const CLOSINGDATE_EXISTS As String = "ClosingDateExists"

	Public Const GFE As String = "GFE"
	''' <summary>
	''' MANUAL_GFE holds ManualGFE, a GFETab member name, so Enum.Parse of it gives 2. GFETab value
	''' 2 also has the names tabManualGFE_, GFEValues and GFEManualEntry, so ToString of 2 may not
	''' give this text back.
	''' </summary>
	Public Const MANUAL_GFE As String = "ManualGFE"
	Public Const SET_OFFS As String = "SetOffs"

	Public Const MISC_ITEMS As String = "MiscItems"
	Public Const Manual_compare As String = "ManualCompare"
	Public Const GfeNegPrintOpt As String = "GfeNegPrintOpt"
	Public Const AUTO_GFE_PRINT As String = "AutoGFEPrint"
	Public Const LENDER_ITEMS As String = "LenderItems"
	Public Const LENDER_ITEM As String = "LenderItem"
	Public Const INITIALLOANAMT As String = "InitLoanAmt"
	Public Const LOANTERM As String = "LoanTerm"
	Public Const INITIALINTERESTRATE As String = "InitIntRate"
	Public Const INITIALMONTHLYPAY As String = "InitMoPay"
	Public Const PRINCIPALINCLUDED As String = "PrincipalIncluded"
	Public Const INTINCLUDED As String = "IntIncluded"
	Public Const MORTINSINCLUDED As String = "MortInsIncluded"
	Public Const CANRISE As String = "CanRise"
	Public Const MAXRISEPERCENT As String = "MaximumRisePercentage"
	Public Const INTERESTCHANGEPERIOD As String = "InterestChangePeriod"
	Public Const INTERESTPERIODTYPE As String = "InterestPeriodType"
	Public Const INTERESTCHANGEPERCENT As String = "InterestChangePercent"
	Public Const DURATIONMIN_INTPERCENT As String = "DurationMinIntPercentage"
	Public Const DURATIONMAX_INTPERCENT As String = "DurationMaxIntPercentage"
	Public Const FIRSTINTERESTCHANGEDATE As String = "FirstInterestChangeDate"
	Public Const INTERESTCHANGEAFTERDATE As String = "InterestChangeAfterDate"
	Public Const RISETOAMOUNT As String = "RiseToAmount"
	Public Const MAXRISEAMOUNT As String = "MaximumRiseAmount"
	Public Const FIRSTPAYCHANGEDATE As String = "FirstPayChangeDate"
	Public Const PAYMENTEXISTS As String = "PaymentExists"
	Public Const ADDITIONAL_PAYMENT_AMOUNT As String = "AdditionalPaymentAmount"
	Public Const TOTALMONTHLYAMOUNT As String = "TotalMonthlyAmount"
	Public Const PROPTAXINCLUDED As String = "PropTaxIncluded"
	Public Const HOMEINSINCLUDED As String = "HomeInsIncluded"
	Public Const FLOODINSINCLUDED As String = "FloodInsIncluded"
	''' <summary>
	''' Escrow slots 1 to 3 each have an Included and a Description name, numbered in both
	''' identifier and text.
	''' </summary>
	Public Const ESCROW1INCLUDED As String = "Escrow1Included"
	Public Const ESCROW1DESCRIPTION As String = "Escrow1Description"
	Public Const ESCROW2INCLUDED As String = "Escrow2Included"
	Public Const ESCROW2DESCRIPTION As String = "Escrow2Description"
	Public Const ESCROW3INCLUDED As String = "Escrow3Included"
	Public Const ESCROW3DESCRIPTION As String = "Escrow3Description"
	Public Const PAYMENTAMOUNT As String = "PaymentAmount"
	Public Const PAYMENTDUEPERIOD As String = "PaymentDuePeriod"
	Public Const DUEDATE As String = "DueDate"
	Public Const DUEDATEEXISTS As String = "DueDateExists"
	Public Const LOANAMT As String = "LoanAmt"
	Public Const BORROWERAMT As String = "BorrowerAmt"

	' Firm Preferences
	Public Const FIRM_LOGO As String = "Logo"
	''' <summary>
	''' Logo, Signature and Footer each have a File companion below: FirmLogoFile, FirmSignFile and
	''' FirmFooterFile, with Sign rather than Signature in the middle.
	''' </summary>
	Public Const FIRM_SIGN As String = "Signature"
	Public Const FIRM_FOOTER As String = "Footer"

	Public Const FIRM_LOGO_FILE As String = "FirmLogoFile"
	Public Const FIRM_SIGN_FILE As String = "FirmSignFile"
	Public Const FIRM_FOOTER_FILE As String = "FirmFooterFile"

	Public Const WITNESS_NAME As String = "WitnessName"
	Public Const WITNESS_TITLE As String = "WitnessTitle"
	Public Const MARRIAGE_DATE As String = "MarriageDate"

	Public Const FADDRESS1 As String = "FAddress1"
	Public Const FADDRESS2 As String = "FAddress2"
	Public Const FCITY As String = "FCity"
	Public Const FSTATE As String = "FState"
	Public Const FZIP As String = "FZip"
	Public Const PHRASE As String = "Phrase"
	Public Const CASE_DATA_NAME As String = "CaseDataName"
	Public Const CASE_NAME_ADDRESS As String = "CaseNameAddress"

	Public Const MORTGAGE_BROKER As String = "MortgageBroker"
	Public Const MORT_INT_RATE As String = "MortIntRate"
	Public Const MORT_YEARS As String = "MortYears"
	''' <summary>
	''' MORT_AMOUNT and MORTAMOUNT under taxdata both hold MortAmount.
	''' </summary>
	Public Const MORT_AMOUNT As String = "MortAmount"
	Public Const MONTHLY_AMOUNT As String = "MonthlyAmount"

	Public Const ACCT1 As String = "Acct1"
	Public Const ACCT1_AMT As String = "Acct1Amt"
    Public Const REQUEST_DATE As String = "RequestDate"
    Public Const GOOD_THROUGH_DATE As String = "GoodThruDate"
    Public Const PAYMENTRECEIPTDATE As String = "PaymentReceiptDate"
	Public Const FILE_NUM As String = "FileNum"
	Public Const PARALEGAL As String = "Paralegal"
	Public Const INV_AMT As String = "InvAmt"
	Public Const OWNER_POLICY_NUM As String = "OwnersPolicyNum"
	Public Const MORT_POLICY_NUM As String = "MortPolicyNum"
	Public Const SIMUL_POLICY_PREM As String = "SimulPolicyPremium"
	Public Const TOTAL_PREM As String = "TotalPremium"
	Public Const TOTAL_OT_CHANGES As String = "TotalOtherCharges"
	Public Const GRAND_TOTAL As String = "GrandTotal"
	Public Const GRANTOR As String = "Grantor"
	Public Const BOOK_NUM As String = "BookNum"
	Public Const DEED_PAGE_NUM As String = "DeedPageNum"
	Public Const DEED_DATE As String = "DeedDate"
	Public Const DEED_RECORDING_DATE As String = "RecordingDate"
	Public Const COMMITMENT_DATE As String = "CommitmentDate"
	Public Const POLICY_DATE As String = "PolicyDate"

	Public Const FIRM_NAME As String = "FirmName"
	Public Const WEB_SITE As String = "WebSite"

	Public Const IDNO As String = "IDNO"
	Public Const USE_TYPE As String = "UseType"

	Public Const ASSESSED_VALUE As String = "AssessedValue"
	Public Const NEW_CONSTRUCTION As String = "NewConstruction"
	Public Const FLD As String = "fld"

	''' <summary>
	''' These three hold labels with spaces, and one with a slash, rather than key-like text, so
	''' none can serve unchanged as an XML element name.
	''' </summary>
	Public Const CityTownTaxes As String = "City/Town Taxes"
	Public Const CountyTaxes As String = "County Taxes"
	Public Const AssessmentTaxes As String = "Assessment Taxes"
	Public Const STATEMENT_DATE As String = "StatementDate"
	Public Const STATEMENT_AMT As String = "StatementAmt"
	Public Const PER_DIEM As String = "PerDiem"
	''' <summary>
	''' Each of these five holds its identifier minus the c_ prefix, except c_ValidateRelTrack,
	''' whose text is the shorter ValidateRT.
	''' </summary>
	Public Const c_SaveFile As String = "SaveFile"
	Public Const c_Validate1099s As String = "Validate1099s"
	Public Const c_ValidateRelTrack As String = "ValidateRT"
	Public Const c_TabChanged As String = "TabChanged"
	Public Const c_DefaultSettings As String = "DefaultSettings"

	'Contact Constants
	Public Const NAME_MAX_LEN As Integer = 40
	''' <summary>
	''' CONTACT_NAME_MAX_LEN, TITLE_MAX_LEN and EMAIL_MAX_LEN are each 30 as separate literals.
	''' PWD_MIN_LEN 6 and PWD_MAX_LEN 15 bound a password length from both sides.
	''' </summary>
	Public Const CONTACT_NAME_MAX_LEN As Integer = 30
	Public Const TITLE_MAX_LEN As Integer = 30
	Public Const PHONE_FAX_MAX_LEN As Integer = 10
	Public Const EMAIL_MAX_LEN As Integer = 30
	Public Const PWD_MIN_LEN As Integer = 6
	Public Const PWD_MAX_LEN As Integer = 15

	'HUD Text fields len
	Public Const PROP_DESC_MAX_LENGTH As Integer = 9 * 4 + 3
	''' <summary>
	''' These are constant expressions evaluated at compile time: PROP_DESC_MAX_LENGTH above is 9 *
	''' 4 + 3 = 39, PROP_LOT_BLOCK_MAX_LENGTH 5 * 4 = 20, FILE_NUM_MAX_LEN 13 * 2 = 26 and
	''' ACCT_NUM_MAX_LEN 10 * 2 = 20. VB multiplies before it adds, so the first is 36 + 3, not 9 *
	''' 7.
	''' </summary>
	Public Const PROP_LOT_BLOCK_MAX_LENGTH As Integer = 5 * 4
	Public Const FILE_NUM_MAX_LEN As Integer = 13 * 2
	Public Const ACCT_NUM_MAX_LEN As Integer = 10 * 2
	Public Const MAX_PERCENT As Integer = 100                    ' max percetage allowed in system
	Public Const MONTHS_PER_YEAR As Integer = 12
	Public Const TAXID_DEFAULT_MASK As String = "999999999"			' Default Mask of the Tax ID field.
	Public Const SSN_MASK As String = "999-99-9999"					' Default Mask of the Tax ID for SSN format
	Public Const EIN_MASK As String = "99-9999999"					' Default Mask of the Tax ID for EIN format

	' Address Constants
	Public Const STREET_MAX_LEN As Integer = 40
	''' <summary>
	''' STREET_MAX_LEN and CITY_MAX_LEN are 40 each, and STATE_MAX_LEN 2 fits a two-letter code.
	''' ZIP_MIN_LEN 5 and ZIP_MAX_LEN 9 admit five or nine digits. A ZIP+4 written with its hyphen
	''' is ten characters, one over the maximum.
	''' </summary>
	Public Const CITY_MAX_LEN As Integer = 40
	Public Const STATE_MAX_LEN As Integer = 2
	Public Const ZIP_MIN_LEN As Integer = 5
	Public Const ZIP_MAX_LEN As Integer = 9

	'Case Log Table constants
	Public Const colCaseLogID As String = "CaseLogID"
	Public Const colInactiveFlag As String = "InactiveFlag"
	Public Const colFilePath As String = "FilePath"
	Public Const colBuyerName1 As String = "BuyerName1"
	Public Const colBuyerName2 As String = "BuyerName2"
	Public Const colSellerName1 As String = "SellerName1"
	Public Const colSellerName2 As String = "SellerName2"
	Public Const colLedgerFlag As String = "LedgerFlag"
	Public Const colDualHUDFlag As String = "DualHUDFlag"
	Public Const colS1099Flag As String = "S1099Flag"
	''' <summary>
	''' colStatus, colNotes and colDueDate below repeat the text of STATUS, NOTES and DUEDATE above.
	''' colSettlementDate and colCreatedBy differ from SETTLEMENT_DATE's settlementDate and
	''' CREATED_BY's createdBy only by their capital first letter.
	''' </summary>
	Public Const colSettlementDate As String = "SettlementDate"
	Public Const colCaseNum As String = "CaseNum"
	Public Const colCreatedBy As String = "CreatedBy"
	Public Const colPropAddress1 As String = "PropAddress1"
	Public Const colPropAddress2 As String = "PropAddress2"
	Public Const colPropCity As String = "PropCity"
	Public Const colPropState As String = "PropState"
	Public Const colPropZip As String = "PropZip"

	Public Const colCaseLogTaskID As String = "CaseLogTaskID"
	Public Const TASKS As String = "tasks"
	Public Const colTaskID As String = "TaskID"
	Public Const colDescription As String = "Description"
	Public Const colAssigned As String = "Assigned"
	Public Const colTaskPriorityTypeID As String = "TaskPriorityTypeID"
	Public Const colCaseTypeID As String = "CaseTypeID"
	Public Const colStatus As String = "Status"
	Public Const colNotes As String = "Notes"
	Public Const colDueDate As String = "DueDate"
	Public Const colLinkedDocID As String = "LinkedDocID"
	Public Const LINKEDDOCS As String = "LINKEDDOCS"

	Public Const colName As String = "Name"
	Public Const colOwner As String = "Owner"
	Public Const colPath As String = "Path"
	Public Const colDate As String = "Date"
	''' <summary>
	''' Preliminary 1 to Amended 5, with no 0 member. Pending and Complete both equal Preliminary,
	''' so a test for Final does not catch Complete. Official equals Final, WorkingCopy Draft and
	''' Locked Amended. Because values rise in the listed order, a &gt; comparison ranks by that
	''' order, and Complete ranks lowest at 1.
	''' </summary>
	Public Enum StatusType			'used in caselog table
		Preliminary = 1
		Draft = 2
		ForReview = 3
		Final = 4
		Amended = 5
		Pending = Preliminary
		Official = Final		'names the print preview uses
		WorkingCopy = Draft
		Complete = Preliminary
		Locked = Amended
	End Enum

	''' <summary>
	''' NONE is 0 though listed last, then Sale 1, Purchase 2 and Refinance 3.
	''' CInt(FileType.Purchase) is 1, which read as CaseTransType is Sale, and FileType.Refinance's
	''' 2 reads as Purchase. A numeric cast between the two enums therefore changes the meaning.
	''' </summary>
	Public Enum CaseTransType			'used in caselog table
		Sale = 1
		Purchase = 2
		Refinance = 3
		NONE = 0
	End Enum

	''' <summary>
	''' All is 0, so a fresh CaseType is All. Purchase and Refinance are HUD and REF under other
	''' names.
	''' </summary>
	Public Enum CaseType
		All = 0
		HUD = 1
		REF = 2
		Purchase = HUD			'names the Application uses
		Refinance = REF
	End Enum

	''' <summary>
	''' Low 1, Mid 2, High 3, so &gt; ranks priority directly: High &gt; Mid. Normal shares Low's 1
	''' and Medium shares Mid's 2, and no member is 0.
	''' </summary>
	Public Enum TaskPriorityType	'used in casetasks table
		Low = 1
		Mid = 2
		High = 3
		Normal = Low
		Medium = Mid
	End Enum
End Class
