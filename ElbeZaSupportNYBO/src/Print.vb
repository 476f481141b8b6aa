' Turns dotted field tags such as "GenInfo.YP.Name" into text. A tag is split on periods into an
' object name, up to two sub-object names and a field name. The object name then selects an
' accessor on the CaseManager held by the instance, and an unknown or malformed tag raises an
' exception. Alongside the lookup it offers helpers that join name parts, build one-line or
' multi-line addresses, hyphenate ZIP codes longer than five characters, print whole-dollar
' amounts and turn Boolean text into a check-box character. Six Boolean flags record which
' document is chosen for printing; turning any flag except WSSummary on resets all six first. The
' constants name tag segments, captions and number formats, and tags must use their values, which
' often differ from the constant names.
Option Explicit On

Imports ElbeZa.EncryptDecrypt.CommonEncryptionServices
Imports ElbeZa.EncryptDecrypt.TextEncryptionServices
Imports ElbeZa.SupportNY.Common

''' <summary>
''' Instance state is only the CaseManager in Manager_ and the six document flags; every other
''' member is a Const and so is shared. Tag texts and formats can therefore be read as Print.Name
''' without an instance, while lookups need an instance built around a manager.
''' </summary>
Public Class Print


    ''' <summary>
    ''' One flag per printable document, all starting False. They change only through the properties
    ''' below and ClearAllSelectedValues, which the setters use to keep the flags mostly exclusive.
    ''' </summary>
    Private TempMaintWkSheet_ As Boolean = False
    Private TempMaintWkSheetInstruction_ As Boolean = False
    Private StatementOfNetWorth_ As Boolean = False
    Private ChildSupportWS_ As Boolean = False
    Private WSSummary_ As Boolean = False
    Private TimeLog_ As Boolean = False


    ''' <summary>
    ''' Custom pattern with a positive section and a negative section split by the semicolon. The
    ''' negative section writes its own minus sign inside parentheses, so Format(1234,
    ''' MONEY_FORMAT_SIGN) gives "$1,234", Format(-1234, MONEY_FORMAT_SIGN) gives "($-1,234)" and
    ''' zero uses the first section to give "$0". GetPrintAmount formats with this pattern.
    ''' </summary>
    Public Const MONEY_FORMAT_SIGN As String = "$#,##0;($-#,##0)"
    ''' <summary>
    ''' Same two-section layout with two fixed decimals: 1234.5 gives "$1,234.50" and -0.25 gives
    ''' "($-0.25)".
    ''' </summary>
    Public Const MONEY_DECIMAL_FORMAT_SIGN As String = "$#,##0.00;($-#,##0.00)"

    Public Const Unknown As String = "Unknown"
    ''' <summary>
    ''' Same layout without a currency symbol: 1234 gives "1,234", -1234 gives "(-1,234)" and 0
    ''' gives "0".
    ''' </summary>
    Public Const AMOUNT_FORMAT_SIGN As String = "#,##0;(-#,##0)"

    Public Const TBD As String = "TBD"

    ''' <summary>
    ''' Inside GetFullName a local variable named FullName hides this constant, so that property
    ''' never reads the constant's text.
    ''' </summary>
    Public Const FullName As String = "FullName"
    Public Const LastFirstAndMidName As String = "LastFirstAndMidName"
    Public Const Child_Name As String = "Child_Name"
    Public Const Child_NameAdd As String = "Child_NameAdd"
    Public Const Child_NameDob As String = "Child_NameDob"
    Public Const Child_NameDobAdd As String = "Child_NameDobAdd"
    Public Const Child_NameDobSSN As String = "Child_NameDobSSN"
    Public Const Child_NameSSNDobAdd As String = "Child_NameSSNDobAdd"
    Public Const Child_NameGenderDob As String = "Child_NameGenderDob"
    Public Const SupportNYliteverno As String = "SupportNYliteverno"
    Public Const FName As String = "FName"
    Public Const MName As String = "MName"
    Public Const LName As String = "LName"
    Public Const RWith As String = "RWith"
    Public Const County As String = "County"

    Public Const Work As String = "Work"
    Public Const Home As String = "Home"
    Public Const Cell As String = "Cell"
    Public Const DOB As String = "DOB"
    Public Const Email As String = "Email"

    Public Const BirthPlace As String = "BPlace"
    Public Const BPlaceAdd As String = "BPlaceAdd"
    Public Const BPlaceCity As String = "BPlaceCity"
    Public Const BPlaceState As String = "BPlaceState"
    Public Const BPlaceZip As String = "BPlaceZip"

    Public Const EmpName As String = "EmpName"
    Public Const EmpAdd As String = "EmpAdd"
    Public Const EmpPhone As String = "EmpPhone"
    Public Const EmpCity As String = "EmpCity"
    Public Const EmpSt As String = "EmpSt"
    Public Const EmpZip As String = "EmpZip"

    Public Const Address As String = "Address"

    ''' <summary>
    ''' Holds the case data that every GetFieldData call reads; in this class only the constructor
    ''' assigns it. It must not be Nothing when a lookup reaches a branch or the end-notes path,
    ''' since those dereference it.
    ''' </summary>
    Protected Manager_ As CaseManager

    ''' <summary>
    ''' When the last segment of a tag equals this text, the public GetFieldData skips the object
    ''' dispatch. It hands the whole tag, for example "GenInfo.YP.EN", to
    ''' Manager_.EndNotes.GetIndexValue.
    ''' </summary>
    Public Const EN As String = "EN"
    ''' <summary>
    ''' Five spaces. The name and address helpers here decide on separators by testing
    ''' Trim().Length, so a part holding exactly this text counts as blank there and adds no
    ''' separator.
    ''' </summary>
    Public Const t_FieldEmptyValue As String = "     "
    ''' <summary>
    ''' Starts with a space because GetFieldData appends it directly to "Object.Field", giving
    ''' messages such as "Timer.Hours Not a valid field tag.".
    ''' </summary>
    Public Const InValidFieldTag As String = " Not a valid field tag."

    Public Const Notes_Label As String = "Notes_Label"
    Public Const EndNotes As String = "EndNotes"

    Public Const FileNum As String = "FileNum"
    Public Const DocketNo As String = "DocketNo"
    Public Const Court As String = "Court"
    Public Const IndexNo As String = "IndexNo"
    Public Const Plaintiff As String = "Plaintiff"
    Public Const Defendant As String = "Defendant"
    Public Const Yr As String = "Yr"
    ''' <summary>
    ''' First tag segment for reading the CaseManager default indexer by field name alone, as in
    ''' "CIS.FileNum". Any middle segments of such a tag are ignored by GetFieldData.
    ''' </summary>
    Public Const CIS As String = "CIS"

    ''' <summary>
    ''' From here on several values differ from their constant names; for example, CourtInfo is
    ''' "CT". GetFieldData compares the tag's first segment with the value, so a tag must be written
    ''' with the value text, such as "CT.X.Name".
    ''' </summary>
    Public Const GenInfo As String = "GenInfo"
    Public Const CourtInfo As String = "CT"
    Public Const JudgeInfo As String = "JI"
    Public Const ClerkInfo As String = "CL"
    ''' <summary>
    ''' Attorney and YourFirm ("Firm") share one Case in GetFieldData. "Attorney.X.Y" and "Firm.X.Y"
    ''' therefore read the same AttorneyInfoBO entry.
    ''' </summary>
    Public Const Attorney As String = "Attorney"
    Public Const YourFirm As String = "Firm"
    Public Const OtherAtt As String = "OtherAtt"
    Public Const Name As String = "Name"
    Public Const SSN As String = "SSN"
    Public Const Emp1 As String = "Emp1"
    Public Const Emp2 As String = "Emp2"
    Public Const Emp3 As String = "Emp3"
    Public Const MaidenName As String = "MaidenName"
    Public Const Name1 As String = "Name1"
    Public Const Name2 As String = "Name2"

    Public Const FIRM_NAME As String = "FirmName"
    Public Const FIRM_HEADER As String = "FirmHeader"
    Public Const FIRM_LOGO As String = "Logo"
    Public Const FIRM_SIGN As String = "Signature"
    Public Const FIRM_FOOTER As String = "Footer"

    Public Const VAddress As String = "VAddress"
    Public Const HAddress As String = "HAddress"
    Public Const Name_Address_Vertical As String = "VNameAddress"
    Public Const Firm_Address_Vertical As String = "VFirmAddress"
    Public Const Name_Firm_Address_Vertical As String = "VNameFirmAddress"
    Public Const Name_Address_Horizontal As String = "HNameAddress"
    Public Const Firm_Address_Horizontal As String = "HFirmAddress"
    Public Const Name_Firm_Address_Horizontal As String = "HNameFirmAddress"
    Public Const V_BIRTH_ADDRESS As String = "VBirthAddress"
    Public Const H_BIRTH_ADDRESS As String = "HBirthAddress"
    Public Const MARITAL_RESIDENCE_VADDRESS As String = "ResiVAdd"
    Public Const MARITAL_RESIDENCE_HADDRESS As String = "ResiHAdd"
    Public Const GroundForDivorce_H As String = "DivorceGroundH"
    Public Const GroundForDivorce_V As String = "DivorceGroundV"

    Public Const BIRTH_STATE As String = "BirthState"

    Public Const Add1Add2 As String = "Add1Add2"
    Public Const CityStZip As String = "CityStZip"
    Public Const Phone As String = "Phone"
    Public Const PHONE_FAX As String = "PhoneFax"

    Public Const SubByPOrD As String = "SubByPOrD"
    Public Const SubByCPOrNCP As String = "SubByCPOrNCP"

    Public Const chkSubByPlaintiff As String = "chkSubByPlaintiff"
    Public Const chkSubByDefendant As String = "chkSubByDefendant"
    Public Const chkArePartiesAgreed As String = "chkArePartiesAgreed"
    Public Const AgreedAmount As String = "AgreedAmount"

    Public Const ChildrenInWS As String = "ChildrenInWS"
    Public Const PlaintiffOrDefendantName As String = "PlaintiffOrDefendantName"

    ''' <summary>
    ''' CaseChildren and Children both reach ChildrenBO, but they call it differently. CaseChildren
    ''' passes the sub-object and the field, while Children passes only the field, so
    ''' "CaseChildren.X.Name" and "Children.Name" use two-argument and one-argument forms.
    ''' </summary>
    Public Const CaseChildren As String = "CaseChildren"

    ''' <summary>
    ''' SpousalWS, SpousalSup and CSWS all read from the worksheet returned by GetDefaultWorkSheet.
    ''' Together with FinExp, they are the only objects whose tags pass both sub-object names on, so
    ''' they may use all four segments.
    ''' </summary>
    Public Const SpousalWS As String = "SpousalWS"
    Public Const ChildSupWS As String = "CSWS"
    ''' <summary>
    ''' YourParty and YP further down hold the same text "YP", as do OtherParty and OP, so either
    ''' constant builds the same tag segment.
    ''' </summary>
    Public Const YourParty As String = "YP"
    Public Const OtherParty As String = "OP"
    Public Const InsParty As String = "IP"
    Public Const PL_Attorney As String = "PLAtt"
    Public Const DE_Attorney As String = "DEAtt"


    Public Const P As String = "P"
    Public Const D As String = "D"
    Public Const M As String = "M"
    Public Const F As String = "F"

    Public Const CP As String = "CP"
    Public Const NCP As String = "NCP"

    Public Const SI As String = "SI"
    Public Const SD As String = "SD"

    Public Const GrossIncome As String = "GrossIncome"
    Public Const Investment As String = "Investment"
    Public Const OtherIncome As String = "OtherIncome"
    Public Const DeferredComp As String = "DeferredComp"
    Public Const WorkersComp As String = "WorkersComp"
    Public Const Disability As String = "Disability"
    Public Const UnEmpInsBenefits As String = "UnEmpInsBenefits"
    Public Const SSBenefits As String = "SSBenefits"
    Public Const VetBenefits As String = "VetBenefits"
    Public Const RetBenefits As String = "RetBenefits"
    Public Const Stipends As String = "Stipends"
    Public Const Annuity As String = "Annuity"
    Public Const FormerIncome As String = "FormerIncome"
    Public Const SelfEmpDed As String = "SelfEmpDed"
    Public Const DepDed As String = "DepDed"
    Public Const NonIncomeProdAssets As String = "NIPA"

    Public Const EmpBenefits As String = "EmpBen"
    Public Const FringeBenefits As String = "FriBen"
    Public Const FriendRelativeMoney As String = "FriRelMo"
    Public Const Entertainment As String = "Entertainment"
    Public Const TotalMand As String = "TotalMand"
    Public Const TotalNonMand As String = "TotalNonMand"
    ''' <summary>
    ''' Also the only field name the Timer branch of GetFieldData accepts. "Timer.Total" yields the
    ''' total time with two decimals, and any other field under Timer raises the invalid-tag
    ''' exception.
    ''' </summary>
    Public Const Total As String = "Total"
    Public Const NetIncome As String = "NetIncome"
    Public Const CombNetIncome As String = "CombNI"
    Public Const IncomePct As String = "IncomePct"

    Public Const InvestExp As String = "InvestExp"
    Public Const BusExp As String = "BusExp"

    Public Const NonPartySpAlimony As String = "NonPartySpAlimony"
    Public Const PartySpAlimony As String = "PartySpAlimony"
    Public Const ChildSupport As String = "ChildSupport"
    Public Const PublicAssist As String = "PublicAssist"
    Public Const SSIncome As String = "SSIncome"
    Public Const NYCTax As String = "NYCTax"
    Public Const FICATax As String = "FICATax"
    Public Const PayorInc As String = "PayorInc"
    ''' <summary>
    ''' An object name of its own in GetFieldData. It is routed to SpousalSupportBO of the default
    ''' worksheet rather than to the worksheet's default indexer that SpousalWS uses.
    ''' </summary>
    Public Const SpousalSup As String = "SpousalSup"
    Public Const PayeeInc As String = "PayeeInc"
    Public Const L3Value As String = "L3Value"
    Public Const L4Value As String = "L4Value"
    Public Const L5Value As String = "L5Value"
    Public Const L6Value As String = "L6Value"
    Public Const L7Value As String = "L7Value"
    Public Const L8Value As String = "L8Value"
    Public Const L12Value As String = "L12Value"
    Public Const LIAdjPayorInc As String = "LIAdjPayorInc"
    Public Const SSRAmt As String = "SSRAmt"
    Public Const L15Value As String = "L15Value"
    Public Const GuidelineAmt As String = "GuidelineAmt"

    Public Const TempMainSpousalSupAward As String = "TempMainSpousalSupAward"
    Public Const Payor As String = "Payor"
    Public Const Payee As String = "Payee"
    Public Const TempMaintenancePayorType As String = "TempMaintenancePayorType"
    Public Const TempMaintenancePayeeType As String = "TempMaintenancePayeeType"

    Public Const StDate As String = "StDate"
    Public Const ComplaintDate As String = "ComplaintDate"

    Public Const CHK_MARRIAGE_PERFORM_BY As String = "chkMarriagePerformedBy"

    ''' <summary>
    ''' FinBasicInfo, WifeInfo and HusbandInfo tags take the form Object.Sub.Field. A two-segment
    ''' tag reaches the same accessor with an empty sub-object name.
    ''' </summary>
    Public Const FinBasicInfo As String = "FinBasicInfo"
    Public Const WifeInfo As String = "WifeInfo"
    Public Const HusbandInfo As String = "HusbandInfo"
    Public Const Age As String = "Age"
    Public Const StatusCPNCP As String = "StatusCPNCP"
    Public Const MarriageDate As String = "MarriageDate"
    Public Const SeparationDate As String = "SepDate"
    Public Const HusbandHealth As String = "HusbandHealth"
    Public Const WifeHealth As String = "WifeHealth"
    Public Const ChildrenHealth As String = "ChildrenHealth"
    Public Const HusbandOccupation As String = "HusbandOccupation"
    Public Const WifeOccupation As String = "WifeOccupation"
    Public Const HusbandEducation As String = "HusbandEducation"
    Public Const WifeEducation As String = "WifeEducation"

    Public Const Husband_Alimony_Option As String = "Husband_Alimony_Opt"
    Public Const Wife_Alimony_Option As String = "Wife_Alimony_Opt"
    Public Const Husband_CS_Option As String = "Husband_CS_Opt"
    Public Const Wife_CS_Option As String = "Wife_CS_Opt"
    Public Const Husband_Alimony_Amt As String = "Husband_Alimony_Amt"
    Public Const Wife_Alimony_Amt As String = "Wife_Alimony_Amt"
    Public Const Husband_CS_Amt As String = "Husband_CS_Amt"
    Public Const Wife_CS_Amt As String = "Wife_CS_Amt"

    Public Const Employer As String = "Employer"
    Public Const CSPctUsed As String = "CSPctUsed"
    Public Const CombCSAmt As String = "CombCSAmt"
    Public Const LineJValue As String = "LJValue"
    Public Const ExcessIncome As String = "ExcessIncome"
    Public Const LineKValue As String = "LKValue"
    Public Const LineLValue As String = "LLValue"
    Public Const ChildCareCost As String = "ChildCareCost"
    Public Const ChildCareShare As String = "ChildCareShare"
    Public Const HealthCareExp As String = "HealthCareExp"
    Public Const HealthCareShare As String = "HealthCareShare"
    Public Const EduExp As String = "EduExp"
    ''' <summary>
    ''' Values beginning with "chk" are what IsCheckBoxField detects, so SeekingWork through
    ''' VocationalTraining count as check boxes even though their constant names lack the prefix.
    ''' </summary>
    Public Const SeekingWork As String = "chkSeekingWork"
    Public Const Working As String = "chkWorking"
    Public Const ElementaryEdu As String = "chkEleEdu"
    Public Const SecondaryEdu As String = "chkSecEdu"
    Public Const HigherEdu As String = "chkHigherEdu"
    Public Const VocationalTraining As String = "chkVocational"
    Public Const BasicCS As String = "BCS"

    Public Const LineTValue As String = "LTValue"
    Public Const LineUValue As String = "LUValue"
    Public Const LineVValue As String = "LVValue"
    Public Const LineWValue As String = "LWValue"
    Public Const BelowPowertyCSMsg As String = "BelowPowertyCSMsg"
    Public Const BelowPowertyBCS As String = "BelowPowertyBCS"
    Public Const AbovePowertyCSMsg As String = "AbovePowertyCSMsg"
    Public Const AbovePowertyBCS As String = "AbovePowertyBCS"
    Public Const FinalBasicCSAmt As String = "FinalBasicCSAmt"

    Public Const PlaintiffBCSAmt As String = "PlaintiffBCSAmt"
    Public Const DefendantBCSAmt As String = "DefendantBCSAmt"
    Public Const PlaintiffTempMaintAmt As String = "PlaintiffTempMaintAmt"
    Public Const DefendantTempMaintAmt As String = "DefendantTempMaintAmt"

    Public Const LineXValue As String = "LXValue"
    Public Const LineYValue As String = "LYValue"
    Public Const LineZValue As String = "LZValue"

    Public Const PowertyLevelYr As String = "PLYr"
    Public Const PowertyLevelAmt As String = "PLAmt"
    ''' <summary>
    ''' Holds the same text as SSRAmt above, so the two constants are interchangeable in any
    ''' comparison.
    ''' </summary>
    Public Const SelfSupReserveAmt As String = "SSRAmt"
    Public Const Comments As String = "Comments"

    Public Const Amt As String = "Amt"
    Public Const Desc As String = "Desc"


    ''' <summary>
    ''' FinExp is the other four-segment object: GetFieldData passes both sub-object names to
    ''' FinancesExpense. FinInc passes only the first to FinancesIncome.
    ''' </summary>
    Public Const FinExp As String = "FinExp"
    Public Const Rent As String = "Rent"
    Public Const Housing As String = "Housing"
    Public Const Mort As String = "Mort"
    Public Const RETax As String = "RETax"
    Public Const RETaxes As String = "RETaxes"
    Public Const CondoCharges As String = "Condo"
    Public Const CoOp As String = "CoOp"
    Public Const Other As String = "Other"
    Public Const Other1 As String = "Other1"
    Public Const chkDisplayAsWeekly As String = "chkDisplayAsWeekly"
    Public Const chkDisplayAsMonthly As String = "chkDisplayAsMonthly"

    Public Const NumOfDependentsUnder21 As String = "NumOfDependentsUnder21"
    Public Const Children As String = "Children"
    Public Const NumChildren As String = "NumChildren"
    Public Const CHK_ChildrenInMarriage As String = "chkChildrenInMarriage"
    Public Const MinorChildCnt As String = "MinorChildCnt"
    Public Const PChildrenCnt As String = "PChildrenCnt"
    Public Const DChildrenCnt As String = "DChildrenCnt"
    Public Const ChlidOrChildren As String = "Child(ren)"
    Public Const VChildrenName As String = "VChildrenName"
    Public Const HChildrenName As String = "HChildrenName"
    Public Const NoOfChildrenWithHusband_ThisRel As String = "NoOfChildrenWithHusband_ThisRel"
    Public Const NoOfChildrenWithWife_ThisRel As String = "NoOfChildrenWithWife_ThisRel"
    Public Const NoOfChildrenWithBoth_ThisRel As String = "NoOfChildrenWithBoth_ThisRel"


    Public Const Util As String = "Util"
    Public Const Food As String = "Food"
    Public Const Clothing As String = "Clothing"
    Public Const Laundry As String = "Laundry"
    Public Const Fuel As String = "Fuel"
    Public Const Elec As String = "Elec"
    Public Const Tel As String = "Tel"
    Public Const Gas As String = "Gas"
    Public Const Water As String = "Water"
    Public Const O1 As String = "O1"
    Public Const O2 As String = "O2"
    Public Const Other2 As String = "Other2"
    Public Const Grocery As String = "Grocery"
    Public Const SchoolLunch As String = "SchoolLunch"
    Public Const LunchesAtWork As String = "LunchesAtWork"
    Public Const Liquor As String = "Liquor"
    Public Const HomeEnt As String = "HomeEnt"
    Public Const Husband As String = "Husband"
    Public Const Issues As String = "Issues"
    Public Const Dates As String = "Dates"
    Public Const Wife As String = "Wife"
    Public Const AtHome As String = "AtHome"
    Public Const DryClean As String = "DryClean"

    Public Const Status_P_D As String = "PorD"
    Public Const Status_H_W As String = "HorW"
    Public Const ClientPlDeStatus As String = "ClientPLorDE"
    Public Const PlaintiffIsMF As String = "PlaintiffIsMF"
    Public Const DefendantIsMF As String = "DefendantIsMF"

    Public Const Plaintiff_H_W As String = "PL_HorW"   'Husband or Wife
    Public Const Defendant_H_W As String = "DE_HorW"   'Husband or Wife

    Public Const PlaintiffIsCPNCP As String = "PlaintiffIsCPNCP"
    Public Const DefendantIsCPNCP As String = "DefendantIsCPNCP"

    Public Const PL_Status_C_NC As String = "PL_CorNC"
    Public Const DE_Status_C_NC As String = "DE_CorNC"

    Public Const CHK_PL_Is_Custodial As String = "chkPL_C"
    Public Const CHK_DE_Is_Custodial As String = "chkDE_C"
    Public Const chkPlaintiff As String = "chkPlaintiff"
    Public Const chkDefendant As String = "chkDefendant"
    Public Const chkHusband As String = "chkHusband"
    Public Const chkPL_H As String = "chkPL_H"
    Public Const chkDE_H As String = "chkDE_H"
    Public Const chkInsPro_PL As String = "chkIP_PL"

    Public Const ProviderAddress As String = "ProviderAddress"

    ''' <summary>
    ''' Same text "Ins" as the constant Ins further down.
    ''' </summary>
    Public Const Insurance As String = "Ins"
    Public Const Life As String = "Life"
    Public Const HomeOwner As String = "HomeOwner"
    Public Const Fire As String = "Fire"
    Public Const Umbrella As String = "Umbrella"
    Public Const Med As String = "Med"
    Public Const Dental As String = "Dental"
    Public Const Optical As String = "Opt"
    Public Const WorkComp As String = "WorkComp"
    Public Const Pharma As String = "Pharma"
    Public Const Hosp As String = "Hosp"
    Public Const UnReimb As String = "UnReimb"
    Public Const Maint As String = "Maint"
    Public Const Repairs As String = "Repairs"
    Public Const Furniture As String = "Furniture"
    Public Const CleaningSupplies As String = "CleaningSupplies"
    Public Const Appl As String = "Appl"
    Public Const Painting As String = "Painting"
    Public Const Gardening As String = "Gardening"
    Public Const SnowRemoval As String = "SnowRemoval"
    Public Const Sanitation As String = "Sanitation"
    Public Const Extermination As String = "Extermination"
    Public Const HH_Help As String = "HH-Help"
    Public Const Domestic As String = "Domestic"
    Public Const Babysitter As String = "Babysitter"
    Public Const Nurse As String = "Nurse"
    Public Const Veh1 As String = "Veh1"
    Public Const Veh2 As String = "Veh2"
    Public Const Payments As String = "Payments"
    Public Const CarWash As String = "CarWash"
    Public Const RegAndLicense As String = "RegAndLicense"
    Public Const ParkingAndTolls As String = "ParkingAndTolls"
    Public Const Auto As String = "Auto"
    Public Const Edu As String = "Edu"
    Public Const Nursery As String = "Nursery"
    Public Const Primary As String = "Primary"
    Public Const College As String = "College"
    Public Const PostGrad As String = "PostGrad"
    Public Const ReligiousInst As String = "ReligiousInst"
    Public Const SchoolTrans As String = "SchoolTrans"
    Public Const SchoolSuppl As String = "SchoolSuppl"
    Public Const Tutoring As String = "Tutoring"
    Public Const SchoolEvents As String = "SchoolEvents"
    Public Const Rec As String = "Rec"
    Public Const SummerCamp As String = "SummerCamp"
    Public Const Vacations As String = "Vacations"
    Public Const Movies As String = "Movies"
    Public Const Theatre As String = "Theatre"
    Public Const VideoRentals As String = "VideoRentals"
    Public Const TapesAndCDs As String = "TapesAndCDs"
    Public Const CableTV As String = "CableTV"
    Public Const Sports As String = "Sports"
    Public Const Dining As String = "Dining"
    Public Const Club As String = "Club"
    Public Const HealthClub As String = "HealthClub"
    Public Const SportingGoods As String = "SportingGoods"
    Public Const Hobbies As String = "Hobbies"
    Public Const Music As String = "Music"
    Public Const SportsLessons As String = "SportsLessons"
    Public Const BDayParties As String = "BDayParties"
    Public Const IncTax As String = "IncTax"
    Public Const Fed As String = "Fed"
    Public Const State As String = "State"
    Public Const City As String = "City"
    Public Const Zip As String = "Zip"
    Public Const Race As String = "Race"
    Public Const PlaceOfBirth As String = "PlaceOfBirth"
    Public Const Male As String = "Male"
    Public Const Female As String = "Female"
    Public Const SSAndMedicare As String = "SSAndMedicare"

    Public Const Misc As String = "Misc"
    Public Const Parlor As String = "Parlor"
    Public Const Cosmetics As String = "Cosmetics"
    Public Const Cigarettes As String = "Cigarettes"
    Public Const Books As String = "Books"
    Public Const ChildrensAllowance As String = "ChildrensAllowance"
    Public Const Gifts As String = "Gifts"
    Public Const Charity As String = "Charity"
    Public Const ReligiousDues As String = "ReligiousDues"
    Public Const SundaySchool As String = "SundaySchool"
    Public Const DiaperSvc As String = "DiaperSvc"
    Public Const UnionDues As String = "UnionDues"

    Public Const Commute As String = "Commute"
    Public Const PetExp As String = "PetExp"
    Public Const ChildSupportPayments As String = "ChildSupportPayments"
    Public Const AlimonyPayments As String = "AlimonyPayments"
    Public Const LoanPayments As String = "LoanPayments"
    Public Const UnReimbBusExp As String = "UnReimbBusExp"

    Public Const Other3 As String = "Other3"
    Public Const Other4 As String = "Other4"
    Public Const Other5 As String = "Other5"
    Public Const Other6 As String = "Other6"
    Public Const TotalExpenseAmt As String = "TotalExpenseAmt"

    Public Const Year As String = "Year"
    Public Const Make As String = "Make"
    Public Const BusinessUse As String = "BusinessUse"
    Public Const PersonalUse As String = "PersonalUse"

    Public Const FinInc As String = "FinInc"
    Public Const GI As String = "GI"
    Public Const Sal As String = "Sal"
    Public Const FedTax As String = "FedTax"
    Public Const NYStateTax As String = "NYStateTax"
    Public Const LocalTax As String = "LocalTax"
    Public Const SSTax As String = "SSTax"
    Public Const MedicareTax As String = "MedicareTax"
    Public Const OtherDed1 As String = "OtherDed1"
    Public Const OtherDed2 As String = "OtherDed2"
    Public Const OtherDed3 As String = "OtherDed3"
    Public Const YourSSN As String = "YourSSN"
    Public Const OtherDed1_Desc As String = "OtherDed1_Desc"
    Public Const OtherDed2_Desc As String = "OtherDed2_Desc"
    Public Const OtherDed3_Desc As String = "OtherDed3_Desc"
    Public Const AnnualAdjIncome As String = "AnnualAdjIncome"
    Public Const TotalBonus As String = "TotalBonus"
    Public Const TotalPartnership As String = "TotalPartnership"
    Public Const TotalDivAndInt As String = "TotalDivAndInt"
    Public Const REIncome As String = "REIncome"
    Public Const TrustIncome As String = "TrustIncome"
    Public Const PensionInc As String = "PensionInc"
    Public Const Awards As String = "Awards"
    Public Const Legacies As String = "Legacies"
    Public Const TotalIncFromOtherSrc As String = "TotalIncFromOtherSrc"
    Public Const TotalAnnualLessTaxPrefItems As String = "TotalAnnualLessTaxPrefItems"
    Public Const PublicAssistance As String = "PublicAssistance"
    Public Const TotalDisabilityBenefits As String = "TotalDisabilityBenefits"
    Public Const Other_Desc As String = "Other_Desc"
    Public Const TotalIncome As String = "TotalIncome"

    Public Const IncomeChangedOption As String = "IncomeChangedOption"

    Public Const EmployerTable As String = "EmployerTable"

    Public Const DependentsClaimedTable As String = "DependentsClaimedTable"
    Public Const OtherEmployedMemberTable As String = "OtherEmployedMemberTable"
    Public Const ChildrenTable As String = "ChildrenTable"

    Public Const InterestTaxApplnType As String = "InterestTaxApplnType"
    Public Const GiftsTaxApplnType As String = "GiftsTaxApplnType"
    Public Const CapGain As String = "CapGain"
    Public Const Depreciation As String = "Depreciation"
    Public Const StockOptions As String = "StockOptions"

    ''' <summary>
    ''' Statement tags, like Assets, Debts, AssetsDebts, MiscText, MiscNum and MiscDate tags, use
    ''' only their last segment in GetFieldData; middle segments are split off but not passed on.
    ''' </summary>
    Public Const Statement As String = "Statement"
    Public Const A_PresentOpt As String = "A_PresentOpt"
    Public Const A_PriorOpt As String = "A_PriorOpt"
    Public Const A_PresentAmt As String = "A_PresentAmt"
    Public Const A_PriorAmt As String = "A_PriorAmt"
    Public Const A_PresentPayPeriod As String = "A_PresentPayPeriod"
    Public Const A_PriorPayPeriod As String = "A_PriorPayPeriod"
    Public Const A_ExpensesFor As String = "A_ExpensesFor"
    Public Const A_PaymentOpt As String = "A_PaymentOpt"
    Public Const A_Arrears As String = "A_Arrears"
    Public Const A_ArrearsAmt As String = "A_ArrearsAmt"
    Public Const B_ChildSupportAmt As String = "B_ChildSupportAmt"
    Public Const B_ChildSupportPayPeriod As String = "B_ChildSupportPayPeriod"
    Public Const B_TotalForChildren As String = "B_TotalForChildren"
    Public Const C_SelfSupAmt As String = "C_SelfSupAmt"
    Public Const C_SelfSupPayPeriod As String = "C_SelfSupPayPeriod"
    Public Const D_DayOption As String = "D_DayOption"
    Public Const D_Desc As String = "D_Desc"
    Public Const DisbursementAmt As String = "DisbursementAmt"
    Public Const PaidAmt As String = "PaidAmt"
    Public Const CounselFeeDesc As String = "CounselFeeDesc"
    Public Const HasAgreement As String = "HasAgreement"

    Public Const AccountantFee_A_Amt As String = "AccountantFee_A_Amt"
    Public Const AccountantFee_A_Desc As String = "AccountantFee_A_Desc"
    Public Const AccountantFee_B_Amt As String = "AccountantFee_B_Amt"
    Public Const AccountantFee_B_Desc As String = "AccountantFee_B_Desc"
    Public Const AccountantFee_C_Desc As String = "AccountantFee_C_Desc"
    Public Const AccountantFee_D_Desc As String = "AccountantFee_D_Desc"

    Public Const OtherData As String = "OtherData"
    Public Const NumOfAttachedPages As String = "NumOfAttachedPages"
    Public Const AssetsTransferred As String = "AssetsTransferred"

    ''' <summary>
    ''' Both values contain a dot, so SplitFieldName reads each as a two-segment tag; for example,
    ''' this one gives object "WorksheetSummary" and field "Items".
    ''' </summary>
    Public Const WorksheetSummary_Items As String = "WorksheetSummary.Items"
    Public Const PartyDetails_Items As String = "PartyDetails.Items"

    Public Const AttorneySignDate As String = "AttorneySignDate"
    Public Const DeponentSignDate As String = "DeponentSignDate"

    Public Const ChildrenFromPrevMarriage_H As String = "ChildrenFromPrevMarriage_H"
    Public Const ChildrenFromPrevMarriage_W As String = "ChildrenFromPrevMarriage_W"
    Public Const MinorChildrenOfPriorMar_H As String = "MinorChildrenOfPriorMar_H"
    Public Const MinorChildrenOfPriorMar_W As String = "MinorChildrenOfPriorMar_W"
    Public Const OtherExpense As String = "OtherExpense"
    Public Const FLD As String = "Fld"

    ''' <summary>
    ''' Assets and Debts tags reach the Assets and Debts members of Manager_.AssetsDebts, while an
    ''' AssetsDebts tag reads that object's own indexer. All three pass the field name only.
    ''' </summary>
    Public Const Assets As String = "Assets"
    Public Const Debts As String = "Debts"
    Public Const AssetsDebts As String = "AssetsDebts"
    ''' <summary>
    ''' The only private constant. It is the object name GetFieldData matches for time totals, while
    ''' TimerLog further down holds the different text "TimeLog".
    ''' </summary>
    Private Const Timer As String = "Timer"

    ''' <summary>
    ''' Misc1 to Misc3 map to MiscParty1 to MiscParty3 with sub-object and field. MiscText, MiscNum
    ''' and MiscDate map to MiscTexts, MiscNumbers and MiscDates with the field only.
    ''' </summary>
    Public Const Misc1 As String = "Misc1"
    Public Const Misc2 As String = "Misc2"
    Public Const Misc3 As String = "Misc3"
    Public Const MiscText As String = "MiscText"
    Public Const MiscNum As String = "MiscNum"
    Public Const MiscDate As String = "MiscDate"

    Public Const CashTotal As String = "CashTotal"
    Public Const CheckingAcctsTotal As String = "CheckingAcctsTotal"
    Public Const SavingsAcctsTotal As String = "SavingsAcctsTotal"
    Public Const SecurityDepTotal As String = "SecurityDepTotal"
    Public Const OtherCashTotal As String = "OtherCashTotal"
    Public Const CashAccountsTotal As String = "CashAccountsTotal"
    Public Const StocksAndOptionsTotal As String = "StocksAndOptionsTotal"
    Public Const BondsAndMortTotal As String = "BondsAndMortTotal"
    Public Const BrokersMarginTotal As String = "BrokersMarginTotal"
    Public Const SecuritiesTotal As String = "SecuritiesTotal"
    Public Const AcctsReceivablesTotal As String = "AcctsReceivablesTotal"
    Public Const ValueOfBusIntTotal As String = "ValueOfBusIntTotal"
    Public Const CashSurrenderTotal As String = "CashSurrenderTotal"
    Public Const VehiclesTotal As String = "VehiclesTotal"

    ''' <summary>
    ''' From here to DateIncurred the values are readable phrases with spaces and capitals rather
    ''' than compact tag texts. Any comparison against them must match spacing and case exactly.
    ''' </summary>
    Public Const JointlyHeld As String = "Jointly Held"
    Public Const YourShare As String = "Your share"
    Public Const OtherShare As String = "Other share"
    Public Const Location As String = "Location"
    Public Const SourceOfFunds As String = "Source of funds"
    Public Const Amount As String = "Amount"
    Public Const FinancialInst As String = "Financial institution"
    Public Const AccountNumber As String = "Account number"
    Public Const TitleHolder As String = "Title holder"
    Public Const DateOpened As String = "Date opened"
    Public Const Balance As String = "Balance"
    Public Const TypeOfAccount As String = "Type of account"
    Public Const DateOfDeposit As String = "Date of deposit"
    Public Const TitleOwner As String = "Title owner"
    Public Const MaturityDate As String = "Maturity Date"
    Public Const DescriptionOfSecurity As String = "Description of security"
    Public Const DateOfAcquisition As String = "Date of acquisition"
    Public Const OriginalPriceOrValue As String = "Original price or value"
    Public Const SourceOfFundsToAcquire As String = "Source of funds to acquire"
    Public Const CurrentValue As String = "Current value"
    Public Const BrokerName As String = "Broker Name"
    Public Const OriginalValueOfAccount As String = "Original value of account"
    Public Const CreditBalance As String = "Credit Balance"
    Public Const DateAccountOpened As String = "Date account opened"
    Public Const BusinessName As String = "Business Name"
    Public Const TypeOfBusiness As String = "Type of business"
    Public Const CapContrib As String = "Your capital contribution"
    Public Const PercentOfInt As String = "Your percentage of interest"
    Public Const MethodOfValuation As String = "Method of valuation"
    Public Const CurrentNetWorthOfBusiness As String = "Current net worth of business"
    Public Const OtherRelevantInfo As String = "Other relevant information"
    ''' <summary>
    ''' The apostrophe here is the typographic character, whereas BrokersName below uses the plain
    ''' ASCII apostrophe, so text compared with these must use the matching character.
    ''' </summary>
    Public Const InsurersName As String = "Insurer’s Name"
    Public Const NameOfInsured As String = "Name of insured"
    Public Const PolicyNo As String = "Policy number"
    Public Const FaceAmountOfPolicy As String = "Face amount of policy"
    Public Const CurrentCashSurrenderValue As String = "Current cash surrender value"
    Public Const PolicyOwner As String = "Policy owner"
    Public Const Description As String = "Description"
    Public Const OriginalPrice As String = "Original price"
    Public Const Estimated As String = "(estimated)"
    Public Const CreditorName As String = "Creditor Name"
    Public Const Debtor As String = "Debtor"
    Public Const AmountOfOriginalDebt As String = "Amount of original debt"
    Public Const DateOfIncurringDebt As String = "Date of incurring debt"
    Public Const Purpose As String = "Purpose"
    Public Const MonthlyPayment As String = "Monthly payment"
    Public Const AmountOfCurrentDebt As String = "Amount of current debt"
    Public Const BrokersName As String = "Broker's Name"
    Public Const DateIncurred As String = "Date incurred"

    Public Const CashAsset As String = "CashAsset"
    Public Const CheckingAcctAsset As String = "CheckingAcctAsset"
    Public Const SavingsAcctAsset As String = "SavingsAcctAsset"
    Public Const SecurityDepAsset As String = "SecurityDepAsset"
    Public Const OtherCashTypeAsset As String = "OtherCashTypeAsset"
    Public Const SecurityBondsAsset As String = "SecurityBondsAsset"
    Public Const StocksAsset As String = "StocksAsset"
    Public Const BrokersMarginAsset As String = "BrokersMarginAsset"
    Public Const AcctsReceivableAsset As String = "AcctsReceivableAsset"
    Public Const ValueOfIntInBusinessAsset As String = "ValueOfIntInBusinessAsset"
    Public Const CashSurrenderValueAsset As String = "CashSurrenderValueAsset"
    Public Const VehiclesAsset As String = "VehiclesAsset"
    Public Const RealEstateAsset As String = "RealEstateAsset"

    Public Const VestedIntInTrustAsset As String = "VestedIntInTrustAsset"
    Public Const ContingentAsset As String = "ContingentAsset"
    Public Const HHoldFurnishingsAsset As String = "HHoldFurnishingsAsset"
    Public Const JewelryAsset As String = "JewelryAsset"
    Public Const OtherAsset As String = "OtherAsset"

    Public Const AccountsPayableDebts As String = "AccountsPayableDebts"
    Public Const NotesPayableDebts As String = "NotesPayableDebts"
    Public Const InstallmentAccountsPayableDebts As String = "InstallmentAccountsPayableDebts"
    Public Const BrokersMarginDebts As String = "BrokersMarginDebts"
    Public Const MortgageDebts As String = "MortgageDebts"
    Public Const MortgageeName As String = "Mortgagee Name"
    Public Const AddresOfPropMortgaged As String = "Address of property mortgaged"
    Public Const Mortgagors As String = "Mortgagor(s)"
    Public Const OriginalDebt As String = "Original debt"
    Public Const CurrentEquity As String = "Current equity"

    Public Const InterestPayableDebts As String = "InterestPayableDebts"
    Public Const TaxesPayableDebts As String = "TaxesPayableDebts"
    Public Const BorrowerName As String = "Borrower name"
    Public Const InsurerName As String = "Insurer Name"
    Public Const AmountOfLoan As String = "Amount of loan"
    Public Const LifeInsPolicyLoans As String = "LifeInsPolicyLoans"
    Public Const OtherLiabilities As String = "OtherLiabilities"

    Public Const TimerLog As String = "TimeLog"

    Public Const RealEstateTotal As String = "RealEstateTotal"
    Public Const VestedIntInTrustTotal As String = "VestedIntInTrustTotal"
    Public Const ContingentTotal As String = "ContingentTotal"
    Public Const FurnishingsTotal As String = "FurnishingsTotal"
    Public Const JewelryTotal As String = "JewelryTotal"
    Public Const OtherTotal As String = "OtherTotal"
    Public Const GrandTotal As String = "GrandTotal"
    Public Const NetWorth As String = "NetWorth"

    Public Const AccountsPayableTotal As String = "AccountsPayableTotal"
    Public Const NotesPayableTotal As String = "NotesPayableTotal"
    Public Const InstallmentAccountsPayableTotal As String = "InstallmentAccountsPayableTotal"
    Public Const MortPayableTotal As String = "MortPayableTotal"
    Public Const InterestPayableTotal As String = "InterestPayableTotal"
    Public Const TaxesPayableTotal As String = "TaxesPayableTotal"
    Public Const LifeInsLoansTotal As String = "LifeInsLoansTotal"
    Public Const OtherLiabilitiesTotal As String = "OtherLiabilitiesTotal"

    Public Const chkResOccupied_H As String = "chkResOccupied_H"
    Public Const chkResOccupied_W As String = "chkResOccupied_W"
    Public Const chkResOccupied_B As String = "chkResOccupied_B"

    ''' <summary>
    ''' CaseInfo and CI further down hold the same text "CI".
    ''' </summary>
    Public Const CaseInfo As String = "CI"
    Public Const Exp As String = "Exp"
    Public Const Inc As String = "Inc"
    Public Const Cruel As String = "Cruel"
    Public Const Abandonment As String = "Abandon"
    Public Const Prison As String = "Prison"
    Public Const Adultery As String = "Adultery"
    Public Const BeforeSep As String = "B4Sep"
    Public Const AfterSep As String = "AfterSep"
    Public Const Breakdown As String = "Breakdown"

    Public Const Divorce As String = "Divorce"
    Public Const Marriage As String = "Marriage"
    Public Const PriorDates As String = "PriorDates"
    Public Const BirthDate As String = "BirthDate"
    Public Const OtherBDate As String = "OtherBDate"
    Public Const Separation As String = "Separation"
    Public Const Complaint As String = "Complaint"
    Public Const SummonsFiled As String = "SummonsFile"
    Public Const SummonsServed As String = "SummonsSrvd"
    Public Const MarriagePlace As String = "MarriagePl"
    Public Const MarriageResOccupiedBy As String = "OccupiedBy"
    Public Const Mother As String = "Mother"
    Public Const Father As String = "Father"
    Public Const Both As String = "Both"
    Public Const Neither As String = "Neither"
    Public Const Plan As String = "Plan"
    Public Const Admin As String = "Admin"
    Public Const AdminAdd As String = "AdminAdd"
    Public Const ID As String = "ID"
    Public Const CovType As String = "CovType"
    Public Const InsProv As String = "InsProv"
    Public Const HusYes As String = "HusYes"
    Public Const HusNo As String = "HusNo"
    Public Const WifeYes As String = "WifeYes"
    Public Const WifeNo As String = "WifeNo"
    Public Const C1 As String = "C1"
    Public Const C2 As String = "C2"
    Public Const C3 As String = "C3"
    Public Const C4 As String = "C4"
    Public Const C5 As String = "C5"
    Public Const C6 As String = "C6"
    Public Const OC1 As String = "OC1"
    Public Const OC2 As String = "OC2"
    Public Const OC3 As String = "OC3"
    Public Const OC4 As String = "OC4"
    Public Const OC5 As String = "OC5"
    Public Const OC6 As String = "OC6"
    Public Const CI As String = "CI"
    Public Const YP As String = "YP"
    Public Const OP As String = "OP"
    Public Const YPYes As String = "YPYes"
    Public Const YPNo As String = "YPNo"
    Public Const OPYes As String = "OPYes"
    Public Const OPNo As String = "OPNo"
    Public Const Notes As String = "Notes"
    Public Const Cloth As String = "Cloth"
    Public Const Groce As String = "Groce"
    Public Const SLunc As String = "SLunc"
    Public Const WLunc As String = "WLunc"
    Public Const Liquo As String = "Liquo"
    Public Const Hus As String = "Hus"
    Public Const Ent As String = "Ent"
    Public Const Kids As String = "Kids"
    Public Const Ins As String = "Ins"
    Public Const H As String = "H"
    Public Const DC As String = "DC"
    Public Const HO As String = "HO"
    Public Const UmbPol As String = "UmbPol"
    Public Const Opt As String = "Opt"
    Public Const Disab As String = "Disab"
    Public Const WComp As String = "WComp"
    Public Const O3 As String = "O3"
    Public Const O4 As String = "O4"
    Public Const O5 As String = "O5"
    Public Const O6 As String = "O6"
    Public Const O1Notes As String = "O1Notes"
    Public Const O2Notes As String = "O2Notes"
    Public Const O3Notes As String = "O3Notes"
    Public Const UnReim As String = "UnReim"
    Public Const Den As String = "Den"
    Public Const Hos As String = "Hos"
    Public Const Pha As String = "Pha"
    Public Const Rep As String = "Rep"
    Public Const Furn As String = "Furn"
    Public Const CSup As String = "CSup"
    Public Const Paint As String = "Pint"
    Public Const Sani As String = "Sani"
    Public Const Gden As String = "Gden"
    Public Const Snow As String = "Snow"
    Public Const Ext As String = "Ext"
    Public Const Help As String = "Help"
    Public Const Baby As String = "Baby"
    Public Const Maid As String = "Maid"
    Public Const Pmt As String = "Pmt"
    Public Const Wash As String = "Wash"
    Public Const Reg As String = "Reg"
    Public Const Toll As String = "Toll"
    Public Const PreSch As String = "PreSch"
    Public Const PriSec As String = "PriSec"
    Public Const Col As String = "Col"
    Public Const Post As String = "Post"
    Public Const RelIns As String = "RelIns"
    Public Const Trans As String = "Trans"
    Public Const Tutor As String = "Tutor"
    Public Const Events As String = "Events"
    Public Const Camp As String = "Camp"
    Public Const Hols As String = "Hols"
    Public Const Ballet As String = "Ballet"
    Public Const Video As String = "Video"
    Public Const Tapes As String = "Tapes"
    Public Const Cable As String = "Cable"
    Public Const HClub As String = "HClub"
    Public Const Goods As String = "Goods"
    Public Const Hobby As String = "Hobby"
    Public Const Lesson As String = "Lesson"
    Public Const Party As String = "Party"
    Public Const St As String = "St"
    Public Const Cit As String = "Cit"
    Public Const SS As String = "SS"
    Public Const Parlo As String = "Parlo"
    Public Const Drugs As String = "Drugs"
    Public Const Cig As String = "Cig"
    Public Const Allow As String = "Allow"
    Public Const Dues As String = "Dues"
    Public Const Contr As String = "Contr"
    Public Const Sun As String = "Sun"
    Public Const Diapr As String = "Diapr"
    Public Const UDues As String = "UDues"
    Public Const Comm As String = "Comm"
    Public Const Vet As String = "Vet"
    Public Const Sup As String = "Sup"
    Public Const Ali As String = "Ali"
    Public Const Loan As String = "Loan"
    Public Const BusEx As String = "BusEx"
    Public Const Num As String = "Num"
    Public Const PersUsePer As String = "PersUsePer"
    Public Const BusUsePer As String = "BusUsePer"
    Public Const MarCity As String = "MarCity"
    Public Const MarState As String = "MarSt"
    Public Const MarZip As String = "MarZip"
    Public Const MarCounty As String = "MarCounty"
    Public Const NYTax As String = "NYTax"
    Public Const Ded As String = "Ded"
    Public Const SocSec As String = "SocSec"
    Public Const Medicare As String = "Medicare"
    Public Const Bonus As String = "Bonus"
    Public Const Partnership As String = "Partnership"
    Public Const Dividends As String = "Dividends"
    Public Const RealEstate As String = "RealEstate"
    Public Const Trust As String = "Trust"
    Public Const Pension As String = "Pension"
    Public Const OtherInc As String = "OtherInc"
    Public Const LongTerm As String = "LongTerm"
    Public Const SocialSec As String = "SocialSec"
    Public Const Unemp As String = "Unemp"
    Public Const PubAssistance As String = "PubAssistance"
    Public Const PayPeriod As String = "PayPeriod"
    Public Const Commissions As String = "Commissions"
    Public Const Fringe As String = "Fringe"
    Public Const Royalties As String = "Royalties"
    Public Const SaleOfAssets As String = "SaleOfAssets"
    Public Const Interest As String = "Interest"
    Public Const Alimony As String = "Alimony"
    Public Const AnyOtherWage As String = "AnyOtherWage"
    Public Const Weekly As String = "Weekly"
    Public Const BiWeekly As String = "Bi-weekly"
    Public Const Monthly As String = "Monthly"
    Public Const SemiMonthly As String = "Semi-monthly"
    Public Const Quarterly As String = "Quarterly"
    Public Const Annually As String = "Annually"
    Public Const Wage As String = "Wage"
    Public Const Overtime As String = "Overtim"
    Public Const PayPer As String = "PayPer"
    Public Const Dep As String = "Dep"
    Public Const EmpMem As String = "EmpMem"
    Public Const NameAdd As String = "NameAdd"
    Public Const Dep1 As String = "Dep1"
    Public Const Dep2 As String = "Dep2"
    Public Const Dep3 As String = "Dep3"
    Public Const Dep4 As String = "Dep4"
    Public Const Exempt As String = "Exempt"
    Public Const Cash1 As String = "Cash1"
    Public Const Owner As String = "Owner"
    Public Const Asset As String = "Asset"
    Public Const Loc As String = "Loc"
    Public Const OShare As String = "OShare"
    Public Const YShare As String = "YShare"
    Public Const Source As String = "Source"
    Public Const AcctNo As String = "AcctNo"
    Public Const AcctType As String = "AcctType"
    Public Const CreditBal As String = "CreditBal"
    Public Const MatDate As String = "MatDate"
    Public Const DateOpen As String = "Date"
    Public Const OPrice As String = "OPrice"
    Public Const Method As String = "Method"
    Public Const OtherRel As String = "OtherRel"
    Public Const BusType As String = "BusType"
    Public Const YCapCont As String = "YCapCont"
    Public Const YPerInt As String = "YPerInt"
    Public Const Taxable As String = "Taxable"
    Public Const NonTaxable As String = "NonTaxable"
    Public Const Mixed As String = "Mixed"
    Public Const DivAndInt As String = "DivAndInt"
    Public Const InsName As String = "InsName"
    Public Const OwnersName As String = "OwnersName"
    Public Const PropAddress As String = "PropAdd"
    Public Const AssetTrans As String = "AssetTrans"
    Public Const CurEquity As String = "CurEquity"
    Public Const CA1 As String = "CA1"
    Public Const CA2 As String = "CA2"
    Public Const SA1 As String = "SA1"
    Public Const SA2 As String = "SA2"
    Public Const SD1 As String = "SD1"
    Public Const SD2 As String = "SD2"
    Public Const SD3 As String = "SD3"
    Public Const Sec1 As String = "Sec1"
    Public Const Sec2 As String = "Sec2"
    Public Const Sec3 As String = "Sec3"
    Public Const SOC1 As String = "SOC1"
    Public Const SOC2 As String = "SOC2"
    Public Const SOC3 As String = "SOC3"
    Public Const BMA1 As String = "BMA1"
    Public Const BMA2 As String = "BMA2"
    Public Const AR1 As String = "AR1"
    Public Const AR2 As String = "AR2"
    Public Const VInt1 As String = "VInt1"
    Public Const LI1 As String = "LI1"
    Public Const LI2 As String = "LI2"
    Public Const CI1 As String = "CI1"
    Public Const CI2 As String = "CI2"
    Public Const CI3 As String = "CI3"
    Public Const HF1 As String = "HF1"
    Public Const HF2 As String = "HF2"
    Public Const HF3 As String = "HF3"
    Public Const Art1 As String = "Art1"
    Public Const Art2 As String = "Art2"
    Public Const Art3 As String = "Art3"
    Public Const RE1 As String = "RE1"
    Public Const RE2 As String = "RE2"
    Public Const VIT1 As String = "VIT1"
    Public Const Oth1 As String = "Oth1"
    Public Const Oth2 As String = "Oth2"
    Public Const Oth3 As String = "Oth3"
    Public Const Oth4 As String = "Oth4"
    Public Const Oth5 As String = "Oth5"
    Public Const AP1 As String = "AP1"
    Public Const AP2 As String = "AP2"
    Public Const AP3 As String = "AP3"
    Public Const NP1 As String = "NP1"
    Public Const NP2 As String = "NP2"
    Public Const IAP1 As String = "IAP1"
    Public Const IAP2 As String = "IAP2"
    Public Const MP1 As String = "MP1"
    Public Const MP2 As String = "MP2"
    Public Const IP1 As String = "IP1"
    Public Const IP2 As String = "IP2"
    Public Const TP1 As String = "TP1"
    Public Const LIP1 As String = "LIP1"
    Public Const AT1 As String = "AT1"
    Public Const AT2 As String = "AT2"
    Public Const AT3 As String = "AT3"
    Public Const AT4 As String = "AT4"
    Public Const AT5 As String = "AT5"
    Public Const TDate As String = "TDate"
    Public Const Whom As String = "Whom"
    Public Const Value As String = "Value"
    Public Const Joint As String = "Joint"


    ''' <summary>
    ''' The CaseManager passed in becomes Manager_, so a lookup on an instance built with Nothing
    ''' fails with NullReferenceException once it reaches the manager. The flags start False, so
    ''' IsAnyPrintValueSelected is False until a setter turns one on.
    ''' </summary>
    Public Sub New(ByVal parent As CaseManager)
        Manager_ = parent
    End Sub

    ''' <summary>
    ''' Returns only the field segment as chosen by SplitFieldName: "CSWS.YP.chkWorking" gives
    ''' "chkWorking", a single word comes back unchanged, and a tag of five or more segments comes
    ''' back whole. The object and sub-object outputs are discarded.
    ''' </summary>
    Private ReadOnly Property GetFieldName(ByVal FullFieldName As String, ByVal separator() As Char) As String
        Get
            Dim ObjName As String = ""
            Dim SubObjName1 As String = ""
            Dim SubObjName2 As String = ""
            Dim FldName As String = ""
            SplitFieldName(FullFieldName, separator, ObjName, SubObjName1, SubObjName2, FldName)
            Return FldName
        End Get
    End Property


    ''' <summary>
    ''' Fills up to four outputs from a tag split on the given separators, chosen by segment count.
    ''' Four segments give object, two sub-objects and field; three give object, first sub-object
    ''' and field; two give object and field. Outputs that are not assigned keep the caller's
    ''' values, which every caller here sets to empty strings.
    ''' </summary>
    Private Sub SplitFieldName(ByVal FullFieldName As String, ByVal separator() As Char, ByRef ObjName As String, ByRef SubObjName1 As String, ByRef SubObjName2 As String, ByRef FldName As String)
        Dim Array As String()
        ' String.Split keeps empty segments. "CIS..FileNum" therefore has three parts with an
        ' empty sub-object, and "CIS." has two parts with an empty field name.
        Array = FullFieldName.Split(separator)
        ' Exactly four segments is the most a tag may have and still be split into named parts.
        If Array.Length = 4 Then
            ObjName = Array(0)
            SubObjName1 = Array(1)
            SubObjName2 = Array(2)
            FldName = Array(3)
        ElseIf Array.Length = 3 Then
            ObjName = Array(0)
            SubObjName1 = Array(1)
            FldName = Array(2)
        ElseIf Array.Length = 2 Then
            ObjName = Array(0)
            FldName = Array(1)
        Else
            ' One segment, or five or more, lands here. The whole text becomes the field and the
            ' object name stays as passed in, which makes the blank-object check in GetFieldData
            ' throw.
            FldName = FullFieldName
        End If
    End Sub

    ''' <summary>
    ''' Setting True when the flag was False first clears all six flags and then sets this one, so
    ''' it ends as the only flag set. Setting False clears just this flag, and assigning the current
    ''' value does nothing.
    ''' </summary>
    Public Property ChildSupportWS() As Boolean
        Get
            Return ChildSupportWS_
        End Get
        Set(ByVal Value As Boolean)
            ' Because of this change test, a repeated True does not clear anything: with
            ' ChildSupportWS True and then WSSummary set True, setting ChildSupportWS True again
            ' leaves WSSummary True.
            If Not ChildSupportWS_ = Value Then
                If Value Then
                    ' The clearing must come before the assignment below. ClearAllSelectedValues
                    ' also resets ChildSupportWS_, so in the other order the new True would be
                    ' wiped.
                    ClearAllSelectedValues()
                End If
                ChildSupportWS_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same clear-then-set rule. For example, with StatementOfNetWorth True, setting
    ''' TempMaintWkSheet True leaves TempMaintWkSheet True and StatementOfNetWorth False.
    ''' </summary>
    Public Property TempMaintWkSheet() As Boolean
        Get
            Return TempMaintWkSheet_
        End Get
        Set(ByVal Value As Boolean)
            If Not TempMaintWkSheet_ = Value Then
                If Value Then ClearAllSelectedValues()
                TempMaintWkSheet_ = Value
            End If
        End Set
    End Property

    Public Property TempMaintWkSheetInstruction() As Boolean
        Get
            Return TempMaintWkSheetInstruction_
        End Get
        Set(ByVal Value As Boolean)
            If Not TempMaintWkSheetInstruction_ = Value Then
                If Value Then ClearAllSelectedValues()
                TempMaintWkSheetInstruction_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same clear-then-set rule; turning this on also resets WSSummary, since the clear covers all
    ''' six flags.
    ''' </summary>
    Public Property StatementOfNetWorth() As Boolean
        Get
            Return StatementOfNetWorth_
        End Get
        Set(ByVal Value As Boolean)
            If Not StatementOfNetWorth_ = Value Then
                If Value Then ClearAllSelectedValues()
                StatementOfNetWorth_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other setters, this one never calls ClearAllSelectedValues, so WSSummary can be
    ''' True alongside another flag. Turning any other flag on later resets it, and
    ''' IsAnyPrintValueSelected does not count it.
    ''' </summary>
    Public Property WSSummary() As Boolean
        Get
            Return WSSummary_
        End Get
        Set(ByVal Value As Boolean)
            If Not WSSummary_ = Value Then
                WSSummary_ = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the clear-then-set rule. This flag is separate from the Timer object name that
    ''' GetFieldData matches.
    ''' </summary>
    Public Property TimeLog() As Boolean
        Get
            Return TimeLog_
        End Get
        Set(ByVal Value As Boolean)
            If Not TimeLog_ = Value Then
                If Value Then ClearAllSelectedValues()
                TimeLog_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' True when any of the five flags other than WSSummary_ is set; with only WSSummary True it
    ''' returns False.
    ''' </summary>
    Public ReadOnly Property IsAnyPrintValueSelected() As Boolean
        Get
            Dim Selected As Boolean = False
            Selected = ChildSupportWS_ Or TempMaintWkSheet_ Or _
                        TempMaintWkSheetInstruction_ Or StatementOfNetWorth_ Or _
                        TimeLog_
            Return Selected
        End Get
    End Property

    ''' <summary>
    ''' Resets all six flags, WSSummary_ included. The setters call it only on a change to True, and
    ''' always before storing the new value.
    ''' </summary>
    Private Sub ClearAllSelectedValues()
        TempMaintWkSheet_ = False
        TempMaintWkSheetInstruction_ = False
        StatementOfNetWorth_ = False
        ChildSupportWS_ = False
        WSSummary_ = False
        TimeLog_ = False
    End Sub

    ''' <summary>
    ''' Resolves a dotted tag to text: it splits on periods, rejects a blank object segment, sends
    ''' EN field tags to the end notes, and otherwise dispatches through the four-argument overload.
    ''' For example, "GenInfo.YP.Name" splits into object GenInfo, sub-object YP and field Name, and
    ''' reaches Manager_.GeneralInfoBO("YP", "Name").
    ''' </summary>
    Public ReadOnly Property GetFieldData(ByVal FullFieldName As String) As String
        Get
            Dim ObjName As String = ""
            Dim SubObjName1 As String = ""
            Dim SubObjName2 As String = ""
            Dim FldName As String = ""

            ' A one-element array holding the period, in the Char array form that SplitFieldName
            ' passes to String.Split.
            Dim separator() As Char = New Char(0) {"."c}
            SplitFieldName(FullFieldName, separator, ObjName, SubObjName1, SubObjName2, FldName)

            ' Rejects single-segment tags such as "FileNum" and tags with five or more segments,
            ' both of which leave the object name empty. A leading dot, as in ".FileNum", also
            ' gives an empty object and fails here.
            If ObjName.Trim().Length = 0 Then Throw New Exception(FullFieldName & " is not valid.")
            ' The full original tag, not the split parts, is passed on, so "CIS.EN" and
            ' "GenInfo.YP.EN" reach the end-notes lookup with different keys.
            If FldName = EN Then
                Return Manager_.EndNotes.GetIndexValue(FullFieldName)
            End If
            ' Only tags with a non-blank object and a field other than EN get this far; the
            ' overload below decides which accessor answers.
            Return GetFieldData(ObjName, SubObjName1, SubObjName2, FldName)
        End Get
    End Property

    ''' <summary>
    ''' Maps the object name to one CaseManager accessor and passes on only the parts that accessor
    ''' takes. A name without a branch, or a branch whose accessor yields Nothing, ends in the
    ''' invalid-tag exception, so an empty string is a valid result but Nothing never is.
    ''' </summary>
    Protected ReadOnly Property GetFieldData(ByVal ObjectName As String, ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim FieldValue As Object = Nothing
            ' Inside the With block, Manager_ and a leading dot name the same object, and the
            ' branches use either form.
            With Manager_
                Select Case ObjectName
                    Case CIS
                        ' CIS reads the manager's default indexer with the field name alone, and
                        ' any sub-object segments in the tag are dropped.
                        FieldValue = Manager_(FieldName)
                    Case GenInfo
                        FieldValue = Manager_.GeneralInfoBO(SubObjName1, FieldName)
                    Case Attorney, YourFirm
                        FieldValue = Manager_.AttorneyInfoBO(SubObjName1, FieldName)
                    Case OtherAtt
                        FieldValue = .OtherAttorneyBO(SubObjName1, FieldName)
                    Case Print.CourtInfo
                        FieldValue = .CourtInfoBO(SubObjName1, FieldName)
                    Case Print.CaseChildren
                        FieldValue = .ChildrenBO(SubObjName1, FieldName)
                    Case Print.SpousalWS
                        ' GetDefaultWorkSheet is called afresh in each of these three branches,
                        ' and all three read only the default worksheet. The worksheet's own
                        ' default indexer takes both sub-object names and the field.
                        FieldValue = Manager_.SpousalWorksheets.WorksheetsList.GetDefaultWorkSheet()(SubObjName1, SubObjName2, FieldName)
                    Case Print.SpousalSup
                        FieldValue = Manager_.SpousalWorksheets.WorksheetsList.GetDefaultWorkSheet().SpousalSupportBO(SubObjName1, SubObjName2, FieldName)
                    Case Print.ChildSupWS
                        FieldValue = Manager_.SpousalWorksheets.WorksheetsList.GetDefaultWorkSheet().ChildSupportBO(SubObjName1, SubObjName2, FieldName)
                    Case Print.FinBasicInfo
                        FieldValue = Manager_.FinancesBasicInfo(SubObjName1, FieldName)
                    Case Print.WifeInfo
                        FieldValue = Manager_.WifeInfoBO(SubObjName1, FieldName)
                    Case Print.HusbandInfo
                        FieldValue = Manager_.HusbandInfoBO(SubObjName1, FieldName)
                    Case Print.FinExp
                        FieldValue = Manager_.FinancesExpense(SubObjName1, SubObjName2, FieldName)
                    Case Print.FinInc
                        FieldValue = Manager_.FinancesIncome(SubObjName1, FieldName)
                    Case Print.Children
                        FieldValue = Manager_.ChildrenBO(FieldName)
                    Case Print.Statement
                        FieldValue = Manager_.FinancesStatements(FieldName)
                    Case Print.Assets
                        FieldValue = Manager_.AssetsDebts.Assets(FieldName)
                    Case Print.Debts
                        FieldValue = Manager_.AssetsDebts.Debts(FieldName)
                    Case Print.AssetsDebts
                        FieldValue = Manager_.AssetsDebts(FieldName)
                    Case Print.Timer
                        ' Only "Total" sets a value, formatted with two fixed decimals, so 3.5
                        ' becomes "3.50" and 0 becomes "0.00". Any other field leaves FieldValue
                        ' Nothing and triggers the exception below.
                        If FieldName = Print.Total Then _
                            FieldValue = Format(.TimerBO.TotalTimeSpent, "0.00")
                    Case Print.Misc1
                        FieldValue = .MiscParty1(SubObjName1, FieldName)
                    Case Print.Misc2
                        FieldValue = .MiscParty2(SubObjName1, FieldName)
                    Case Print.Misc3
                        FieldValue = .MiscParty3(SubObjName1, FieldName)
                    Case Print.MiscText
                        FieldValue = .MiscTexts(FieldName)
                    Case Print.MiscNum
                        FieldValue = .MiscNumbers(FieldName)
                    Case Print.MiscDate
                        FieldValue = .MiscDates(FieldName)
                End Select
            End With
            ' Reached with Nothing for an unmatched object, for the Timer branch with another
            ' field, or for an accessor that returns Nothing. The message joins object and field
            ' with a dot and leaves out the sub-objects.
            If FieldValue Is Nothing Then
                Throw New Exception(ObjectName & "." & FieldName & InValidFieldTag)
            End If
            ' CType converts a non-string result to String using Visual Basic conversion rules, so
            ' a returned number comes back as its text.
            Return CType(FieldValue, String)
        End Get
    End Property

    ''' <summary>
    ''' Joins the three parts with single spaces, skipping any part that is blank after trimming:
    ''' ("Ann", "", "Lee") gives "Ann Lee" and ("", "B", "Cole") gives "B Cole". Parts are appended
    ''' untrimmed, and MiddleName and LastName must not be Nothing because Trim is called on them.
    ''' </summary>
    Public ReadOnly Property GetFullName(ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String) As String
        Get
            ' FirstName is taken as it is, so a whitespace-only first name survives as leading
            ' spaces ahead of the next part.
            Dim FullName As String = ""
            FullName = FirstName
            If MiddleName.Trim().Length > 0 Then
                ' A separator is added only when something non-blank already comes before it,
                ' which keeps a missing first name from producing a leading space.
                If FullName.Trim().Length > 0 Then FullName += " "
                FullName += MiddleName
            End If
            If LastName.Trim().Length > 0 Then
                If FullName.Trim().Length > 0 Then FullName += " "
                FullName += LastName
            End If
            Return FullName
        End Get
    End Property

    ''' <summary>
    ''' Builds a street block and a city/state/ZIP block and joins them, choosing ", " or a line
    ''' break from CombinedType. For example, ("12 Main St", "Apt 4", "Albany", "NY", "122071234",
    ''' HorizontalAddress) gives "12 Main St, Apt 4, Albany, NY 12207-1234". All five strings must
    ''' be non-Nothing since each is trimmed, and the City, State and Zip parameters hide the class
    ''' constants of those names here.
    ''' </summary>
    Public Function GetFullAddress(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal CombinedType As AddressCombinedType) As String
        Dim FullAddress As String = ""
        FullAddress = Address1.Trim
        If Address2.Trim.Length > 0 Then
            If FullAddress.Trim().Length > 0 Then
                ' Between the two street lines, both horizontal kinds use a comma and every other
                ' kind uses a line break.
                Select Case CombinedType
                    Case AddressCombinedType.HorizontalAddress, AddressCombinedType.HorizontolAddressWithName
                        FullAddress += ", "
                    Case Else
                        FullAddress += ControlChars.CrLf
                End Select

            End If
            FullAddress += Address2.Trim()
        End If

        ' Builds the city block. "Albany" and "NY" give "Albany, NY"; a ZIP follows the state
        ' after one space, or the city after a comma when there is no state, so ("Albany", "",
        ' "12207") gives "Albany, 12207".
        Dim ConsolidateCityStZip As String = ""
        ConsolidateCityStZip = City.Trim
        If State.Trim.Length > 0 Then
            If City.Trim.Length > 0 Then ConsolidateCityStZip += ", "
            ConsolidateCityStZip += State.Trim
        End If
        If Zip.Trim.Length > 0 Then
            If State.Trim.Length > 0 Then
                ConsolidateCityStZip += " "
            ElseIf City.Trim.Length > 0 Then
                ConsolidateCityStZip += ", "
            End If
            ' GetFormattedZip has no As clause and so returns Object; the &= operator turns it
            ' back into text.
            ConsolidateCityStZip &= GetFormattedZip(Zip)
        End If

        Dim Result As String = ""
        If FullAddress.Trim().Length > 0 Then
            Result = FullAddress
        End If
        ' When only the city block is present, the result is that block alone; when only the
        ' street block is present, Result keeps the value set just above.
        If ConsolidateCityStZip.Trim().Length > 0 Then
            If FullAddress.Trim().Length > 0 Then
                ' Only HorizontalAddress puts a comma before the city block.
                ' HorizontolAddressWithName falls to Case Else and starts the city block on a new
                ' line, unlike its comma between the street lines.
                Select Case CombinedType
                    Case AddressCombinedType.HorizontalAddress
                        FullAddress = FullAddress.Trim + ", "
                    Case Else
                        FullAddress = FullAddress.Trim + ControlChars.CrLf
                End Select
            End If
            Result = FullAddress + ConsolidateCityStZip
        End If
        ' Empty when every part is blank.
        Return Result
    End Function

    ''' <summary>
    ''' Inserts a hyphen after the fifth character when the trimmed ZIP is longer than five
    ''' characters and has no hyphen there: "122071234" gives "12207-1234", while "12207" and
    ''' "12207-1234" come back only trimmed. With no As clause the function returns Object, and a
    ''' Nothing argument fails at the Trim call.
    ''' </summary>
    Friend Function GetFormattedZip(ByVal strZip As String)
        Dim ZipCodeLength As Integer = 5
        Dim FormattedZip As String = strZip
        strZip = strZip.Trim
        ' AndAlso keeps Chars(5) from being read on ZIPs of five characters or fewer, where that
        ' index would be out of range.
        If strZip.Length > ZipCodeLength AndAlso strZip.Chars(ZipCodeLength) <> "-"c Then
            Dim sZip As String = strZip.Substring(0, ZipCodeLength)
            Dim LengthOfRemainingZip As Integer
            LengthOfRemainingZip = strZip.Trim.Length - ZipCodeLength
            ' The remainder is everything after the fifth character with no length limit, so the
            ' seven-character "1220712" becomes "12207-12".
            sZip = sZip & "-" + strZip.Substring(ZipCodeLength, LengthOfRemainingZip)
            FormattedZip = sZip.Trim
        Else
            FormattedZip = strZip.Trim
        End If
        Return FormattedZip
    End Function

    ''' <summary>
    ''' Public entry that fixes the separator to a period and delegates the test to the private
    ''' overload.
    ''' </summary>
    Public Function IsCheckBoxField(ByVal FullFieldName As String) As Boolean
        Dim separator() As Char = New Char(0) {"."c}
        Return IsCheckBoxField(FullFieldName, separator)
    End Function

    Private Function IsCheckBoxField(ByVal FullFieldName As String, ByVal separator() As Char) As Boolean
        Dim IsCheckBox As Boolean = False
        Dim FldName As String
        FldName = GetFieldName(FullFieldName, separator)
        ' A case-sensitive prefix test on the last segment only. "CSWS.YP.chkWorking" gives True,
        ' while "chkX.Name" and "CSWS.YP.ChkWorking" give False.
        IsCheckBox = FldName.StartsWith("chk")
        Return IsCheckBox
    End Function

    ''' <summary>
    ''' Maps a text value to one of two characters: "T" when it converts to True, and "£" otherwise,
    ''' including "False", empty text and text that cannot be converted.
    ''' </summary>
    Public ReadOnly Property GetCheckBoxCharacter(ByVal FieldValue As String) As String
        Get
            Dim CheckBoxCharacter As String = "£"
            Try
                ' The Visual Basic String-to-Boolean conversion accepts "True" and "False" in any
                ' case, and also numeric text where any non-zero number is True, so "1" gives "T".
                ' Other text throws, and the empty Catch keeps the default character.
                If CType(FieldValue, Boolean) Then CheckBoxCharacter = "T"
            Catch ex As Exception

            End Try
            Return CheckBoxCharacter
        End Get
    End Property

    ''' <summary>
    ''' Renders an amount as whole dollars with MONEY_FORMAT_SIGN, and returns "" for DBNull,
    ''' Nothing or empty text. For example, "1234" gives "$1,234" and -50 gives "($-50)".
    ''' </summary>
    Public Function GetPrintAmount(ByVal objAmount As Object) As String
        ' DBNull has to be tested first, because the String conversion on the next line would not
        ' accept it.
        If objAmount Is System.DBNull.Value Then Return ""
        ' CType to String yields Nothing for a Nothing argument, so Nothing also returns "" here,
        ' while a number passes this check as its text.
        If String.IsNullOrEmpty(CType(objAmount, String)) Then Return ""
        ' Converting to Integer rounds fractions to the nearest whole number, with halves going to
        ' the even neighbour, so "1234.5" prints "$1,234" and "1235.5" prints "$1,236".
        ' Non-numeric text throws InvalidCastException, and values outside the Integer range throw
        ' OverflowException.
        Return Format(CType(objAmount, Integer), MONEY_FORMAT_SIGN)
    End Function

End Class  '   end of class Print
