
''' <summary>
''' Resolves dotted print tags to text values taken from the case manager's business objects, and
''' offers formatting helpers for amounts, SSNs, names, ages and county names. A tag is split on
''' periods by SplitFieldName into an object part, up to two sub-object parts and a field name.
''' GetFieldData(String) routes end-note tags to the end-notes object and hands every other tag to
''' the four-argument GetFieldData, which picks the business object by the object part and throws
''' when nothing comes back. The string constants are the tokens that this routing and the check-box
''' test compare against. A separate set of Boolean flags records which print sections are chosen,
''' and switching ChildSupportWS on clears the others.
''' </summary>
Public Class Print
    ''' <summary>
    ''' Case manager given to the constructor; every data lookup, the end-notes lookup and the
    ''' statement date used by CalCaluteAge go through it, so it must be set before any of those
    ''' members is used.
    ''' </summary>
    Protected Manager_ As CaseManager

#Region " Constants "
    ''' <summary>
    ''' Format patterns for VB Format: the part before the semicolon formats positive and zero
    ''' values, the part after it negative values; for example 1234 with MONEY_FORMAT_SIGN prints as
    ''' "$1,234".
    ''' </summary>
    Public Const MONEY_FORMAT_SIGN As String = "$#,##0;($-#,##0)"
    ''' <summary>
    ''' Each 0 is a forced digit, so the number is zero-padded to nine digits and hyphenated:
    ''' 123456789 gives "123-45-6789" and 12345 gives "000-01-2345".
    ''' </summary>
    Public Const SSN_FORMAT As String = "000-00-0000;(000-00-0000)"
    ''' <summary>
    ''' Same grouping as the money pattern without the currency sign, so 1234 prints as "1,234".
    ''' </summary>
    Public Const AMOUNT_FORMAT_SIGN As String = "#,##0;(-#,##0)"

    Public Const Unknown As String = "Unknown"
    Public Const TBD As String = "TBD"
    Public Const FullName As String = "FullName"
    Public Const DOB As String = "DOB"
    Public Const Age As String = "Age"
    Public Const SSN As String = "SSN"
    Public Const LastFirstAndMidName As String = "LastFirstAndMidName"
    Public Const t_FieldEmptyValue As String = "     "
    ''' <summary>
    ''' When the last segment of a tag equals this token, GetFieldData(String) passes the whole tag
    ''' to the end-notes object instead of routing by object name.
    ''' </summary>
    Public Const EN As String = "EN"

    ''' <summary>
    ''' Appended to "Object.Field" in the exception raised when a lookup yields Nothing; the leading
    ''' space keeps it apart from the field name.
    ''' </summary>
    Public Const InValidFieldTag As String = " Not a valid field tag."

    Public Const FIRM_HEADER As String = "FirmHeader"
    Public Const FIRM_LOGO As String = "Logo"
    Public Const FIRM_SIGN As String = "Signature"
    Public Const FIRM_FOOTER As String = "Footer"

#End Region

#Region " Objects "

    ''' <summary>
    ''' Object tokens like these form the first segment of a tag and are matched exactly by the
    ''' Select Case in the four-argument GetFieldData to pick a business object.
    ''' </summary>
    Public Const CIS As String = "CIS"
    Public Const GenInfo As String = "GenInfo"
    Public Const SupOrd As String = "SupOrd"
    Public Const SupOrdModif As String = "SupOrdModif"
    Public Const YourFirm As String = "Firm"
    Public Const EnteredBy As String = "EnteredBy"

    ''' <summary>
    ''' Field tokens like these form the last segment of a tag; this class passes them unchanged to
    ''' the chosen business object and does not interpret them itself.
    ''' </summary>
    Public Const IsMedicalMO As String = "IsMedicalMO"
    Public Const IsDentalMO As String = "IsDentalMO"
    Public Const IsVisionMO As String = "IsVisionMO"
    Public Const IsMedicalFA As String = "IsMedicalFA"
    Public Const IsDentalFA As String = "IsDentalFA"
    Public Const IsVisionFA As String = "IsVisionFA"
    Public Const IsMedicalNE As String = "IsMedicalNE"
    Public Const IsDentalNE As String = "IsDentalNE"
    Public Const IsVisionNE As String = "IsVisionNE"

    Public Const OtherAtt As String = "OtherAtt"

    Public Const FirmName As String = "FirmName"
    Public Const Name_Address_Vertical As String = "VNameAddress"
    Public Const Firm_Address_Vertical As String = "VFirmAddress"
    Public Const Name_Firm_Address_Vertical As String = "VNameFirmAddress"
    Public Const Name_Address_Horizontal As String = "HNameAddress"
    Public Const Firm_Address_Horizontal As String = "HFirmAddress"
    Public Const Name_Firm_Address_Horizontal As String = "HNameFirmAddress"
    Public Const Name As String = "Name"
    Public Const Name1 As String = "Name1"
    Public Const Name2 As String = "Name2"
    Public Const Address As String = "Address"
    Public Const CityStateZip As String = "CityStateZip"
    Public Const Assets_Notes As String = "AssetsNotes"
    Public Const Debts_Notes As String = "DebtsNotes"
    Public Const TelNo As String = "TelNo"
    Public Const CaseNo As String = "CaseNo"
    Public Const FileNum As String = "FileNum"
    Public Const CourtCounty As String = "CourtCounty"
    Public Const ATLASNo As String = "ATLASNo"

    ''' <summary>
    ''' Values beginning with "chk" are what IsCheckBoxField recognises as check-box fields, so
    ''' renaming one without that prefix changes its result.
    ''' </summary>
    Public Const chkPetitioner As String = "chkPetitioner"
    Public Const chkRespondent As String = "chkRespondent"
    Public Const chkHusband As String = "chkHusband"

    Public Const PIName As String = "PIName"
    Public Const DEName As String = "DEName"

    Public Const FinBasicInfo As String = "FinBasicInfo"
    Public Const StatementsFor As String = "StatementsFor"
    Public Const StDate As String = "StDate"
    Public Const FilerDOB As String = "FilerDOB"
    Public Const FilerAddress As String = "FilerAddress"

    Public Const MarriageDt As String = "MarriageDt"
    Public Const DivorceDt As String = "DivorceDt"

    Public Const ThisRelationChild As String = "ThisRelationChild"
    Public Const ThisRelationChild1 As String = "ThisRelationChild1"
    Public Const ThisRelationChild2 As String = "ThisRelationChild2"
    Public Const ThisRelationChild3 As String = "ThisRelationChild3"
    Public Const HouseHoldMembers As String = "HouseHoldMembers"
    Public Const ContributeSupport As String = "ContributeSupport"
    Public Const AttFee As String = "AttFee"
    Public Const AttFeeSource As String = "AttFeeSource"

    Public Const FinEmpInfo As String = "FinEmpInfo"
    Public Const CurEmpName As String = "CurEmpName"
    Public Const CurEmpFullAddress As String = "CurEmpFullAddress"
    Public Const CurJobTitle As String = "CurJobTitle"
    Public Const CurEmpBeganDt As String = "CurEmpBeganDt"
    ''' <summary>
    ''' Also "chk"-prefixed, so IsCheckBoxField reports each of these pay-frequency fields as a
    ''' check box.
    ''' </summary>
    Public Const chkWeeklyPaid As String = "chkWeeklyPaid"
    Public Const chkByWeeklyPaid As String = "chkByWeeklyPaid"
    Public Const chkMonthlyPaid As String = "chkMonthlyPaid"
    Public Const chkTwiceAMonthPaid As String = "chkTwiceAMonthPaid"
    Public Const chkOtherPaid As String = "chkOtherPaid"

    Public Const NotWorkingReson As String = "NotWorkingReson"
    Public Const PrevEmpName As String = "PrevEmpName"
    Public Const PrevEmpFullAddress As String = "PrevEmpFullAddress"
    Public Const PrevJobTitle As String = "PrevJobTitle"
    Public Const PrevEmpBeganDt As String = "PrevEmpBeganDt"
    Public Const PrevJobEndedDt As String = "PrevJobEndedDt"
    Public Const PrevJObResonLeft As String = "PrevJObResonLeft"
    Public Const PrevMonthlyPay As String = "PrevMonthlyPay"

    Public Const Status_P_D As String = "PorD"
    Public Const Status_H_W As String = "HorW"

    Public Const Pentitoner_H_W As String = "PL_HorW"
    Public Const Respondent_H_W As String = "DE_HorW"

    Public Const OBGR_HorW As String = "OBGR_HorW"
    Public Const OBGE_HorW As String = "OBGE_HorW"

    Public Const OBGR As String = "OBGR"
    Public Const OBGE As String = "OBGE"
    ''' <summary>
    ''' The "chk" prefix matters here too: IsCheckBoxField tests only the start of the field
    ''' segment, so these count as check boxes.
    ''' </summary>
    Public Const chkOBGR_H As String = "chkOBGR_H"
    Public Const chkOBGR_W As String = "chkOBGR_W"
    Public Const chkOBGE_H As String = "chkOBGE_H"

    Public Const chkOBGR_P As String = "chkOBGR_P"
    Public Const chkOBGE_P As String = "chkOBGE_P"
    Public Const IsCSAObligor_F As String = "IsCSAObligor_F"
    Public Const IsCSAObligor_M As String = "IsCSAObligor_M"
    Public Const PrincipalArresAmt As String = "PrincipalArresAmt"
    Public Const CSAObligorName As String = "CSAObligorName"
    Public Const CSAObligor_H_W As String = "CSAObligor_H_W"
    Public Const CSAObligeeName As String = "CSAObligeeName"
    Public Const CurrSupportAmt As String = "CurrSupportAmt"
    Public Const SupportAmtPayPeriod As String = "SupportAmtPayPeriod"
    Public Const SupportAmtPayDay As String = "SupportAmtPayDay"
    Public Const Ins1Obligor_F As String = "Ins1Obligor_F"
    Public Const Ins1Obligor_M As String = "Ins1Obligor_M"
    Public Const UninsShared_F As String = "UninsShared_F"
    Public Const TravelCostShared_F As String = "TravelCostShared_F"
    Public Const TravelCostShared_M As String = "TravelCostShared_M"
    Public Const CurrChildSupport As String = "CurrChildSupport"
    Public Const CurrSpousalMain As String = "CurrSpousalMain"
    Public Const ChildSupportArresInt As String = "ChildSupportArresInt"
    Public Const MonthlyArresAmt As String = "MonthlyArresAmt"
    Public Const SpousalMainInt As String = "SpousalMainInt"
    Public Const ClearinghouseHandFee As String = "ClearinghouseHandFee"
    Public Const TotalOrderAssignment As String = "TotalOrderAssignment"
    Public Const UninsShared_M As String = "UninsShared_M"
    Public Const ISGuidelineDeviation As String = "ISGuidelineDeviation"
    Public Const CSAObligee_H_W As String = "CSAObligee_H_W"
    Public Const PrincipalPastCareAndSupAmt As String = "PrincipalPastCareAndSupAmt"
    Public Const PastSupportObligorName As String = "PastSupportObligorName"
    Public Const PastSupportObligeeName As String = "PastSupportObligeeName"
    Public Const PastSupportObligor_H_W As String = "PastSupportObligor_H_W"
    Public Const PastSupportObligee_H_W As String = "PastSupportObligee_H_W"

    Public Const PE_Attorney As String = "PEAtt"

    Public Const IsPastSupportObligor_F As String = "IsPastSupportObligor_F"
    Public Const IsPastSupportObligor_M As String = "IsPastSupportObligor_M"
    Public Const IsIns1 As String = "IsIns1"
    Public Const IsIns2 As String = "IsIns2"
    Public Const ChildSupportOrderDt As String = "ChildSupportOrderDt"
    Public Const CurrArresIntPayment As String = "CurrArresIntPayment"

    Public Const IsMedical1 As String = "IsMedical1"
    Public Const IsMedical2 As String = "IsMedical2"
    Public Const IsDental1 As String = "IsDental1"
    Public Const IsDental2 As String = "IsDental2"
    Public Const IsVision1 As String = "IsVision1"
    Public Const IsVision2 As String = "IsVision2"
    Public Const IsPet_Obgiler As String = "IsPet_Obgiler"
    Public Const IsPet_Obgliee As String = "IsPet_Obgliee"
    Public Const Ins1Obligor As String = "Ins1Obligor"
    Public Const Ins2Obligor As String = "Ins2Obligor"
    Public Const IsClient_Obgiler As String = "IsClient_Obgiler"
    Public Const IsClient_Obgliee As String = "IsClient_Obgliee"
    Public Const Obgiler_MOrF As String = "Obgiler_MOrF"

    Public Const chkPE_H As String = "chkPE_H"
    Public Const chkRE_H As String = "chkRE_H"

    Public Const CHK_PE_Is_Custodial As String = "chkPE_C"
    Public Const CHK_RE_Is_Custodial As String = "chkRE_C"

    Public Const CHK_OBGR_Is_Custodial As String = "chkOBGR_C"
    Public Const CHK_OBGE_Is_Custodial As String = "chkOBGE_C"

    Public Const CurrentSupport As String = "CurrentSupport"
    Public Const BeforeDeviationAmt As String = "BeforeDeviationAmt"
    Public Const AfterDeviationAmt As String = "AfterDeviationAmt"
    Public Const IsSeparateAgreement As String = "IsSeparateAgreement"
    Public Const IsOtherReasonForDeviation As String = "IsOtherReasonForDeviation"
    Public Const OtherReasonDeviationExplain As String = "OtherReasonDeviationExplain"
    Public Const TotalArresAmt As String = "TotalArresAmt"
    Public Const CourtAllTaxExempt As String = "CourtAllTaxExempt"
    Public Const ArrearsIntAmt As String = "ArrearsIntAmt"
    Public Const ArrearsPeriodFrom As String = "ArrearsPeriodFrom"
    Public Const ArrearsPeriodTo As String = "ArrearsPeriodTo"

    Public Const MonthlyPastCareAndSupAmt As String = "MonthlyPastCareAndSupAmt"

    Public Const TotalPastCareAndSupAmt As String = "TotalPastCareAndSupAmt"
    Public Const PastCareAndSupPeriodFrom As String = "PastCareAndSupPeriodFrom"
    Public Const PastCareAndSupPeriodTo As String = "PastCareAndSupPeriodTo"
    Public Const MonthlyCSAmt As String = "MonthlyCSAmt"
    Public Const FirstCSPmtDueNotes As String = "FirstCSPmtDueNotes"
    Public Const PresumptiveTrminationDTNotes As String = "PresumptiveTrminationDTNotes"

    Public Const OBGR_Attorney As String = "OBGRAtt"
    Public Const OBGE_Attorney As String = "OBGEAtt"
    Public Const RE_Attorney As String = "REAtt"

    Public Const Custodial_H_W As String = "C_HorW"
    Public Const NonCustodial_H_W As String = "NC_HorW"
    Public Const PlaintiffOrDefendant As String = "PlaintiffOrDefendant"

    Public Const TaxRetYear1 As String = "TaxRetYear1"
    Public Const TaxRetYear2 As String = "TaxRetYear2"
    Public Const TaxRetYear3 As String = "TaxRetYear3"

    Public Const TaxRetYear1Amt As String = "TaxRetYear1Amt"
    Public Const TaxRetYear2Amt As String = "TaxRetYear2Amt"
    Public Const TaxRetYear3Amt As String = "TaxRetYear3Amt"
    Public Const YTDGrossInc As String = "YTDGrossInc"
    Public Const HIName As String = "HIName"
    Public Const HILength As String = "HILength"
    Public Const HIYearLastAtt As String = "HIYearLastAtt"
    Public Const HIDegree As String = "HIDegree"
    Public Const CName As String = "CName"
    Public Const CLength As String = "CLength"
    Public Const CYearLastAtt As String = "CYearLastAtt"
    Public Const CDegree As String = "CDegree"
    Public Const PGName As String = "PGName"
    Public Const PGLength As String = "PGLength"
    Public Const PGYearLastAtt As String = "PGYearLastAtt"
    Public Const PGDegree As String = "PGDegree"
    Public Const OTName As String = "OTName"
    Public Const OTLength As String = "OTLength"
    Public Const OTYearLastAtt As String = "OTYearLastAtt"
    Public Const OTDegree As String = "OTDegree"
    Public Const EndNotes As String = "EndNotes"

    ''' <summary>
    ''' The value contains a period, so if it is used inside a tag, SplitFieldName divides it into
    ''' two segments rather than keeping it as one field name.
    ''' </summary>
    Public Const WorksheetSummary_Items As String = "WorksheetSummary.Items"
    Public Const Internal_Case_Notes As String = "InternalCaseNotes"
    Public Const TimerLog As String = "TimeLog"
    Public Const WS_Alerts As String = "WS_Alerts"

    ''' <summary>
    ''' Contains a period as well, so inside a tag it is split into two segments.
    ''' </summary>
    Public Const PartyDetails_Items As String = "PartyDetails.Items"

    Public Const FinIncomeInfo As String = "FinIncomeInfo"
    Public Const FinChildExp As String = "FinChildExp"

    Public Const PI As String = "PI"
    Public Const OI As String = "OI"
    Public Const BI As String = "BI"

    Public Const GrossPay As String = "GrossPay"
    Public Const RateOfPay As String = "RateOfPay"
    Public Const chkH As String = "chkH"
    Public Const chkW As String = "chkW"
    Public Const chkM As String = "chkM"
    Public Const chkY As String = "chkY"
    Public Const chkN As String = "chkN"
    Public Const chkU As String = "chkU"
    Public Const EmpAutoAllowance As String = "EmpAutoAllowance"
    Public Const EmpAutoOther As String = "EmpAutoOther"
    Public Const EmpLodging As String = "EmpLodging"
    Public Const EmpOther As String = "EmpOther"
    Public Const EPBEOtherDesc As String = "EPBEOtherDesc"
    Public Const NewSupporrAmt As String = "NewSupporrAmt"
    Public Const chkNewOBGR_H As String = "chkNewOBGR_H"
    Public Const chkNewOBGR_W As String = "chkNewOBGR_W"

    Public Const CommissionsAndBonuses As String = "CommissionsAndBonuses"
    Public Const ChildSupAmtDif As String = "ChildSupAmtDif"
    Public Const PerChildSupDiff As String = "PerChildSupDiff"
    Public Const SposalMaintAmt As String = "SposalMaintAmt"
    Public Const SposalMaintPayType As String = "SposalMaintPayType"
    Public Const ChildSupArreInt As String = "ChildSupArreInt"
    Public Const ChildSupArreIntPayType As String = "ChildSupArreIntPayType"
    Public Const SpousalSupArreInt As String = "SpousalSupArreInt"
    Public Const SpousalSupArreIntPayType As String = "SpousalSupArreIntPayType"
    Public Const OtherPayType As String = "OtherPayType"
    Public Const Tips As String = "Tips"
    Public Const SelfEmployment As String = "SelfEmployment"
    Public Const SocialSecurity As String = "SocialSecurity"
    Public Const WorkersComp As String = "WorkersComp"

    Public Const UnEmpComp As String = "UnEmpComp"
    Public Const GiftsAndPrizes As String = "GiftsAndPrizes"
    Public Const PaymentFromSpouse As String = "PaymentFromSpouse"
    Public Const Rents As String = "Rents"
    Public Const HouseHoldContriPaymentFromOth As String = "HouseHoldContriPaymentFromOth"
    Public Const Other1Desc As String = "Other1Desc"
    Public Const Other2Desc As String = "Other2Desc"
    Public Const Other3Desc As String = "Other3Desc"
    Public Const Other4Desc As String = "Other4Desc"
    Public Const Other1Amt As String = "Other1Amt"
    Public Const Other2Amt As String = "Other2Amt"
    Public Const Other3Amt As String = "Other3Amt"
    Public Const Other4Amt As String = "Other4Amt"
    Public Const Total As String = "Total"

    Public Const BusinessName As String = "BusinessName"
    Public Const TypeOfBusinessEntity As String = "TypeOfBusinessEntity"
    Public Const State As String = "State"
    Public Const IncorpDate As String = "IncorpDate"
    Public Const NatureOfInterest As String = "NatureOfInterest"
    Public Const NatureOfBusiness As String = "NatureOfBusiness"
    Public Const PercentOwnership As String = "PercentOwnership"
    Public Const NumberOfStock As String = "NumberOfStock"
    Public Const NumberOfOutStandingStock As String = "NumberOfOutStandingStock"
    Public Const GrossSalesInThisYear As String = "GrossSalesInThisYear"
    Public Const HIAvailable As String = "HIAvailable"
    Public Const HIEnrolled As String = "HIEnrolled"
    Public Const HITotalMonthlyCost As String = "HITotalMonthlyCost"
    Public Const HITotalMonthlyCostCT As String = "HITotalMonthlyCostCT"
    Public Const HIPrimCostForAlone As String = "HIPrimCostForAlone"
    Public Const HIPrimCostForAloneCT As String = "HIPrimCostForAloneCT"
    Public Const HIPrimCostForChildren As String = "HIPrimCostForChildren"
    Public Const HIPrimCostForChildrenCT As String = "HIPrimCostForChildrenCT"
    Public Const HICompanyName As String = "HICompanyName"
    Public Const HIPoliceNumber As String = "HIPoliceNumber"
    Public Const ChildExpHIMembers As String = "ChildExpHIMembers"
    Public Const DITotalMonthlyCost As String = "DITotalMonthlyCost"

    Public Const DITotalMonthlyCostCT As String = "DITotalMonthlyCostCT"
    Public Const DIPrimCostForAlone As String = "DIPrimCostForAlone"
    Public Const DIPrimCostForAloneCT As String = "DIPrimCostForAloneCT"
    Public Const DIPrimCostForChildren As String = "DIPrimCostForChildren"
    Public Const DIPrimCostForChildrenCT As String = "DIPrimCostForChildrenCT"
    Public Const DICompanyName As String = "DICompanyName"
    Public Const DIPoliceNumber As String = "DIPoliceNumber"
    Public Const ChildExpDIMembers As String = "ChildExpDIMembers"
    Public Const UEDrugAndMedicalSup As String = "UEDrugAndMedicalSup"
    Public Const UEDrugAndMedicalSupCT As String = "UEDrugAndMedicalSupCT"
    Public Const UEOtherName As String = "UEOtherName"
    Public Const UEOtherSup As String = "UEOtherSup"
    Public Const UETOTAL As String = "UETOTAL"
    Public Const CCCCost As String = "CCCCost"
    Public Const CCCCOSTCT As String = "CCCCOSTCT"
    Public Const CCCProviderNameAndAdd1 As String = "CCCProviderNameAndAdd1"
    Public Const CCCProviderNameAndAdd2 As String = "CCCProviderNameAndAdd2"


    Public Const chkEPPParticipateYes As String = "chkEPPParticipateYes"
    Public Const chkEPPParticipateNo As String = "chkEPPParticipateNo"

    Public Const COCSCurAmt As String = "COCSCurAmt"
    Public Const COCSCurAmtCT As String = "COCSCurAmtCT"

    Public Const COCSCashMedicalSupForChildAmt As String = "COCSCashMedicalSupForChildAmt"
    Public Const COCSCashMedicalSupForChildAmtCT As String = "COCSCashMedicalSupForChildAmtCT"

    Public Const COCSArrearsPaymentAmt As String = "COCSArrearsPaymentAmt"
    Public Const COCSArrearsPaymentAmtCT As String = "COCSArrearsPaymentAmtCT"

    Public Const COCSPaidLast12MonthPerMonAmt As String = "COCSPaidLast12MonthPerMonAmt"
    Public Const COCSPaidLast12MonthPerMonAmtCT As String = "COCSPaidLast12MonthPerMonAmtCT"


    Public Const AlimonyPaymentToPrevSpouse As String = "AlimonyPaymentToPrevSpouse"
    Public Const AlimonyPaymentToPrevSpouseCT As String = "AlimonyPaymentToPrevSpouseCT"
    Public Const EEForChild As String = "EEForChild"
    Public Const EEForChildCT As String = "EEForChildCT"
    Public Const EEForChildExplain As String = "EEForChildExplain"
    Public Const EEForSelf As String = "EEForSelf"
    Public Const EEForSelfCT As String = "EEForSelfCT"

    Public Const EEForSelfExplain As String = "EEForSelfExplain"

    Public Const FinExp As String = "FinExp"
    Public Const AssetDebt As String = "AssetDebt"
    Public Const HE As String = "HE"
    Public Const Mortgage1 As String = "Mortgage1"
    Public Const Mortgage1CT As String = "Mortgage1CT"
    Public Const Mortgage2 As String = "Mortgage2"
    Public Const Mortgage2CT As String = "Mortgage2CT"
    Public Const HomeOwnerAssosFee As String = "HomeOwnerAssosFee"
    Public Const HomeOwnerAssosFeeCT As String = "HomeOwnerAssosFeeCT"
    Public Const Rent As String = "Rent"
    Public Const RentCT As String = "RentCT"
    Public Const Repair As String = "Repair"
    Public Const RepairCT As String = "RepairCT"

    Public Const PHONE_FAX As String = "PhoneFax"

    Public Const YardWorkPoolPestControl As String = "YardWorkPoolPestControl"
    Public Const YardWorkPoolPestControlCT As String = "YardWorkPoolPestControlCT"

    Public Const InsuranceAndTaxes As String = "InsuranceAndTaxes"
    Public Const InsuranceAndTaxesCT As String = "InsuranceAndTaxesCT"

    Public Const OtherDesc As String = "OtherDesc"
    Public Const Other As String = "Other"
    Public Const OtherCT As String = "OtherCT"
    Public Const HETotal As String = "HETotal"

    Public Const UE As String = "UE"
    Public Const WaterSewerGarbage As String = "WaterSewerGarbage"
    Public Const WaterSewerGarbageCT As String = "WaterSewerGarbageCT"

    Public Const Electricity As String = "Electricity"
    Public Const ElectricityCT As String = "ElectricityCT"

    Public Const Gas As String = "Gas"
    Public Const GasCT As String = "GasCT"

    Public Const Telephone As String = "Telephone"
    Public Const TelephoneCT As String = "TelephoneCT"

    Public Const MobilePhone As String = "MobilePhone"
    Public Const MobilePhoneCT As String = "MobilePhoneCT"

    Public Const InternetProvider As String = "InternetProvider"
    Public Const InternetProviderCT As String = "InternetProviderCT"

    Public Const CableSatelliteTvProvider As String = "CableSatelliteTvProvider"
    Public Const CableSatelliteTvProviderCT As String = "CableSatelliteTvProviderCT"

    Public Const FE As String = "FE"
    Public Const HouseSupplies As String = "HouseSupplies"
    Public Const HouseSuppliesCT As String = "HouseSuppliesCT"
    Public Const SchoolLunch As String = "SchoolLunch"
    Public Const SchoolLunchCT As String = "SchoolLunchCT"
    Public Const DinningOut As String = "DinningOut"
    Public Const DinningOutCT As String = "DinningOutCT"

    Public Const FETotal As String = "FETotal"
    Public Const ClothingForYou As String = "ClothingForYou"
    Public Const ClothingForYouCT As String = "ClothingForYouCT"

    Public Const ClothingForWork As String = "ClothingForWork"
    Public Const ClothingForWorkCT As String = "ClothingForWorkCT"

    Public Const ClothingForChildren As String = "ClothingForChildren"
    Public Const ClothingForChildrenCT As String = "ClothingForChildrenCT"

    Public Const Laundry As String = "Laundry"
    Public Const LaundryCT As String = "LaundryCT"

    Public Const CETotal As String = "CETotal"

    Public Const CE As String = "CE"
    Public Const AE As String = "AE"
    Public Const Insurance As String = "Insurance"
    Public Const InsuranceCT As String = "InsuranceCT"
    Public Const InsCovered1 As String = "InsCovered1"
    Public Const InsCovered2 As String = "InsCovered2"

    Public Const InsCovered3 As String = "InsCovered3"

    Public Const Payment As String = "Payment"
    Public Const PaymentCT As String = "PaymentCT"

    Public Const Maintenance As String = "Maintenance"
    Public Const MaintenanceCT As String = "MaintenanceCT"

    Public Const Fuel As String = "Fuel"
    Public Const FuelCT As String = "FuelCT"

    Public Const FareAndParkingFee As String = "FareAndParkingFee"
    Public Const FareAndParkingFeeCT As String = "FareAndParkingFeeCT"

    Public Const AETotal As String = "AETotal"

    Public Const MisE As String = "MisE"

    Public Const SchoolTution As String = "SchoolTution"
    Public Const SchoolTutionCT As String = "SchoolTutionCT"

    Public Const SchoolSupplies As String = "SchoolSupplies"
    Public Const SchoolSuppliesCT As String = "SchoolSuppliesCT"

    Public Const SchoolActivetiesFee As String = "SchoolActivetiesFee"
    Public Const SchoolActivetiesFeeCT As String = "SchoolActivetiesFeeCT"

    Public Const ExtraCurrActivitiesOfChildFee As String = "ExtraCurrActivitiesOfChildFee"
    Public Const ExtraCurrActivitiesOfChildFeeCT As String = "ExtraCurrActivitiesOfChildFeeCT"

    Public Const ChurchContritution As String = "ChurchContritution"
    Public Const ChurchContritutionCT As String = "ChurchContritutionCT"

    Public Const NewspapersOrMagzinesOrBooks As String = "NewspapersOrMagzinesOrBooks"
    Public Const NewspapersOrMagzinesOrBooksCT As String = "NewspapersOrMagzinesOrBooksCT"

    Public Const BeautyShop As String = "BeautyShop"
    Public Const BeautyShopCT As String = "BeautyShopCT"

    Public Const LifeIns As String = "LifeIns"
    Public Const LifeInsCT As String = "LifeInsCT"

    Public Const DisabilityIns As String = "DisabilityIns"
    Public Const DisabilityInsCT As String = "DisabilityInsCT"

    Public Const Liabilities As String = "Liabilities"
    Public Const LifeInsBenficiary As String = "LifeInsBenficiary"
    Public Const Entertment As String = "Entertment"
    Public Const EntertmentCT As String = "EntertmentCT"
    Public Const ChildrenAllowance As String = "ChildrenAllowance"
    Public Const ChildrenAllowanceCT As String = "ChildrenAllowanceCT"
    Public Const UnionDues As String = "UnionDues"
    Public Const UnionDuesCT As String = "UnionDuesCT"
    Public Const RetireContribution As String = "RetireContribution"
    Public Const RetireContributionCT As String = "RetireContributionCT"
    Public Const FamilyGifes As String = "FamilyGifes"
    Public Const FamilyGifesCT As String = "FamilyGifesCT"
    Public Const PetExpenses As String = "PetExpenses"
    Public Const PetExpensesCT As String = "PetExpensesCT"
    Public Const MARITAL_RESIDENCE_VADDRESS As String = "ResiVAdd"
    Public Const MARITAL_RESIDENCE_HADDRESS As String = "ResiHAdd"
    Public Const Cigrate As String = "Cigrate"
    Public Const CigrateCT As String = "CigrateCT"
    Public Const Alochol As String = "Alochol"
    Public Const AlocholCT As String = "AlocholCT"
    Public Const Other1 As String = "Other1"
    Public Const Other1CT As String = "Other1CT"
    Public Const Other2CT As String = "Other2CT"
    Public Const Other3CT As String = "Other3CT"
    Public Const Other4CT As String = "Other4CT"
    Public Const MiscETotal As String = "MiscETotal"
    Public Const TotalExp As String = "TotalExp"
    Public Const TotalMonthlyPayMent As String = "TotalMonthlyPayMent"
    Public Const DebtInfo As String = "DebtInfo"

    ''' <summary>
    ''' Object token for the timer; the routing answers only its Total field and rejects any other
    ''' field name.
    ''' </summary>
    Public Const Timer As String = "Timer"
    Public Const Misc1 As String = "Misc1"
    Public Const Misc2 As String = "Misc2"
    Public Const Misc3 As String = "Misc3"

    Public Const MiscText As String = "MiscText"
    Public Const MiscNum As String = "MiscNum"
    Public Const MiscDate As String = "MiscDate"

    Public Const VAddress As String = "VAddress"
    Public Const HAddress As String = "HAddress"

    ''' <summary>
    ''' Each of these asset values contains a period, so inside a tag it takes up two segments,
    ''' which changes how many sub-object parts are left for the rest of the tag.
    ''' </summary>
    Public Const Assets_CashAndBankAcctsCDs As String = "Assets.CashAndBankAcctsCDs"
    Public Const Assets_Investments As String = "Assets.Investments"
    Public Const Assets_LifeInsurance As String = "Assets.LifeIns"
    Public Const Assets_PensionRetirementPlans As String = "Assets.PensionPlans"
    Public Const Assets_RealProperty As String = "Assets.RealProperty"
    Public Const Assets_BusinessesPartnerships As String = "Assets.BusPartnerships"
    Public Const Assets_Vehicles As String = "Assets.Vehicles"
    Public Const Assets_PersonalProperty As String = "Assets.PP"
    Public Const Assets_Others As String = "Assets.Others"

    Public Const Est As String = "Est"
    Public Const Exempt As String = "Exempt"
    Public Const DebtsInfo As String = "DebtsInfo"
    Public Const ChildCareCostMembers As String = "ChildCareCostMembers"
    Public Const COCSMembers As String = "COCSMembers"

    Public Const TotalFinExp As String = "TotalFinExp"

    ''' <summary>
    ''' Object token for court data; segments are compared whole, so it does not clash with field
    ''' names that end in "CT".
    ''' </summary>
    Public Const CourtInfo As String = "CT"
    Public Const WifeInfo As String = "WifeInfo"
    Public Const HusbandInfo As String = "HusbandInfo"
    Public Const JudgeInfo As String = "JI"
    Public Const ClerkInfo As String = "CL"

    Public Const County As String = "County"

    Public Const FLD As String = "Fld"
    Public Const Notes_Label As String = "Notes_Label"
    Public Const MiscNotes As String = "MiscNotes"
    Public Const V_BIRTH_ADDRESS As String = "VBirthAddress"
    Public Const H_BIRTH_ADDRESS As String = "HBirthAddress"

    Public Const BIRTH_STATE As String = "BirthState"
    Public Const NumChildren As String = "NumChildren"
    Public Const CHK_ChildrenInMarriage As String = "chkChildrenInMarriage"
    Public Const MinorChildCnt As String = "MinorChildCnt"
    Public Const PChildrenCnt As String = "PChildrenCnt"
    Public Const DChildrenCnt As String = "DChildrenCnt"

    Public Const ChlidOrChildren As String = "Child(ren)"
    Public Const VChildrenName As String = "VChildrenName"
    Public Const HChildrenName As String = "HChildrenName"
    ''' <summary>
    ''' Routed to the children business object together with the first sub-object part.
    ''' </summary>
    Public Const CaseChildren As String = "CaseChildren"
    ''' <summary>
    ''' Routed to the default worksheet's basic information with only the field name; any sub-object
    ''' parts in the tag are ignored.
    ''' </summary>
    Public Const WSBasicInfo As String = "WSBasicInfo"
    Public Const wsIncNotes As String = "wsIncNotes"
    Public Const wsBasicInfoNotes As String = "wsBasicInfoNotes"
    Public Const OtherAttNOtes As String = "OtherAttNOtes"

    Public Const wsMainNotes As String = "wsMainNotes" '12-06-06
    ''' <summary>
    ''' Routed to the default worksheet's common data with both sub-object parts, so a tag needs
    ''' four segments to fill both.
    ''' </summary>
    Public Const ChildSupWS As String = "CSWS"
    ''' <summary>
    ''' "ws" reads a field of the default worksheet itself, while "wspb" reads party data through
    ''' GetPartyData with two sub-object parts.
    ''' </summary>
    Public Const DefaultWS As String = "ws"
    Public Const DefWS_Party As String = "wspb"
    Public Const YourParty As String = "YP"
    Public Const OtherParty As String = "OP"
    Public Const M As String = "m"
    Public Const F As String = "f"
    Public Const COM As String = "com"

    Public Const Combind_AdjGI As String = "comagi"
    Public Const ComBasicSupport As String = "cbs"

    Public Const FourA As String = "4a"
    Public Const FourB As String = "4b"
    Public Const FourC As String = "4c"
    Public Const FourD As String = "4d"
    Public Const FourE As String = "4e"
    Public Const Four As String = "4"
    Public Const Five As String = "5"
    Public Const FourEChildren As String = "4eChildren"
    Public Const L12A As String = "12a"
    Public Const L12B As String = "12b"
    Public Const L12C As String = "12c"
    Public Const wsComments As String = "wscomments"
    Public Const PrepDate As String = "PrepDate"
    Public Const ChildrenInThisGuidLine As String = "ChildrenInThisGuidLine"
    Public Const ChildrenOver12 As String = "ChildrenOver12"
    Public Const NCPOverNights As String = "ncpovernights"
    Public Const PTCAPercent As String = "ptcapercent"
    Public Const chkTableA As String = "chkTableA"
    Public Const chkTableB As String = "chkTableB"
    Public Const L10msg As String = "l10msg"
    Public Const L11msg As String = "l11msg"
    Public Const Ll3msg As String = "l13msg"
    Public Const CustodiaParent As String = "CustodiaParent"
    Public Const ManualCheck As String = "ManualCheck"
#End Region

    ''' <summary>
    ''' The parent manager is stored as given; nothing is read from it until a lookup or helper
    ''' runs.
    ''' </summary>
    Public Sub New(ByVal parent As CaseManager)
        Manager_ = parent
    End Sub

    ' returns the instance of Fullyqualified object name the last token
    Private ReadOnly Property GetFieldName(ByVal FullFieldName As String, ByVal separator As Char()) As String
        Get
            ' Only the last segment is returned and the other parts are discarded; "CT.Judge.chkX"
            ' gives "chkX", while a tag with no separator, or with five or more segments, comes
            ' back whole because SplitFieldName falls to its else branch.
            Dim strObjName As String = ""
            Dim childobjectname As String = ""
            Dim strSubObjName1 As String = ""
            Dim strSubObjName2 As String = ""
            Dim strFieldName As String = ""
            SplitFieldName(FullFieldName, separator, strObjName, strSubObjName1, strSubObjName2, strFieldName)
            Return strFieldName
        End Get
    End Property

    ''' <summary>
    ''' Fills the ByRef parts from a split tag. A branch leaves untouched any output it does not
    ''' assign, so those keep the caller's values (all callers here pass ""). Four segments fill
    ''' every part; three fill object, first sub-object and field; two fill object and field; any
    ''' other count puts the whole input into FldName. Example: "CT.Judge.Name" yields object "CT",
    ''' sub-object "Judge" and field "Name", and SubObjName2 stays "".
    ''' </summary>
    Private Sub SplitFieldName(ByVal FullFieldName As String, ByVal separator As Char(), _
                               ByRef ObjName As String, ByRef SubObjName1 As String, ByRef SubObjName2 As String, ByRef FldName As String)

        'Split Object Name
        Dim objterms As String()
        ' String.Split treats every listed character as a separator and keeps empty segments, so
        ' "A..B" gives three parts with an empty middle one.
        objterms = FullFieldName.Split(separator)
        If objterms.Length = 4 Then
            ObjName = objterms(0)
            SubObjName1 = objterms(1)
            SubObjName2 = objterms(2)
            FldName = objterms(3)
        ElseIf objterms.Length = 3 Then
            ObjName = objterms(0)
            SubObjName1 = objterms(1)
            FldName = objterms(2)
        ElseIf objterms.Length = 2 Then
            ObjName = objterms(0)
            FldName = objterms(1)
        Else
            ' One segment or five and more: the whole string becomes the field name and ObjName
            ' keeps its passed value, so GetFieldData(String) then sees an empty object name and
            ' throws.
            FldName = FullFieldName
        End If
    End Sub

#Region "Print Selection"
    ''' <summary>
    ''' Print-section selection flags; all start unselected and are read together by
    ''' IsAnyPrintValueSelected.
    ''' </summary>
    Private ChildSupportWS_ As Boolean = False
    Private InternalCaseNotes_ As Boolean = False
    Private WSSummary_ As Boolean = False
    Private TimeLog_ As Boolean = False
    Private SupportWSAlerts_ As Boolean = False

    Public Property ChildSupportWS() As Boolean
        Get
            Return (ChildSupportWS_)
        End Get
        Set(ByVal Value As Boolean)
            ' Turning this on first clears every flag, itself included, then sets it, so it ends
            ' as the only selected section; turning it off leaves the others as they are.
            If ChildSupportWS_ <> Value Then
                If Value Then
                    ClearAllSelectedValues()
                End If
                ChildSupportWS_ = Value
            End If
        End Set
    End Property

    Public Property InternalCaseNotes() As Boolean
        Get
            Return (InternalCaseNotes_)
        End Get
        Set(ByVal Value As Boolean)
            ' Unlike ChildSupportWS, this setter and the three below change only their own flag,
            ' so choosing one of them after ChildSupportWS leaves both selected.
            If InternalCaseNotes_ <> Value Then
                InternalCaseNotes_ = Value
            End If
        End Set
    End Property

    Public Property WSSummary() As Boolean
        Get
            Return (WSSummary_)
        End Get
        Set(ByVal Value As Boolean)
            If WSSummary_ <> Value Then
                WSSummary_ = Value
            End If
        End Set
    End Property

    Public Property TimeLog() As Boolean
        Get
            Return (TimeLog_)
        End Get
        Set(ByVal Value As Boolean)
            If TimeLog_ <> Value Then
                TimeLog_ = Value
            End If
        End Set
    End Property

    Public Property SupportWSAlerts() As Boolean
        Get
            Return (SupportWSAlerts_)
        End Get
        Set(ByVal Value As Boolean)
            If SupportWSAlerts_ <> Value Then
                SupportWSAlerts_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property IsAnyPrintValueSelected() As Boolean
        Get
            Dim IsSelected As Boolean = False
            ' True when at least one of the five sections is chosen; with plain Or every flag is
            ' read, which costs nothing here because they are fields.
            IsSelected = ChildSupportWS_ Or InternalCaseNotes_ Or WSSummary_ Or TimeLog_ Or SupportWSAlerts_
            Return (IsSelected)
        End Get
    End Property

    ''' <summary>
    ''' Writes the backing fields directly instead of going through the properties, so clearing does
    ''' not run back into the ChildSupportWS setter.
    ''' </summary>
    Private Sub ClearAllSelectedValues()
        ChildSupportWS_ = False
        WSSummary_ = False
        InternalCaseNotes_ = False
        TimeLog_ = False
        SupportWSAlerts_ = False
    End Sub
#End Region


    ''' <summary>
    ''' Public entry point for a tag: it splits the tag on periods, demands a non-blank object part,
    ''' sends end-note tags straight to the end-notes object and passes everything else to the
    ''' routing overload.
    ''' </summary>
    Public ReadOnly Property GetFieldData(ByVal FullFieldName As String) As String
        Get
            Dim strdata As String = ""
            Dim objName As String = ""
            Dim subobjName1 As String = ""
            Dim subobjName2 As String = ""
            Dim fldName As String = ""
            ' Only the period counts as a separator, so other punctuation inside a segment stays
            ' part of it.
            Dim strObjName() As Char = {"."c}

            SplitFieldName(FullFieldName, strObjName, objName, subobjName1, subobjName2, fldName)

            ' Single-segment tags, tags of five or more segments, a leading period such as ".X"
            ' and a whitespace-only object part all leave the object blank and are rejected here.
            If objName.Trim.Length = 0 Then
                Throw New Exception(FullFieldName & " is not valid.")
            End If

            ' The test is on the last segment alone, and the full original tag, not its split
            ' parts, is what the end-notes lookup receives; "X.EN" therefore goes to the end notes
            ' whatever X is.
            If fldName = EN Then
                strdata = Manager_.EndNotes.GetIndexValue(FullFieldName)
                Return (strdata)
            End If

            ' Calls the four-argument overload, which throws rather than returning an empty value
            ' when the tag cannot be resolved.
            strdata = GetFieldData(objName, subobjName1, subobjName2, fldName)
            Return (strdata)
        End Get
    End Property


    Protected ReadOnly Property GetFieldData(ByVal ObjectName As String, ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            ' Stays Nothing for any object name that no Case matches, so unknown objects end in
            ' the exception below.
            Dim objValue As Object = Nothing
            With Manager_
                ' Object parts are matched exactly against the tokens. Branches differ in how many
                ' sub-object parts they forward: some pass two, some one, some only the field
                ' name, so extra segments are ignored by those that take fewer.
                Select Case ObjectName
                    Case Is = CIS
                        ' Written as Manager_ rather than with a leading dot, which inside this
                        ' With block comes to the same object; only the field name is used.
                        objValue = Manager_.GetFieldData(FieldName)

                    Case Is = Print.CourtInfo
                        objValue = .CourtInfoBO.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.WifeInfo
                        objValue = .WifeInfoBO.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.HusbandInfo
                        objValue = .HusbandInfoBO.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.YourFirm
                        objValue = .AttorneyInfoBO.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.OtherAtt
                        objValue = .OtherAttorneyBO.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.CaseChildren
                        objValue = .ChildrenBO.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.WSBasicInfo
                        ' The default worksheet is fetched from the worksheet list again on each
                        ' call, so a tag always reads whichever worksheet is the default at that
                        ' moment.
                        objValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet.BasicInfo.GetFieldData(FieldName)

                    Case Is = Print.ChildSupWS
                        ' With a three-segment tag SubObjName2 arrives here as "", so the
                        ' worksheet's common data gets an empty second part.
                        objValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet.WSCommon.GetFieldData(SubObjName1, SubObjName2, FieldName)

                    Case Is = Print.DefaultWS
                        objValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet.GetFieldData(FieldName)

                    Case Is = Print.GenInfo
                        objValue = .GeneralInfoBO.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.DefWS_Party
                        ' Party data takes both sub-object parts, so a tag for it needs four
                        ' segments to fill them.
                        objValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet.GetPartyData(SubObjName1, SubObjName2, FieldName)

                    Case Is = Print.FinBasicInfo
                        objValue = .FinancesGeneralInfo.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.FinEmpInfo
                        objValue = .FinancesEmployment.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.FinIncomeInfo
                        ' Income, expense and support-order objects take two sub-object parts, so
                        ' their tags need four segments to fill both.
                        objValue = .FinancesIncome.GetFieldData(SubObjName1, SubObjName2, FieldName)

                    Case Is = Print.FinChildExp
                        objValue = .FinancesChildrensExpense.GetFieldData(SubObjName1, FieldName)
                    Case Is = Print.FinExp
                        objValue = .FinancesExpense.GetFieldData(SubObjName1, SubObjName2, FieldName)
                    Case Is = Print.AssetDebt
                        ' Asset data uses only the field name; any sub-object parts in the tag are
                        ' ignored.
                        objValue = .AssetDebt.GetFieldData(FieldName)

                    Case Is = Print.DebtInfo
                        ' The first sub-object part must be a numeric string: CInt turns it into a
                        ' row position in the debts view, and that row plus the field name go to
                        ' the Debts indexer. Text such as "abc" or "" throws an
                        ' InvalidCastException, and CInt rounds halves to even, so "2.5" selects
                        ' position 2. Example: "DebtInfo.0.X" reads field X of the view's first
                        ' row.
                        objValue = .AssetDebt.Debts(.AssetDebt.Debts.GetDataView()(CInt(SubObjName1)), FieldName)

                    Case Is = Print.Timer
                        ' Only the Total field is answered; any other timer field leaves objValue
                        ' Nothing and raises the invalid-tag exception. The "0.00" pattern gives
                        ' two decimals, so 1.5 prints as "1.50".
                        If FieldName = Total Then
                            objValue = Format(.TimerBO.TotalTimeSpent, "0.00")
                        End If

                    Case Is = Print.Misc1
                        objValue = .MiscParty1.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.Misc2
                        objValue = .MiscParty2.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.Misc3
                        objValue = .MiscParty3.GetFieldData(SubObjName1, FieldName)

                    Case Is = Print.MiscText
                        objValue = .MiscTexts.GetFieldData(FieldName)

                    Case Is = Print.MiscNum
                        objValue = .MiscNumbers.GetFieldData(FieldName)

                    Case Is = Print.MiscDate
                        objValue = .MiscDates.GetFieldData(FieldName)
                    Case Is = Print.SupOrd
                        objValue = .SupportOrderBO.GetFieldData(SubObjName1, SubObjName2, FieldName)
                    Case Is = Print.SupOrdModif
                        objValue = .SupportModificationBO.GetFieldData(SubObjName1, SubObjName2, FieldName)
                End Select
            End With

            ' Reached both for unknown object names and for business objects that return Nothing;
            ' an empty string is not Nothing and passes. The message holds only object and field,
            ' for example "Timer.Start Not a valid field tag.", without the sub-object parts.
            If objValue Is Nothing Then
                Throw New Exception(ObjectName & "." & FieldName & InValidFieldTag)
            End If
            ' CType applies VB conversion to non-string values, so a Boolean True comes back as
            ' "True", which GetCheckBoxCharacter can convert back to a Boolean.
            Return (CType(objValue, String))
        End Get
    End Property

#Region " Identify Checkbox Field "

    ''' <summary>
    ''' A field counts as a check box when its last segment starts with "chk"; StartsWith is
    ''' case-sensitive, so "ChkX" does not count. Because GetFieldName returns the whole input for
    ''' one segment or five and more, "chkA" alone also counts.
    ''' </summary>
    Private Function IsCheckBoxField(ByVal FullFieldName As String, ByVal separator As Char()) As Boolean
        Dim blnResut As Boolean = False

        Dim FieldName As String = GetFieldName(FullFieldName, separator)

        blnResut = FieldName.StartsWith("chk")

        Return (blnResut)
    End Function

    ''' <summary>
    ''' Uses the same period separator as GetFieldData, so both split a tag the same way.
    ''' </summary>
    Public Function IsCheckBoxField(ByVal FullFieldName As String) As Boolean
        Dim strObjName() As Char = {"."c}
        Return (IsCheckBoxField(FullFieldName, strObjName))
    End Function

    Public ReadOnly Property GetCheckBoxCharacter(ByVal FieldValue As String) As String
        Get
            ' Default returned whenever the value is not true, including when it cannot be
            ' converted at all.
            Dim strCheck As String = "£" '&H36 
            Try
                ' CType to Boolean accepts "True" and "False" in any case and numeric text, where
                ' any non-zero number is True: "1" gives "T" and "0" keeps the default. Empty or
                ' other text throws, and the empty Catch swallows it so the default is returned.
                If CType(FieldValue, Boolean) Then
                    strCheck = "T" '&H34 
                End If
            Catch ex As Exception

            End Try
            Return (strCheck)
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Age in whole years at the financial statement date when one exists, otherwise at today's
    ''' date. A birth date later than the reference date gives a negative result.
    ''' </summary>
    Public Function CalCaluteAge(ByVal dob As Date) As Integer
        Dim Age As Integer = 0
        Dim dtStatement As Date = Nothing
        ' StatementDate goes through CDate, so a stored value that is not a valid date throws here
        ' instead of falling back to today.
        If Manager_.FinancesGeneralInfo.StatementDateExists Then
            dtStatement = CDate(Manager_.FinancesGeneralInfo.StatementDate)
        Else
            dtStatement = Date.Today
        End If
        'count the whole years completed since the birth date
        Age = dtStatement.Year - dob.Year
        ' The year difference alone overcounts when the birthday has not yet come round: born on
        ' the 15th of a month and measured on the 14th of the same month 24 years later, the
        ' difference is 24, the anniversary falls after the reference date, and the age becomes
        ' 23. A 29 February birth date moves to 28 February in non-leap years under AddYears, so
        ' the year counts from that day.
        If dob.AddYears(Age) > dtStatement Then
            Age -= 1
        End If

        Return Age
    End Function


    ''' <summary>
    ''' Blank values print as an empty string rather than "$0": DBNull is caught first, and CStr
    ''' turns Nothing into "", which the second check also catches.
    ''' </summary>
    Public Function GetPrintAmount(ByVal objAmount As Object) As String
        'Checking the value returned from SQL
        'Ref: Dynamic Report
        If objAmount Is DBNull.Value Then
            Return ("")
        End If
        If String.IsNullOrEmpty(CStr(objAmount)) Then
            Return ("")
        End If

        ' CInt rounds to the nearest whole dollar with halves going to the even number, so 1234.6
        ' prints as "$1,235" and 12.5 as "$12"; text that is not numeric throws.
        Return (Format(CInt(objAmount), MONEY_FORMAT_SIGN))
    End Function
    ''' <summary>
    ''' Uses the same blank-value checks as GetPrintAmount before formatting the value as a
    ''' nine-digit SSN.
    ''' </summary>
    Public Function GetSSNFormat(ByVal objAmount As Object) As String
        'Checking the value returned from SQL
        'Ref: Dynamic Report
        If objAmount Is DBNull.Value Then
            Return ("")
        End If
        If String.IsNullOrEmpty(CStr(objAmount)) Then
            Return ("")
        End If
        ' Converting to Integer drops leading zeros, and the pattern restores them: "012345678"
        ' becomes 12345678 and prints as "012-34-5678". Text that already contains hyphens cannot
        ' be converted and throws.
        Return (Format(CType(objAmount, Integer), SSN_FORMAT))
    End Function

    ''' <summary>
    ''' Joins first, middle and last with single spaces and skips blank parts, so ("A", "", "C")
    ''' gives "A C" and ("", "", "C") gives "C". The first name is used as given, and a space is
    ''' added only when the text built so far is non-blank after Trim. Middle and last names are
    ''' trimmed for the test, so they must not be Nothing.
    ''' </summary>
    Public ReadOnly Property GetFullName(ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String) As String
        Get
            Dim sFullName As String = ""
            sFullName = FirstName
            If MiddleName.Trim.Length > 0 Then
                If sFullName.Trim.Length > 0 Then
                    sFullName += " "
                End If
                sFullName += MiddleName
            End If

            If LastName.Trim.Length > 0 Then
                If sFullName.Trim.Length > 0 Then
                    sFullName += " "
                End If
                sFullName += LastName
            End If

            Return (sFullName)

        End Get
    End Property

    ''' <summary>
    ''' Builds "Last, First, M", keeping only the first character of the middle name, so ("L", "F",
    ''' "Middle") gives "L, F, M". Blank parts are skipped along with their separator. The initial
    ''' is taken from the untrimmed middle name, so a value with a leading space yields a space as
    ''' the initial.
    ''' </summary>
    Public ReadOnly Property GetLastFirstAndMidName(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleName As String) As String
        Get
            Dim sFullName As String = ""
            sFullName = LastName
            If FirstName.Trim.Length > 0 Then
                If sFullName.Trim.Length > 0 Then
                    sFullName += ", "
                End If
                sFullName += FirstName
            End If

            If MiddleName.Trim.Length > 0 Then
                If sFullName.Trim.Length > 0 Then
                    sFullName += ", "
                End If
                sFullName += MiddleName.Substring(0, 1)
            End If

            Return (sFullName)

        End Get
    End Property

    ''' <summary>
    ''' The NotDefined member prints as an empty string, and every other value prints through
    ''' Enum.ToString as its member name; a number with no matching member prints as its digits.
    ''' </summary>
    Public ReadOnly Property GetCountyDescription(ByVal County As Common.County) As String
        Get

            Dim CountyDesc As String = ""

            Select Case County
                Case Is = Common.County.NotDefined
                    CountyDesc = ""
                Case Else
                    CountyDesc = County.ToString()
            End Select

            Return (CountyDesc)

        End Get
    End Property

End Class
