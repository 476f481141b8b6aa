''' <summary>
''' Turns dotted print-template tags such as "G100.L1.Amt" into the text printed for a Purchase
''' case, and names the template files used for printing. The default property splits a tag into
''' object, line and field parts, using line L0 when a tag has only two parts, and passes them to
''' the three-part overload that each subclass must supply. PrintHUD's overload picks a business
''' object from the parent Purchase by the object part and asks it for the value, passing
''' LoadDataType along to most objects. LoadDataType should be set before values are read. The base
''' then turns a blank result into one space so it still prints.
''' </summary>
Public MustInherit Class PrintBase
    'classes comes from this module need to override if any change in from to Text mode is added to them.
    Public Const FLD_SEPERATOR As String = "."

    ''' <summary>
    ''' Object parts for the numbered groups. In PrintHUD each one selects the Purchase group of the
    ''' same number; a tag whose object part matches no case there raises the "Not an valid field
    ''' tag" exception.
    ''' </summary>
    Public Const g100 As String = "G100"
    Public Const g200 As String = "G200"
    Public Const g300 As String = "G300"
    Public Const g400 As String = "G400"
    Public Const g500 As String = "G500"
    Public Const g600 As String = "G600"
    Public Const g700 As String = "G700"
    Public Const g800 As String = "G800"
    Public Const g900 As String = "G900"
    Public Const g1000 As String = "G1000"
    Public Const g1100 As String = "G1100"

    Public Const g1200 As String = "G1200"
    Public Const g1300 As String = "G1300"
    Public Const g1400 As String = "G1400"
    Public Const g1500 As String = "G1500"
    Public Const g1600 As String = "G1600"

    ''' <summary>
    ''' Object parts for parties, property, loan terms and sections. The tags from gLedger to RTF
    ''' are answered by objects that take only the field part, so any line part given with them is
    ''' ignored.
    ''' </summary>
    Public Const gBorro As String = "GBorro"
    Public Const gSeller As String = "GSeller"
    Public Const gSettle As String = "GSettle"
    Public Const gLender As String = "GLender"
    Public Const gBroker As String = "GBroker"
    Public Const gProp As String = "GProp"
    Public Const gB As String = "GB"
    Public Const gGFE As String = "GFE"
    Public Const gLT As String = "gLT"
    Public Const TransInfo As String = "TransInfo"
    Public Const Seller As String = "Seller"
    Public Const Filer As String = "Filer"
    Public Const gLedger As String = "Led"
    Public Const gSO As String = "so"
    Public Const RTO As String = "RTO"
    Public Const RTF As String = "RTF"

    ''' <summary>
    ''' Line parts, the middle segment of a three-part tag. Line0 is also the line used when a tag
    ''' has only two parts.
    ''' </summary>
    Public Const Line0 As String = "L0"
    Public Const Line1 As String = "L1"
    Public Const Line2 As String = "L2"
    Public Const Line3 As String = "L3"
    Public Const Line4 As String = "L4"
    Public Const Line5 As String = "L5"
    Public Const Line6 As String = "L6"
    Public Const Line7 As String = "L7"
    Public Const Line8 As String = "L8"
    Public Const Line9 As String = "L9"
    Public Const Line10 As String = "L10"
    Public Const Line11 As String = "L11"
    Public Const Line12 As String = "L12"
    Public Const Line13 As String = "L13"
    Public Const Line14 As String = "L14"
    Public Const Line15 As String = "L15"
    Public Const Line16 As String = "L16"
    Public Const Line17 As String = "L17"
    Public Const Line18 As String = "L18"
    Public Const Line19 As String = "L19"
    Public Const Line20 As String = "L20"
    Public Const LineGFE10Per As String = "10Per"
    Public Const FADDRESS As String = "FA"
    Public Const LineClient As String = "C"

    Public Const L1100OC As String = "1100oc"

    ''' <summary>
    ''' Field parts, the last segment of a tag, which the chosen object uses to pick one value on a
    ''' line.
    ''' </summary>
    Public Const LDesc As String = "Desc"
    Public Const LAmt As String = "Amt"
    Public Const LMAmt As String = "MAmt"
    Public Const LDays As String = "Days"
    Public Const LFrdt As String = "FrDt"
    Public Const LTodt As String = "ToDt"
    Public Const LPayTo As String = "PayTo"

    Public Const LBAmt As String = "BAmt"
    Public Const LSAmt As String = "SAmt"
    Public Const LIAmt As String = "IAmt"

    Public Const LMonths As String = "Mo"
    Public Const LRate As String = "Rate"

    Public Const LDeed As String = "Deed"
    Public Const LMort As String = "Mort"
    Public Const LRelease As String = "Release"

    Public Const LMoLbl As String = "MoLbl"
    Public Const LPerMoLbl As String = "PerMoLbl"

    Public Const Firm As String = "Firm"
    Public Const HudNameAddress As String = "HudRefSettleNameAdd"
    Public Const LNameAddress As String = "NameAddress"
    Public Const Firm_Address_Horizontal As String = "HFirmAddress"
    Public Const NamesAddress As String = "NamesAddress"
    Public Const NamesAddressHorizontal As String = "HNameAddress"

    Public Const LNames As String = "Names"
    Public Const LName As String = "Name"
    Public Const LPlace As String = "Place"
    Public Const HPlace As String = "HPlace"

    Public Const LSettleDate As String = "SettleDate"
    Public Const LFundDate As String = "FundDate"

    Public Const LAddress As String = "Address"
    Public Const LCityStateZip As String = "CityStateZip"
    Public Const AddressHorizontal As String = "HAddress"
    Public Const AddressVertical As String = "VAddress"

    Public Const FIRM_HEADER As String = "FirmHeader"

    Public Const PHONE_FAX As String = "PhoneFax"

    Public Const LLotCap As String = "LotCaption"
    Public Const LLotVal As String = "LotValue"
    Public Const LBlockCap As String = "BlockCaption"
    Public Const LBlockVal As String = "BlockValue"

    Public Const ESVersion As String = "ESVer"
    Public Const ESVersion1 As String = "ESVer1"

    Public Const LFileNum As String = "FileNum"
    Public Const LLoanNum As String = "LoanNum"
    Public Const LMortInsCaseNum As String = "MortInsCaseNum"

    Public Const LFrom As String = "Fr"
    Public Const LTo As String = "To"

    Public Const Borro1 As String = "Borro1"
    Public Const Borro2 As String = "Borro2"
    Public Const Seller1 As String = "Seller1"
    Public Const Seller2 As String = "Seller2"

    Public Const SettlementAgent As String = "SettlementAgent"

    Public Const CloseDate As String = "CloseDate"
    Public Const PCS As String = "PCS"
    Public Const POC_FOOTNOTE As String = "POCfootnotes"
    Public Const GfeText As String = "GFE"
    Public Const FOOTER_TYPE As String = "FooterType"

    ''' <summary>
    ''' Form feed character. The default GetFieldData returns it as it is, while any other all-blank
    ''' value is replaced with a single space.
    ''' </summary>
    Public Const Page_Break As String = Chr(12)
    ''' <summary>
    ''' Evaluates to "GFE.ZeroTolItems", a two-part tag whose object part equals gGFE. PrintHUD
    ''' therefore sends it to GFEPrint with line L0.
    ''' </summary>
    Public Const GFEZeroTolItems As String = GfeText & FLD_SEPERATOR & "ZeroTolItems"
    Public Const GFETenPerTolItems As String = GfeText & FLD_SEPERATOR & "10PerTolItems"
    Public Const GFENoTolItems As String = GfeText & FLD_SEPERATOR & "NoTolItems"

    Public Const LFedID As String = "FedID"
    Public Const TaxID As String = "TaxID"
    Public Const LAccountNum As String = "AccountNum"
    Public Const LConfirmationID As String = "ConfirmationID"
    Public Const LGrossAllocation As String = "GrossAllocation"
    Public Const LPropertyExchange As String = "PropertyExchange"
    Public Const LClosingDate As String = "ClosingDate"
    Public Const LPropDescription As String = "PropDescription"
    Public Const LSellerPrePaidTax As String = "SellerPrePaidTax"
    Public Const LTaxYear As String = "TaxYear"
    Public Const LSubmissionType As String = "SubmissionType"

    Public Const TransID As String = "TransID"
    Public Const NOTE As String = "Note"

    Public Const TaskList As String = "TaskList"
    ''' <summary>
    ''' Each of these contains the separator, so a tag like "Caselog.FileNum" splits into object
    ''' "Caselog" and field "FileNum".
    ''' </summary>
    Public Const CaselogBorro1 As String = "Caselog.Borro1"
    Public Const CaselogBorro2 As String = "Caselog.Borro2"
    Public Const CaselogSeller1 As String = "Caselog.Seller1"
    Public Const CaselogSeller2 As String = "Caselog.Seller2"
    Public Const CaselogPropAddress As String = "Caselog.PropAddress"
    Public Const CaselogFileNum As String = "Caselog.FileNum"
    Public Const CaselogSettleDate As String = "Caselog.SettleDate"

    Public Const GFEGTotal As String = "GTotal"
    Public Const GFEHTotal As String = "HTotal"
    Public Const GFEGAmt As String = "GAmt"
    Public Const GFEGPerc As String = "Perc"

    Public Const LTIN As String = "Tin"
    Public Const LPhone As String = "Phone"
    Public Const CONTACT_NAME As String = "ContactName"

    Public Const LienTrackCharge As String = "LienTrackCharge"
    Public Const Recording_Fee_Amt As String = "RecordingFee"

    Public Const Total_Inv_Amt As String = "TotalInvAmt"
    Public Const RTBorrower As String = "Borrower"
    Public Const RTBorroAddress As String = "BorrowerAddress"
    Public Const RTESPhone As String = "ESPhone"
    Public Const RTESEmail As String = "ESEmail"
    Public Const RTESFax As String = "ESFax"
    Public Const RTVendorPhone As String = "VendorPhone"
    Public Const RTVendorEmail As String = "VendorEmail"
    Public Const RTVendorFax As String = "VendorFax"
    Public Const RTStatuary As String = "Statuary"
    Public Const PayoffLang As String = "PayoffLang"

    'make it similar to group 200, line1 will be first loan. Line2 add line3 wil be 2nd loan
    Public Const CLender As String = "CLender"
    ''' <summary>
    ''' Object parts for the two mortgage companies, answered by CaseMortgageCompany1 and
    ''' CaseMortgageCompany2 in PrintHUD.
    ''' </summary>
    Public Const MortCompany1 As String = "MortCompany1"
    Public Const MortCompany2 As String = "MortCompany2"

    Public Const OtherAttorney As String = "OtherAttorney"

    ''' <summary>
    ''' Same text as Firm, so either constant reaches the same case in PrintHUD.
    ''' </summary>
    Public Const YourFirm As String = "Firm"
    Public Const Realtor1 As String = "Realtor1" 'list agent
    Public Const Realtor2 As String = "Realtor2" 'sell agent
    Public Const GTitle As String = "GTitle"
    Public Const GRecordingOffice As String = "gRecOffice"
    Public Const GTaxOffice As String = "gTaxOffice"
    Public Const GSurvey As String = "GSurvey"

    Public Const Misc1 As String = "Misc1"
    Public Const Misc2 As String = "Misc2"
    Public Const Misc3 As String = "Misc3"
    Public Const MiscText As String = "MiscText"
    Public Const MiscNum As String = "MiscNum"
    Public Const MiscDate As String = "MiscDate"

    Public Const DocFld As String = "DocFld"
    Public Const WitnessName As String = "WitnessName"
    Public Const WitnessTitle As String = "WitnessTitle"

    Public Const Name1 As String = "Name1"
    Public Const Name2 As String = "Name2"
    Public Const Address1 As String = "Address1"
    Public Const Address2 As String = "Address2"
    Public Const City As String = "City"
    Public Const State As String = "State"
    Public Const Zip As String = "Zip"
    Public Const Phone As String = "Phone"
    Public Const Fax As String = "Fax"
    Public Const EMail As String = "Email"
    Public Const Cell As String = "Cell"
    Public Const TIN As String = "TIN"
    Public Const TinType As String = "TinType"
    Public Const Lot As String = "Lot"
    Public Const Block As String = "Block"
    Public Const LoanNum As String = "LoanNum"
    Public Const DetailDescription As String = "DetailDescription"

    Public Const PREPARER_TITLE As String = "PreparerTitle"
    Public Const PREPARER_INIT As String = "PreparerInitials"

    Public Const TRANSACTION_TYPE As String = "TransType"
    Public Const Website As String = "Website"

    Public Const Paralegal As String = "Paralegal"

    Public Const FLD As String = "Fld"

    Public Const R1 As String = "R1"
    Public Const R2 As String = "R2"

    Public Const TodaysDate As String = "TodaysDate"

    ''' <summary>
    ''' Passed as the data type argument to most object lookups in PrintHUD. It starts as Original
    ''' until a caller sets LoadDataType.
    ''' </summary>
    Protected LoadType_ As Constants.DataType = Constants.DataType.Original
    ''' <summary>
    ''' Case set by the constructor; PrintHUD reads every value from the objects it exposes.
    ''' </summary>
    Protected ParentBO_ As Purchase

    ''' <summary>
    ''' Numbers run from LenderWorksheet = 1 up to None = 13. The names after None reuse earlier
    ''' values, for example FNM = 1 and ReleaseTrackRpt = 12, so converting a value back to a name
    ''' may yield either alias.
    ''' </summary>
    Public Enum PrintType
        LenderWorksheet = 1
        n1099AndCert
        SellerExemption
        Filer1099sRpt
        TaskList
        CaseLog
        CaselogTaskList
        LinkedDocs
        BuyerSummarySheet
        SellerSummarySheet
        BuyerSellerSummarySheet
        ReleaseLiens
        None
        ' names the print screens use
        FNM = LenderWorksheet
        Form1099SLT = n1099AndCert
        SellerExempt = SellerExemption
        SummaryBuyer = BuyerSummarySheet
        SummarySeller = SellerSummarySheet
        SummaryBuyerSeller = BuyerSellerSummarySheet
        TaskListRpt = TaskList
        CaseLogTaskListRpt = CaselogTaskList
        CaseLogRpt = CaseLog
        LinkedDocsRpt = LinkedDocs
        ReleaseTrackRpt = ReleaseLiens
        LinkedDocuments = LinkedDocs
    End Enum

    ''' <summary>
    ''' USLetter shares the value 2 with Letter. PrintHUD only tests for Letter, so any other value,
    ''' Legal included, chooses the legal template.
    ''' </summary>
    Public Enum PaperType
        Legal = 1
        Letter = 2
        USLetter = Letter
    End Enum

    ''' <summary>
    ''' Each override returns a full template path for the paper size; the Addemdum variant gives
    ''' the addendum template.
    ''' </summary>
    MustOverride Function GetTemplateName(ByVal PaperSize As PaperType) As String
    MustOverride Function GetAddemdumTemplateName(ByVal PaperSize As PaperType) As String

    ''' <summary>
    ''' Friend, so only code in the same assembly can create a print object, and it is always tied
    ''' to one Purchase.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub
    Public Property LoadDataType() As Constants.DataType
        Get
            Return LoadType_
        End Get
        Set(ByVal value As Constants.DataType)
            LoadType_ = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a street part from Address1 and Address2 and a city part from City, State and Zip,
    ''' then joins them. Example with Address1CommaCitySateZip and parts A1, A2, C, S, Z: "A1, A2"
    ''' plus "C, S Z" gives "A1, A2, C, S Z". Address1CommaAddress2 gives "A1, A2", a line break,
    ''' then "C, S Z". Any other type puts all three pieces on separate lines. Each argument is
    ''' trimmed, so none may be Nothing.
    ''' </summary>
    Public ReadOnly Property getFullAddress(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal CombinedType As Constants.AddressCombinedType) As String
        Get
            Dim Street As String = ""
            Dim CityStateZip As String = ""

            Street = Address1.Trim
            ' Address2 is appended only when it is not blank. The separator goes in only when
            ' Address1 is also not blank, so a lone Address2 has no leading comma or break.
            If Address2.Trim.Length > 0 Then
                If Street.Trim.Length > 0 Then
                    Select Case CombinedType
                        Case Constants.AddressCombinedType.Address1CommaAddress2, Constants.AddressCombinedType.Address1CommaCitySateZip
                            Street += ", "
                        Case Else
                            Street += vbCrLf
                    End Select
                End If
                Street += Address2.Trim
            End If

            ' City, state and zip are joined with only the separators their neighbours need: C, S,
            ' Z gives "C, S Z"; C and Z with no state give "C, Z"; a lone zip gives "Z".
            CityStateZip = City.Trim
            If State.Trim.Length > 0 Then
                If City.Trim.Length > 0 Then
                    CityStateZip += ", "
                End If
                CityStateZip += State.Trim
            End If
            If Zip.Trim.Length > 0 Then
                If State.Trim.Length > 0 Then
                    CityStateZip += " "
                ElseIf City.Trim.Length > 0 Then
                    CityStateZip += ", "
                End If
                CityStateZip += Zip.Trim
            End If

            Dim fullAddress As String = ""

            ' The street and city parts are separated only when both have text, so a result with
            ' one part has no trailing comma or line break.
            If CityStateZip.Trim.Length > 0 AndAlso Street.Trim.Length > 0 Then
                Select Case CombinedType
                    Case Constants.AddressCombinedType.Address1CommaCitySateZip
                        Street = Street.Trim + ", "
                    Case Else
                        Street = Street.Trim + vbCrLf
                End Select
            End If

            fullAddress = Street + CityStateZip
            Return fullAddress
        End Get
    End Property
    ''' <summary>
    ''' Separators are removed before the name test, so "gLT.gAmtPrinIncluded" becomes
    ''' "gLTgAmtPrinIncluded" and "G300.L3.Fr" becomes "G300L3Fr", both CheckBoxField names.
    ''' Enum.IsDefined matches names case-sensitively.
    ''' </summary>
    Public Function IsCheckBoxField(ByVal FieldName As String) As Boolean
        Dim retv As Boolean = False
        Dim fname As String = FieldName.Replace(FLD_SEPERATOR, "")
        Dim cbk As CheckBoxField = CheckBoxField.gLTgAmtPrinIncluded
        ' The field is a checkbox when its name is a CheckBoxField member other than LastOne.
        ' The test does not use cbk, so the first pass decides.
        Do
            ' LastOne is itself a defined name of CheckBoxField, which is why it has to be
            ' excluded by hand.
            If fname <> "LastOne" AndAlso [Enum].IsDefined(GetType(CheckBoxField), fname) Then
                Return True
            End If
            cbk += 1
        Loop While cbk <= CheckBoxField.LastOne
        Return retv
    End Function
    ''' <summary>
    ''' True for tags ending in ".GFE", ".POCfootnotes" or ".FooterType", and for exactly "GB.ESVer"
    ''' or "GB.ESVer1". For example "G800.L3.GFE" passes, while "G800.L3.Amt" does not.
    ''' </summary>
    Public Function ByPassFontSetting(ByVal FullFieldName As String) As Boolean
        Dim retv As Boolean = False
        ' Or does not short-circuit, so every test runs. A Nothing tag throws on the first
        ' EndsWith call.
        If FullFieldName.EndsWith(FLD_SEPERATOR & GfeText) Or _
        FullFieldName.EndsWith(FLD_SEPERATOR & POC_FOOTNOTE) Or _
        FullFieldName.EndsWith(FLD_SEPERATOR & FOOTER_TYPE) Or _
        FullFieldName = gB & FLD_SEPERATOR & ESVersion Or _
        FullFieldName = gB & FLD_SEPERATOR & ESVersion1 Then
            retv = True
        End If
        Return retv
    End Function


    ''' <summary>
    ''' Each name is a checkbox tag with its separators removed. The values run from 0 to 28, and
    ''' LastOne shares G600L3To's value 28.
    ''' </summary>
    Private Enum CheckBoxField
        gLTgAmtPrinIncluded
        gLTgAmtIntIncluded
        gLTgAmtMortInsIncluded

        gLTgIntRiseNo
        gLTgIntRiseYes
        gLTgBalRiseNo
        gLTgBalRiseYes
        gLTgPIMRiseNo
        gLTgPIMRiseYes
        gLTgPPRiseNo
        gLTgPPRiseYes

        gLTgBPPayNo
        gLTgBPPayYes
        gLTgESCPayNo
        gLTgESCPayYes
        gLTgESCProTax
        gLTgESCHomIns
        gLTgESCFloIns
        gLTgESCIt1
        gLTgESCIt2
        gLTgESCIt3

        GBF
        GBR
        GBU
        GBV
        GBI

        G300L3Fr
        G300L3To
        G600L3Fr
        G600L3To

        LastOne = G600L3To
    End Enum

    ''' <summary>
    '''  return the print field data given the field name
    ''' </summary>
    ''' <value>FieldName</value>
    ''' <returns>return the field value..if the field name is not found throw execption</returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim retv As String = ""
            Dim TypeName As String = ""
            Dim LineName As String = Line0
            Dim FldName As String = ""

            ' CChar takes the first character of the separator string, so only single-character
            ' splitting is done here.
            Dim seplist() As Char = {CChar(FLD_SEPERATOR)}
            Dim flist() As String = FieldName.Split(seplist)
            If flist.Length = 3 Then
                TypeName = flist(0)
                LineName = flist(1)
                FldName = flist(2)
            ElseIf flist.Length = 2 Then
                TypeName = flist(0)
                FldName = flist(1)
            Else
                Throw New Exception(FieldName & " is not valid.")
            End If
            ' Overload resolution sends this call to the three-argument overload, which the
            ' subclass implements.
            retv = Me.GetFieldData(TypeName, LineName, FldName)

            ' To allow to print user defined character after blank check
            ' See HUD.PrintDoc() ByPassField check
            If retv <> PrintBase.Page_Break AndAlso retv.Trim.Length = 0 Then
                retv = Space(1)
            End If

            Return retv
        End Get
    End Property
    ''' <summary>
    '''  return the print field data given the ObjectName , Line no and fieldName
    ''' </summary>
    ''' <value>ObjectName ,LineName and FieldName</value>
    ''' <returns>return the field value..if the field name is not found throw execption</returns>
    ''' <remarks></remarks>
    Default Protected MustOverride ReadOnly Property GetFieldData(ByVal ObjectName As String, ByVal LineName As String, ByVal FieldName As String) As String

End Class
''' <summary>
''' Print source for the HUD settlement form. It maps each object part of a tag to one object of the
''' parent Purchase and lets that object supply the value.
''' </summary>
Public Class PrintHUD
    Inherits PrintBase

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    ''' <summary>
    ''' The file name is appended to the template folder name with no separator added here. Letter
    ''' picks the letter template and every other size picks the legal one.
    ''' </summary>
    Public Overrides Function GetTemplateName(ByVal PaperSize As PaperType) As String
        Dim retv As String = Common.GetAppTemplateFolderName
        If PaperSize = PaperType.Letter Then
            retv &= "HUD1-Letter.txd"
        Else
            retv &= "HUD1-Legal.txd"
        End If
        Return retv
    End Function
    Public Overrides Function GetAddemdumTemplateName(ByVal PaperSize As PaperType) As String
        Dim retv As String = Common.GetAppTemplateFolderName
        If PaperSize = PaperType.Letter Then
            retv &= "addendum1-letter.txd"
        Else
            retv &= "addendum1-legal.txd"
        End If
        Return retv
    End Function
    ''' <summary>
    ''' The first matching case sets retv. Group and party objects receive the line, field and
    ''' LoadDataType. The ledger, set-offs, release-tracking and misc list objects receive only the
    ''' field part. gBroker goes through Lender to its MortgageBroker.
    ''' </summary>
    Default Protected Overrides ReadOnly Property GetFieldData(ByVal ObjectName As String, ByVal LineName As String, ByVal FieldName As String) As String
        Get
            Dim retv As String = Nothing
            Dim caseObj As Purchase = ParentBO_
            Select Case ObjectName
                Case g100
                    retv = caseObj.Group100.GetFieldData(LineName, FieldName, LoadDataType)
                Case g200
                    retv = caseObj.Group200.GetFieldData(LineName, FieldName, LoadDataType)
                Case g300
                    retv = caseObj.Group300.GetFieldData(LineName, FieldName, LoadDataType)
                Case g400
                    retv = caseObj.Group400.GetFieldData(LineName, FieldName, LoadDataType)
                Case g500
                    retv = caseObj.Group500.GetFieldData(LineName, FieldName, LoadDataType)
                Case g600
                    retv = caseObj.Group600.GetFieldData(LineName, FieldName, LoadDataType)
                Case g700
                    retv = caseObj.Group700.GetFieldData(LineName, FieldName, LoadDataType)
                Case g800
                    retv = caseObj.Group800.GetFieldData(LineName, FieldName, LoadDataType)
                Case g900
                    retv = caseObj.Group900.GetFieldData(LineName, FieldName, LoadDataType)
                Case g1000
                    retv = caseObj.Group1000.GetFieldData(LineName, FieldName, LoadDataType)
                Case g1100
                    retv = caseObj.Group1100.GetFieldData(LineName, FieldName, LoadDataType)
                Case g1200
                    retv = caseObj.Group1200.GetFieldData(LineName, FieldName, LoadDataType)
                Case g1300
                    retv = caseObj.Group1300.GetFieldData(LineName, FieldName, LoadDataType)
                Case g1400
                    retv = caseObj.Group1400.GetFieldData(LineName, FieldName, LoadDataType)

                Case gBorro
                    retv = caseObj.Borrower.GetFieldData(LineName, FieldName, LoadDataType)
                Case gSeller
                    retv = caseObj.Seller.GetFieldData(LineName, FieldName, LoadDataType)
                Case gLender
                    retv = caseObj.Lender.GetFieldData(LineName, FieldName, LoadDataType)
                Case gBroker
                    retv = caseObj.Lender.MortgageBroker.GetFieldData(LineName, FieldName, LoadDataType)
                Case gSettle
                    retv = caseObj.SettlementAgent.GetFieldData(LineName, FieldName, LoadDataType)

                Case gProp
                    retv = caseObj.PropertyLocation.GetFieldData(LineName, FieldName, LoadDataType)
                Case gB
                    retv = caseObj.GroupB.GetFieldData(LineName, FieldName, LoadDataType)
                Case gGFE
                    retv = caseObj.GFEPrint.GetFieldData(LineName, FieldName, LoadDataType)
                Case gLT
                    retv = caseObj.GroupLoanTerm.GetFieldData(LineName, FieldName, LoadDataType)

                Case gLedger
                    retv = caseObj.LedgerBO.GetFieldData(FieldName)
                Case gSO
                    retv = caseObj.GroupSetOffs.GetFieldData(FieldName)
                Case RTO
                    retv = caseObj.ReleaseTrackBO.OrderInfo.GetFieldData(FieldName)
                Case RTF
                    retv = caseObj.ReleaseTrackBO.FilerBO.GetFieldData(FieldName)

                Case MortCompany1
                    retv = caseObj.CaseMortgageCompany1.GetFieldData(LineName, FieldName, LoadDataType)
                Case MortCompany2
                    retv = caseObj.CaseMortgageCompany2.GetFieldData(LineName, FieldName, LoadDataType)
                Case CLender
                    retv = caseObj.CaseLender2.GetFieldData(LineName, FieldName, LoadDataType)
                Case OtherAttorney
                    retv = caseObj.OtherAttorney.GetFieldData(LineName, FieldName, LoadDataType)
                Case Firm
                    retv = caseObj.Firm.GetFieldData(LineName, FieldName, LoadDataType)
                Case Realtor1
                    retv = caseObj.Realtor1.GetFieldData(LineName, FieldName, LoadDataType)
                Case Realtor2
                    retv = caseObj.Realtor2.GetFieldData(LineName, FieldName, LoadDataType)
                Case GTitle
                    retv = caseObj.CaseTitle.GetFieldData(LineName, FieldName, LoadDataType)

                Case GRecordingOffice
                    retv = caseObj.RecordingOffice.GetFieldData(LineName, FieldName, LoadDataType)
                Case GTaxOffice
                    retv = caseObj.TaxOffice.GetFieldData(LineName, FieldName, LoadDataType)
                Case GSurvey
                    retv = caseObj.Survey.GetFieldData(LineName, FieldName, LoadDataType)

                Case Misc1
                    retv = caseObj.MiscParty1.GetFieldData(LineName, FieldName, LoadDataType)
                Case Misc2
                    retv = caseObj.MiscParty2.GetFieldData(LineName, FieldName, LoadDataType)
                Case Misc3
                    retv = caseObj.MiscParty3.GetFieldData(LineName, FieldName, LoadDataType)
                Case MiscText
                    retv = caseObj.MiscTexts.GetFieldData(FieldName)
                Case MiscNum
                    retv = caseObj.MiscNumbers.GetFieldData(FieldName)
                Case MiscDate
                    retv = caseObj.MiscDates.GetFieldData(FieldName)

                ' Fixed shortcuts for document fields: "DocFld.TransAmt" reads G100 line L1 Amt,
                ' "DocFld.MortAmount" reads G200 line L2 Amt, and "DocFld.R1.Name2" or
                ' "DocFld.R2.Name2" read the G700 line L1 or L2 description. TodaysDate is the
                ' current date in the short format of the current culture. Any other DocFld
                ' combination leaves retv as Nothing.
                Case DocFld
                    Select Case FieldName
                        Case "TransAmt"
                            retv = caseObj.Group100.GetFieldData(Line1, LAmt, LoadDataType)
                        Case "MortAmount"
                            retv = caseObj.Group200.GetFieldData(Line2, LAmt, LoadDataType)
                        Case Name2
                            Select Case LineName
                                Case R1
                                    retv = caseObj.Group700.GetFieldData(Line1, LDesc, LoadDataType)
                                Case R2
                                    retv = caseObj.Group700.GetFieldData(Line2, LDesc, LoadDataType)
                            End Select
                        Case TodaysDate
                            retv = DateTime.Today.ToShortDateString
                    End Select


            End Select
            ' Only clears the local reference; ParentBO_ still holds the case.
            caseObj = Nothing

            ' Nothing here means that no case matched. The message rebuilds the tag with its line
            ' part, so a two-part tag is reported with L0, for example "GB.L0.Foo".
            If retv Is Nothing Then
                Throw New Exception(ObjectName & FLD_SEPERATOR & LineName & FLD_SEPERATOR & FieldName & " Not an valid field tag.")
            End If
            ' When Common.IsOnlyFromToText accepts the value it is returned empty, and the base
            ' default property then prints it as a single space.
            If Common.IsOnlyFromToText(retv) Then retv = ""
            Return retv
        End Get
    End Property


End Class
