' Holds the print selections for one case and turns field names into printable text read from the
' CaseManager passed to the constructor. Callers set the Boolean print flags through their
' properties. Turning on Sole or Share also inspects the default worksheet, may switch on ODD and
' child care flags, and raises UserNeedRefresh. Dotted names such as "PartA.YourParty.FName" are
' split into up to four parts by SplitFieldName and routed by their first part to the matching
' CaseManager member. Underscore-separated template names go through a smaller dispatch that
' remaps numbered aliases. Helper members format amounts, addresses, ZIP codes, check-box
' characters and enum descriptions for the printed output.
Option Explicit On

Imports System.Windows.Forms

Public Class Print
    ''' <summary>
    ''' Every field lookup and the worksheet check in CheckForODDAndChildCareValues read the case
    ''' through this reference. It is set only by the constructor, so all of those members rely on
    ''' construction having happened with a usable parent. Being Protected, subclasses reach the
    ''' same case through it.
    ''' </summary>
    Protected Manager_ As CaseManager

    ''' <summary>
    ''' Raised only by CheckForODDAndChildCareValues, with Nothing as both sender and arguments.
    ''' Handlers cannot tell from the event which flags changed and have to re-read the flag
    ''' properties themselves.
    ''' </summary>
    Public Event UserNeedRefresh As EventHandler

#Region " Print Case Pages "
    ''' <summary>
    ''' Each print flag starts False and is exposed by a property of the same name without the
    ''' trailing underscore. ClearAll resets every flag in this region directly.
    ''' </summary>
    Private CISPages_ As Boolean = False
    Private HE_ As Boolean = False
    Private ALD_ As Boolean = False

    ''' <summary>
    ''' Flags for the attachments, child-support worksheets and other case documents. Apart from
    ''' ClearAll, the worksheet check in CheckForODDAndChildCareValues and IsAnyPrintValueSelected,
    ''' only their own properties touch them.
    ''' </summary>
    Private CISAttachments_ As Boolean = False
    Private Sole_ As Boolean = False
    Private Share_ As Boolean = False
    ''' <summary>
    ''' ODD_CP_ and ODD_NCP_ can also be switched on indirectly when Sole or Share is turned on and
    ''' the matching worksheet party's obligation amount with ODD is above zero.
    ''' </summary>
    Private ODD_CP_ As Boolean = False
    Private ODD_NCP_ As Boolean = False
    ''' <summary>
    ''' Like the two ODD flags above, these two can be set True by CheckForODDAndChildCareValues
    ''' when that worksheet party's child care cost amount is positive.
    ''' </summary>
    Private Custodial_ChildCare_ As Boolean = False
    Private NonCustodial_ChildCare_ As Boolean = False
    Private ODD_CP_ChildCare_ As Boolean = False
    Private ODD_NCP_ChildCare_ As Boolean = False
    Private HealthCare_ As Boolean = False
    Private ConfLitigantSheet_ As Boolean = False
    Private InsuranceCertification_ As Boolean = False
    Private PriorFamilyActions_ As Boolean = False
    Private EmploymentBenefitSummary_ As Boolean = False
    Private CommisionBonuses_ As Boolean = False
    Private WSSummary_ As Boolean = False
    Private CustodyVisitationForm_ As Boolean = False
    Private SupportOrder_ As Boolean = False
    Private TempSupportOrder_ As Boolean = False
    Private MaritalStdOfLiving_ As Boolean = False
    Private CDRCertification_ As Boolean = False
    Private ComplaintForDivorce_ As Boolean = False
    Private CaseNotes_ As Boolean = False
    Private Income_TaxReport_ As Boolean = False
    Private IncomeTaxAllocation_ As Boolean = False
    Private ClientIntakeForm_ As Boolean = False
    Private TimeLog_ As Boolean = False
    Private WSWarnings_ As Boolean = False

    'Constructor for the Print Case Manager
    Public Sub New(ByVal Parent As CaseManager)
        ' The constructor only stores the parent; no case data is read until a field lookup or the
        ' Sole/Share worksheet check runs.
        Manager_ = Parent
    End Sub

    'Property for whether or not to print the Case CIS Pages and related worksheets
    Public Property CISPages() As Boolean
        Get
            Return CISPages_
        End Get
        Set(ByVal Value As Boolean)
            ' Every setter in this region assigns only when the value differs. For the plain flags
            ' that behaves like a direct assignment. It matters in Sole and Share, where the
            ' worksheet check must run once per change and not on a repeated True.
            If CISPages_ <> Value Then
                CISPages_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain flag with no side effects. It is one of the flags tested by IsAnyPrintValueSelected.
    ''' </summary>
    Public Property HE() As Boolean
        Get
            Return HE_
        End Get
        Set(ByVal Value As Boolean)
            If HE_ <> Value Then
                HE_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain flag. Like HE, it is reset by ClearAll and tested by IsAnyPrintValueSelected.
    ''' </summary>
    Public Property ALD() As Boolean
        Get
            Return ALD_
        End Get
        Set(ByVal Value As Boolean)
            If ALD_ <> Value Then
                ALD_ = Value
            End If
        End Set
    End Property

    'Property for whether or not to print the Case CIS Page Attachments
    Public Property CISAttachments() As Boolean
        Get
            Return CISAttachments_
        End Get
        Set(ByVal Value As Boolean)
            ' Changing the attachments flag does not change the individual attachment flags below
            ' it; each attachment keeps its own selection.
            If CISAttachments_ <> Value Then
                CISAttachments_ = Value
            End If
        End Set
    End Property

    'Property for whether or not to print the Case CIS Page Attachment - Confidential Litigant Sheet
    Public Property ConfLitigantSheet() As Boolean
        Get
            Return ConfLitigantSheet_
        End Get
        Set(ByVal Value As Boolean)
            If ConfLitigantSheet_ <> Value Then
                ConfLitigantSheet_ = Value
            End If
        End Set
    End Property

    Public Property InsuranceCertification() As Boolean
        Get
            Return InsuranceCertification_
        End Get
        Set(ByVal Value As Boolean)
            ' Plain flag for the insurance certification attachment; setting it has no effect on
            ' other selections.
            If InsuranceCertification_ <> Value Then
                InsuranceCertification_ = Value
            End If
        End Set
    End Property
    'Property for whether or not to print the Case CIS Page Attachment - Prior Family Actions
    Public Property PriorFamilyActions() As Boolean
        Get
            Return PriorFamilyActions_
        End Get
        Set(ByVal Value As Boolean)
            If PriorFamilyActions_ <> Value Then
                PriorFamilyActions_ = Value
            End If
        End Set
    End Property

    'Property for whether or not to print the Case CIS Page Attachment - Employment Benefits
    Public Property EmploymentBenefitSummary() As Boolean
        Get
            Return EmploymentBenefitSummary_
        End Get
        Set(ByVal Value As Boolean)
            If EmploymentBenefitSummary_ <> Value Then
                EmploymentBenefitSummary_ = Value
            End If
        End Set
    End Property

    'Property for whether or not to print the Case CIS Page Attachment - Commission/Bonuses
    Public Property CommisionBonuses() As Boolean
        Get
            Return CommisionBonuses_
        End Get
        Set(ByVal Value As Boolean)
            If CommisionBonuses_ <> Value Then
                CommisionBonuses_ = Value
            End If
        End Set
    End Property

    'Property for whether or not to print the Sole Child Support Worksheet
    Public Property Sole() As Boolean
        Get
            Return Sole_
        End Get
        Set(ByVal Value As Boolean)
            If Sole_ <> Value Then
                Sole_ = Value
                ' Only a False-to-True change runs the worksheet check. Sole_ is already True when
                ' the check raises UserNeedRefresh, so handlers see the new state. Turning Sole
                ' off leaves any ODD or child care flags the check switched on still set.
                If Sole_ Then CheckForODDAndChildCareValues()
            End If
        End Set
    End Property

    Public Property Share() As Boolean
        Get
            Return Share_
        End Get
        Set(ByVal Value As Boolean)
            If Share_ <> Value Then
                Share_ = Value
                ' Same rule as Sole. Turning Share on re-runs the worksheet check even when Sole
                ' already did, so an ODD or child care flag cleared in between is switched on
                ' again if its amount is still positive. Turning Share off changes nothing else.
                If Share_ Then CheckForODDAndChildCareValues()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set either by the caller or by CheckForODDAndChildCareValues from the Custodial side of the
    ''' default worksheet. The check never sets it back to False.
    ''' </summary>
    Public Property ODD_CP() As Boolean
        Get
            Return ODD_CP_
        End Get
        Set(ByVal Value As Boolean)
            If ODD_CP_ <> Value Then
                ODD_CP_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Counterpart of ODD_CP for the NonCustodial side of the default worksheet, with the same rule
    ''' that the check only ever switches it on.
    ''' </summary>
    Public Property ODD_NCP() As Boolean
        Get
            Return ODD_NCP_
        End Get
        Set(ByVal Value As Boolean)
            If ODD_NCP_ <> Value Then
                ODD_NCP_ = Value
            End If
        End Set
    End Property

    'Property for whether or not to print the Custodial Child Care Worksheet
    Public Property Custodial_ChildCare() As Boolean
        Get
            Return Custodial_ChildCare_
        End Get
        Set(ByVal Value As Boolean)
            ' Besides direct assignment, CheckForODDAndChildCareValues sets this to True when the
            ' Custodial child care cost amount is above zero. Assigning True again when it is
            ' already set does nothing.
            If Custodial_ChildCare_ <> Value Then
                Custodial_ChildCare_ = Value
            End If
        End Set
    End Property

    'Property for whether or not to print the Non-Custodial Child Care Worksheet
    Public Property NonCustodial_ChildCare() As Boolean
        Get
            Return NonCustodial_ChildCare_
        End Get
        Set(ByVal Value As Boolean)
            ' Set to True by CheckForODDAndChildCareValues when the NonCustodial child care cost
            ' amount is above zero, otherwise left as the caller set it.
            If NonCustodial_ChildCare_ <> Value Then
                NonCustodial_ChildCare_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' ODD_CP_ChildCare and ODD_NCP_ChildCare change only through their own setters and ClearAll.
    ''' The worksheet check does not touch them, and IsAnyPrintValueSelected does not read them.
    ''' </summary>
    Public Property ODD_CP_ChildCare() As Boolean
        Get
            Return ODD_CP_ChildCare_
        End Get
        Set(ByVal Value As Boolean)
            If ODD_CP_ChildCare_ <> Value Then
                ODD_CP_ChildCare_ = Value
            End If
        End Set
    End Property

    Public Property ODD_NCP_ChildCare() As Boolean
        Get
            Return ODD_NCP_ChildCare_
        End Get
        Set(ByVal Value As Boolean)
            If ODD_NCP_ChildCare_ <> Value Then
                ODD_NCP_ChildCare_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain flag, reset by ClearAll. It does not take part in the Or chain of
    ''' IsAnyPrintValueSelected.
    ''' </summary>
    Public Property HealthCare() As Boolean
        Get
            Return HealthCare_
        End Get
        Set(ByVal Value As Boolean)
            If HealthCare_ <> Value Then
                HealthCare_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The court-form flags from here through ComplaintForDivorce are plain stores. Only their
    ''' getters and ClearAll touch their fields, and none of them is tested by
    ''' IsAnyPrintValueSelected.
    ''' </summary>
    Public Property CustodyVisitationForm() As Boolean
        Get
            Return CustodyVisitationForm_
        End Get
        Set(ByVal Value As Boolean)
            If CustodyVisitationForm_ <> Value Then
                CustodyVisitationForm_ = Value
            End If
        End Set
    End Property

    Public Property SupportOrder() As Boolean
        Get
            Return SupportOrder_
        End Get
        Set(ByVal Value As Boolean)
            If SupportOrder_ <> Value Then
                SupportOrder_ = Value
            End If
        End Set
    End Property
    Public Property TempSupportOrder() As Boolean
        Get
            Return TempSupportOrder_
        End Get
        Set(ByVal Value As Boolean)
            If TempSupportOrder_ <> Value Then
                TempSupportOrder_ = Value
            End If
        End Set
    End Property

    Public Property MaritalStdOfLiving() As Boolean
        Get
            Return MaritalStdOfLiving_
        End Get
        Set(ByVal Value As Boolean)
            If MaritalStdOfLiving_ <> Value Then
                MaritalStdOfLiving_ = Value
            End If
        End Set
    End Property

    Public Property CDRCertification() As Boolean
        Get
            Return CDRCertification_
        End Get
        Set(ByVal Value As Boolean)
            If CDRCertification_ <> Value Then
                CDRCertification_ = Value
            End If
        End Set
    End Property
    Public Property ComplaintForDivorce() As Boolean
        Get
            Return ComplaintForDivorce_
        End Get
        Set(ByVal Value As Boolean)
            If ComplaintForDivorce_ <> Value Then
                ComplaintForDivorce_ = Value
            End If
        End Set
    End Property

    'Property for whether or not to print the Case Notes Page
    Public Property CaseNotes() As Boolean
        Get
            Return CaseNotes_
        End Get
        Set(ByVal Value As Boolean)
            ' Plain flag for the case notes page, included in the Or chain of
            ' IsAnyPrintValueSelected.
            If CaseNotes_ <> Value Then
                CaseNotes_ = Value
            End If
        End Set
    End Property

    Public Property Income_TaxReport() As Boolean
        Get
            Return Income_TaxReport_
        End Get
        Set(ByVal Value As Boolean)
            ' Income_TaxReport and IncomeTaxAllocation are separate selections. Both count toward
            ' IsAnyPrintValueSelected, and setting one does not affect the other.
            If Income_TaxReport_ <> Value Then
                Income_TaxReport_ = Value
            End If
        End Set
    End Property

    Public Property IncomeTaxAllocation() As Boolean
        Get
            Return IncomeTaxAllocation_
        End Get
        Set(ByVal Value As Boolean)
            If IncomeTaxAllocation_ <> Value Then
                IncomeTaxAllocation_ = Value
            End If
        End Set
    End Property

    Public Property ClientIntakeForm() As Boolean
        Get
            Return ClientIntakeForm_
        End Get
        Set(ByVal Value As Boolean)
            ' Plain flag. It is reset by ClearAll but not read by IsAnyPrintValueSelected.
            If ClientIntakeForm_ <> Value Then
                ClientIntakeForm_ = Value
            End If
        End Set
    End Property

    Public Property TimeLog() As Boolean
        Get
            Return TimeLog_
        End Get
        Set(ByVal Value As Boolean)
            ' TimeLog and WSWarnings are plain flags that both count toward
            ' IsAnyPrintValueSelected.
            If TimeLog_ <> Value Then
                TimeLog_ = Value
            End If
        End Set
    End Property

    Public Property WSWarnings() As Boolean
        Get
            Return WSWarnings_
        End Get
        Set(ByVal Value As Boolean)
            If WSWarnings_ <> Value Then
                WSWarnings_ = Value
            End If
        End Set
    End Property

    Public Property WSSummary() As Boolean
        Get
            Return WSSummary_
        End Get
        Set(ByVal Value As Boolean)
            ' WSSummary is reset by ClearAll but sits outside the Or chain of
            ' IsAnyPrintValueSelected.
            If WSSummary_ <> Value Then
                WSSummary_ = Value
            End If
        End Set
    End Property
    'Return true if atleast one of the print value is selected
    Public ReadOnly Property IsAnyPrintValueSelected() As Boolean
        Get
            Dim Result As Boolean = False

            ' Result is True as soon as any of the twenty flags in this Or chain is set. Flags
            ' outside the chain, such as HealthCare, SupportOrder, ClientIntakeForm and WSSummary,
            ' do not affect it. For example, with only SupportOrder selected the property returns
            ' False. The non-short-circuit Or evaluates every field, which is harmless since they
            ' are plain reads.
            Result = CISPages_ _
                     Or CISAttachments_ _
                     Or HE_ _
                     Or ALD_ _
                     Or Sole_ _
                     Or Share_ _
                     Or ODD_CP_ _
                     Or ODD_NCP_ _
                     Or Custodial_ChildCare_ _
                     Or NonCustodial_ChildCare_ _
                     Or ConfLitigantSheet_ _
                     Or InsuranceCertification_ _
                     Or EmploymentBenefitSummary_ _
                     Or PriorFamilyActions_ _
                     Or CommisionBonuses_ _
                     Or CaseNotes_ _
                     Or Income_TaxReport_ _
                     Or TimeLog_ _
                     Or WSWarnings_ _
                     Or IncomeTaxAllocation_

            Return Result
        End Get
    End Property

    'Clears all print selections
    Public Sub ClearAll()

        ' ClearAll writes the backing fields directly and bypasses the setters. No worksheet check
        ' runs and UserNeedRefresh is not raised, so any display of the selections must be
        ' refreshed by the caller. All thirty-one flags are reset, including those
        ' IsAnyPrintValueSelected ignores.
        CISPages_ = False
        CISAttachments_ = False
        HE_ = False
        ALD_ = False
        Sole_ = False
        Share_ = False
        ODD_CP_ = False
        ODD_NCP_ = False
        Custodial_ChildCare_ = False
        NonCustodial_ChildCare_ = False
        ODD_CP_ChildCare_ = False
        ODD_NCP_ChildCare_ = False
        HealthCare_ = False
        ConfLitigantSheet_ = False
        InsuranceCertification_ = False
        PriorFamilyActions_ = False
        EmploymentBenefitSummary_ = False
        CommisionBonuses_ = False
        WSSummary_ = False
        CustodyVisitationForm_ = False
        SupportOrder_ = False
        TempSupportOrder_ = False
        MaritalStdOfLiving_ = False
        CDRCertification_ = False
        ComplaintForDivorce_ = False
        CaseNotes_ = False
        Income_TaxReport_ = False
        IncomeTaxAllocation_ = False
        ClientIntakeForm_ = False
        TimeLog_ = False
        WSWarnings_ = False
    End Sub

#End Region

#Region "Field Name Constants"

    ''' <summary>
    ''' Two-section custom number format. A positive value such as 1234 prints as "$1,234". A
    ''' negative value is formatted through the second section, whose literal minus sign is kept, so
    ''' -1234 prints as "($-1,234)". GetPrintAmount and the UnEarnedIncome total use it.
    ''' </summary>
    Public Const MONEY_FORMAT_SIGN As String = "$#,##0;($-#,##0)"
    ''' <summary>
    ''' Same two sections without the currency sign: 1234 prints "1,234" and -1234 prints
    ''' "(-1,234)".
    ''' </summary>
    Public Const AMOUNT_FORMAT_SIGN As String = "#,##0;(-#,##0)"
    ''' <summary>
    ''' The percent sign multiplies by 100 in both sections. 0.1234 prints "12.34%", and -0.05
    ''' prints "(-5.00)%" with the percent sign outside the parentheses.
    ''' </summary>
    Public Const PERCENT_FORMAT As String = "#,##0.00%;(-#,##0.00)%"

    Public Const Unknown As String = "Unknown"
    Public Const TBD As String = "TBD"
    ''' <summary>
    ''' Chr(12) is the form-feed control character, held as a one-character string so it can be
    ''' concatenated into text output.
    ''' </summary>
    Public Const Page_Break As String = Chr(12)
#Region "Form Object Name"

    ''' <summary>
    ''' The first part of a dotted field name must equal one of these object names exactly for
    ''' GetFieldData to route it. The later parts are passed on unchanged to the matching
    ''' CaseManager member. Under the default binary comparison, a differently cased name falls
    ''' through to the invalid-tag exception.
    ''' </summary>
    Public Const CIS As String = "CIS"
    Public Const Attorney As String = "Attorney"
    Public Const Name As String = "Name"
    Public Const Address As String = "Address"
    Public Const City As String = "City"
    Public Const State As String = "State"
    Public Const Zip As String = "Zip"
    Public Const FullAddress As String = "FullAddress"
    Public Const TelNo As String = "TelNo"
    Public Const FaxNo As String = "FaxNo"
    Public Const AttorneyFor As String = "AttorneyFor"
    Public Const Plaintiff As String = "Plaintiff"
    Public Const Defendant As String = "Defendant"
    Public Const DocketNo As String = "DocketNo"
    Public Const County As String = "County"
    Public Const LOCALITY As String = "Locality"
    Public Const CISOf As String = "CISOf"
    Public Const Preparer_A_Is As String = "PreparerA"
    Public Const Preparer_B_Is As String = "PreparerB"

    ''' <summary>
    ''' PartA through PartC5, TA and UnEarnedIncome route a lookup to the matching section of the
    ''' case. TA reaches the tax allocation nested under PartC1, and PartC3 is the only one of these
    ''' that also passes the second sub-object.
    ''' </summary>
    Public Const PartA As String = "PartA"
    Public Const PartB As String = "PartB"
    Public Const PartC As String = "PartC"
    Public Const PartC1 As String = "PartC1"
    Public Const TA As String = "TA"
    Public Const PartC2 As String = "PartC2"
    Public Const PartC3 As String = "PartC3"
    Public Const PartC4 As String = "PartC4"
    Public Const UnEarnedIncome As String = "UnEarnedIncome"
    ''' <summary>
    ''' Total is the only field name honoured for the UnEarnedIncome and Timer objects. Any other
    ''' field under them leaves the result Nothing and raises the invalid-tag exception.
    ''' </summary>
    Public Const Total As String = "Total"
    Public Const PartC5 As String = "PartC5"
    Public Const CaseChildren As String = "CaseChildren"
    Public Const YourParty As String = "YourParty"
    Public Const OtherParty As String = "OtherParty"
    Public Const ThisRelationChild As String = "ThisRelationChild"
    ''' <summary>
    ''' URPARTY and OTHPARTY are short template sub-object names. GetTemplateFieldData rewrites them
    ''' to YourParty and OtherParty before calling PartA.
    ''' </summary>
    Public Const URPARTY As String = "YP"
    Public Const OTHPARTY As String = "OP"

    Public Const WifeName As String = "WifeName"
    Public Const HusbName As String = "HusbName"

    ''' <summary>
    ''' Every name beginning with chk is treated as a check box by IsCheckBoxField, which tests only
    ''' the last part of a split name for that prefix.
    ''' </summary>
    Public Const chkCauseOfAction As String = "chkCauseOfAction"
    Public Const chkParentingTime As String = "chkParentingTime"
    Public Const chkOtherIssues As String = "chkOtherIssues"

    Public Const chkCustody As String = "chkCustody"
    Public Const chkCounselFees As String = "chkCounselFees"
    Public Const chkEquitableDistribution As String = "chkEquitableDistribution"
    Public Const chkChildSupport As String = "chkChildSupport"
    Public Const chkAlimony As String = "chkAlimony"

    Public Const OtherIssuesDesc As String = "OtherIssuesDesc"
    Public Const chkYes As String = "chkYes"
    Public Const chkNo As String = "chkNo"

    Public Const Description As String = "Description"
    Public Const Desc As String = "Desc"
    Public Const Amt As String = "Amt"
    Public Const Amount As String = "Amount"
    Public Const Txt As String = "Txt"

    Public Const chkMand As String = "chkMand"
    ''' <summary>
    ''' Timer is the object name whose Total field returns the time log total. GenInfo routes to
    ''' GeneralInfoBO with the first sub-object.
    ''' </summary>
    Public Const Timer As String = "Timer"
    Public Const GenInfo As String = "GenInfo"

    ''' <summary>
    ''' WifeInfo and HusbandInfo choose the plaintiff or defendant record according to
    ''' GroupAttorney.PlaintiffIs. CourtInfo, YourFirm and OtherAtt route to their own info objects
    ''' under the short object names CT, Firm and OtherAtt.
    ''' </summary>
    Public Const WifeInfo As String = "WifeInfo"
    Public Const HusbandInfo As String = "HusbandInfo"
    Public Const CourtInfo As String = "CT"
    Public Const YourFirm As String = "Firm"
    Public Const OtherAtt As String = "OtherAtt"

    ''' <summary>
    ''' Misc1 to Misc3 pass the first sub-object and field to MiscParty1 to MiscParty3. MiscText,
    ''' MiscNum and MiscDate pass only the field name, so any sub-object part is ignored for them.
    ''' </summary>
    Public Const Misc1 As String = "Misc1"
    Public Const Misc2 As String = "Misc2"
    Public Const Misc3 As String = "Misc3"
    Public Const MiscText As String = "MiscText"
    Public Const MiscNum As String = "MiscNum"
    Public Const MiscDate As String = "MiscDate"

    Public Const DocFld As String = "DocFld"
    ''' <summary>
    ''' DocFld.TodaysDate is the only document-level field. It is filled from the current date, not
    ''' from the case.
    ''' </summary>
    Public Const TodaysDate As String = "TodaysDate"
    ''' <summary>
    ''' Object name wspb routes to the default worksheet's GetFieldData, the same call the DefaultWS
    ''' object name wso makes.
    ''' </summary>
    Public Const DefWS_Party As String = "wspb"

    Public Const CaseOpenDate As String = "CaseOpenDate"

    Public Const ReliefRequested As String = "ReliefRequested"
    Public Const chkVenue_P As String = "chkVenue_P"
    Public Const VENUE_VADDRESS As String = "VenueVadd"
    Public Const VENUE_HADDRESS As String = "VenueHadd"

    Public Const VenueCounty As String = "VenueCounty"
    Public Const CaseName As String = "CaseName"
    Public Const InternalCaseName As String = "InternalCaseName"
    Public Const MARITAL_RESIDENCE_VADDRESS As String = "ResiVAdd"
    Public Const MARITAL_RESIDENCE_HADDRESS As String = "ResiHAdd"
    Public Const IssuesInDispute_H As String = "IssuesInDisputeH"
    Public Const IssuesInDispute_V As String = "IssuesInDisputeV"
    Public Const Agreement As String = "Agreement"
    Public Const Emp1 As String = "Emp1"

    Public Const Emp2 As String = "Emp2"
    Public Const InsThrough As String = "InsThrough"
    Public Const OtherInsDesc As String = "OtherInsDesc"
    Public Const InsAvail As String = "InsAvail"
    Public Const InsAvailDesc As String = "InsAvailDesc"

    Public Const Medical As String = "Medical"
    Public Const Dental As String = "Dental"
    Public Const Life As String = "Life"
    Public Const PresDrug As String = "PresDrug"
    Public Const Disability As String = "Disability"
    Public Const LitigantFiled As String = "LitigantFiled"
    Public Const Dates As String = "Dates"
    Public Const Issues As String = "Issues"
    Public Const FullName As String = "FullName"
    Public Const LastFirstAndMidName As String = "LastFirstAndMidName"

    ''' <summary>
    ''' These three values contain a dot, so a name that starts with one of them fills the object
    ''' and first sub-object parts of the split. For example "PartA.ChildrenThisRelation.X" splits
    ''' into PartA, ChildrenThisRelation and X, and is then routed through the PartA case.
    ''' </summary>
    Public Const ChildrenThisRelation As String = "PartA.ChildrenThisRelation"
    Public Const ThisRelation As String = "PartA.ThisRelation"
    Public Const ChildrenOtherRelation As String = "PartA.ChildrenOtherRelation"
    Public Const N1Desc As String = "N1Desc"
    Public Const N2Amt As String = "N2Amt"
    Public Const N3 As String = "N3"
    Public Const N4 As String = "N4"
    Public Const N5 As String = "N5"
    Public Const N6 As String = "N6"
    Public Const N7 As String = "N7"
    Public Const N8 As String = "N8"
    Public Const N9 As String = "N9"
    Public Const N10 As String = "N10"
    Public Const N11Desc As String = "N11Desc"
    Public Const N12 As String = "N12"
    Public Const N13 As String = "N13"
    Public Const N14 As String = "N14"
    Public Const N15 As String = "N15"
    Public Const N16Desc As String = "N16Desc"

    Public Const Yours As String = "Yours"
    Public Const Spouse As String = "Spouse"
    Public Const Joint As String = "Joint"
    Public Const chkFedFlag As String = "chkFedFlag"
    Public Const chkStateFlag As String = "chkStateFlag"
    Public Const chkW2Flag As String = "chkW2Flag"
    Public Const chkFICAFlag As String = "chkFICAFlag"
    Public Const chkSUIFlag As String = "chkSUIFlag"
    Public Const chkOtherFlag As String = "chkOtherFlag"
    Public Const chkBonusIncluded As String = "chkBonusIncluded"
    Public Const chkBonusNotIncluded As String = "chkBonusNotIncluded"
    Public Const chkBonusNotPaid As String = "chkBonusNotPaid"
    Public Const EarnedIncome As String = "EarnedIncome"
    Public Const TotalIncome As String = "TotalIncome"
    Public Const NetIncome As String = "NetIncome"
    Public Const Year As String = "Year"
    Public Const BonusComments As String = "BonusComments"
    Public Const NetIncomeComments As String = "NetIncomeComments"
    Public Const DedComments As String = "DedComments"

    Public Const c_Income As String = "Income"
    Public Const Deductions As String = "Deductions"
    Public Const FromDate As String = "FromDate"
    Public Const ToDate As String = "ToDate"
    Public Const TaxDed As String = "TaxDed"
    Public Const OtherDed As String = "OtherDed"
    Public Const NumOfDep As String = "NumOfDep"
    Public Const NumOfWeeks As String = "NumOfWeeks"

    Public Const GrossEarnedIncome As String = "GrossEarnedIncome"
    Public Const GrossIncNetTaxes As String = "GrossIncNetTaxes"
    Public Const NetYTDIncome As String = "NetYTDIncome"
    Public Const NetIncomePerMo As String = "NetIncomePerMo"
    Public Const NetIncomePerWk As String = "NetIncomePerWk"
    Public Const NetYTDComments As String = "NetYTDComments"

    Public Const A As String = "A"
    Public Const B As String = "B"
    Public Const C As String = "C"
    Public Const D As String = "D"
    Public Const E As String = "E"
    Public Const F As String = "F"
    Public Const G As String = "G"
    Public Const H As String = "H"
    Public Const I As String = "I"
    Public Const J As String = "J"

    ''' <summary>
    ''' PartD, PartDA, PartDB and PartDC pass both sub-object parts, so their dotted names may use
    ''' all four pieces. PartE, PartF and PartG use only the first sub-object.
    ''' </summary>
    Public Const PartD As String = "PartD"
    Public Const PartDA As String = "PartDA"
    Public Const PartDB As String = "PartDB"
    Public Const PartDC As String = "PartDC"
    Public Const PartE As String = "PartE"
    Public Const PartF As String = "PartF"
    Public Const PartG As String = "PartG"

    Public Const Jt As String = "Jt"
    Public Const Mot As String = "Mot"
    Public Const Fat As String = "Fat"
    Public Const Child As String = "Child"
    Public Const Cur As String = "Cur"
    Public Const Tenant As String = "Tenant"
    Public Const T As String = "T"
    Public Const HomeOwner As String = "HO"
    Public Const TenantOrHomeOwner As String = "TenOrHO"

    Public Const Rent As String = "Rent"
    Public Const Heat As String = "Heat"
    Public Const Gas As String = "Gas"
    Public Const Ins As String = "Ins"
    Public Const Parking As String = "Parking"
    Public Const Other As String = "Other"
    Public Const Other1 As String = "Other1"
    Public Const Other2 As String = "Other2"
    Public Const Other3 As String = "Other3"
    Public Const Other4 As String = "Other4"

    Public Const Mort As String = "Mort"
    Public Const RealEstTax As String = "RealEstTax"
    Public Const OtherMort1 As String = "OtherMort1"
    Public Const OtherMort2 As String = "OtherMort2"
    Public Const OtherMort3 As String = "OtherMort3"

    Public Const Water As String = "Water"
    Public Const Garbage As String = "Garbage"
    Public Const SnowRemoval As String = "SnowRemoval"
    Public Const LawnCare As String = "LawnCare"
    Public Const Maint As String = "Maint"
    Public Const Repairs As String = "Repairs"
    Public Const Tel As String = "Tel"
    Public Const Mobile As String = "Mobile"
    Public Const Svc As String = "Svc"
    Public Const Cable As String = "Cable"
    Public Const Plumber As String = "Plumber"
    Public Const Equipment As String = "Equipment"
    Public Const InternetChgs As String = "InternetChgs"
    Public Const Trans As String = "Trans"
    Public Const AutoPayment As String = "AutoPayment"
    Public Const NumOfVehicles As String = "NumOfVehicles"
    Public Const AutoIns As String = "AutoIns"
    Public Const Reg As String = "Reg"
    Public Const Fuel As String = "Fuel"
    Public Const CommutingExp As String = "CommutingExp"

    Public Const NumChildren As String = "NumChildren"
    Public Const CHK_ChildrenInMarriage As String = "chkChildrenInMarriage"
    Public Const MinorChildCnt As String = "MinorChildCnt"

    Public Const PChildrenCnt As String = "PChildrenCnt"
    Public Const DChildrenCnt As String = "DChildrenCnt"
    Public Const ChlidOrChildren As String = "Child(ren)"
    Public Const VChildrenName As String = "VChildrenName"
    Public Const HChildrenName As String = "HChildrenName"
    Public Const Personal As String = "Pers"
    Public Const DebtService As String = "DebtService"

    Public Const ParentingTimeExp As String = "ParentingTimeExp"
    Public Const ProfExp1 As String = "ProfExp1"
    Public Const ProfExp2 As String = "ProfExp2"
    Public Const TaxReserve As String = "TaxReserve"
    Public Const LifeIns As String = "LifeIns"
    Public Const HealthIns As String = "HealthIns"
    Public Const HomeIns As String = "HomeIns"
    Public Const MiscIns As String = "MiscIns"
    Public Const NonChildDep As String = "NonChildDep"
    Public Const Contrib As String = "Contrib"
    Public Const Gifts As String = "Gifts"
    Public Const ThisFlyObligations As String = "ThisFlyObligations"
    Public Const OtherFlyObligations As String = "OtherFlyObligations"
    Public Const Alcohol As String = "Alcohol"
    Public Const NewsPaper As String = "NewsPaper"
    Public Const Entertainment As String = "Entertainment"

    Public Const DayCare As String = "DayCare"
    Public Const BabySitting As String = "BabySitting"
    Public Const ChildrenLessons As String = "ChildrenLessons"
    Public Const Savings As String = "Savings"
    Public Const PrivateSchool As String = "PrivateSchool"
    Public Const Vacations As String = "Vacations"
    Public Const Camps As String = "Camps"
    Public Const ParentEdu As String = "ParentEdu"
    Public Const ClubDues As String = "ClubDues"
    Public Const MedIns As String = "MedIns"
    Public Const Orthodontic As String = "Orthodontic"
    Public Const Psychiatric As String = "Psychiatric"
    Public Const EyeCare As String = "EyeCare"
    Public Const Help As String = "Help"
    Public Const Sports As String = "Sports"
    Public Const HairCare As String = "HairCare"
    Public Const Clothing As String = "Clothing"
    Public Const Restaurants As String = "Restaurants"
    Public Const SchoolLunch As String = "SchoolLunch"
    Public Const NonPresDrugs As String = "NonPresDrugs"
    Public Const DryCleaning As String = "DryCleaning"
    Public Const Food As String = "Food"
    Public Const PresDrugs As String = "PresDrugs"


    ''' <summary>
    ''' Each of these values contains a dot, so it occupies two of the four parts when
    ''' SplitFieldName splits a name that begins with it. A field appended after it leaves room for
    ''' only one more sub-object.
    ''' </summary>
    Public Const Assets_RealProperty As String = "Assets.RealProperty"
    Public Const Assets_BankAcctsCDs As String = "Assets.BankAcctsCDs"
    Public Const Assets_Vehicles As String = "Assets.Vehicles"
    Public Const Assets_TangiblePersonalProperty As String = "Assets.TPP"
    Public Const Assets_StocksAndBonds As String = "Assets.StocksAndBonds"
    Public Const Assets_PensionRetirementPlans As String = "Assets.PensionPlans"
    Public Const Assets_IRAs As String = "Assets.IRAs"
    Public Const Assets_BusinessesPartnerships As String = "Assets.BusPartnerships"
    Public Const Assets_LifeInsurance As String = "Assets.LifeIns"
    Public Const Assets_LoanReceivables As String = "Assets.LoanReceivables"
    Public Const Assets_Others As String = "Assets.Others"
    Public Const Liabilities_Mortgages As String = "Liabilities.Mortgages"
    Public Const Liabilities_OtherLongTermDebts As String = "Liabilities.OtherLongTermDebts"
    Public Const Liabilities_RevolvingCharges As String = "Liabilities.RevolvingCharges"
    Public Const Liabilities_OtherShortTermDebts As String = "Liabilities.OtherShortTermDebts"
    Public Const Liabilities_Contingent As String = "Liabilities.Contingent"

    Public Const TotalAssets As String = "TotalAssets"
    Public Const TotalSubjectToDistribution As String = "TotalSubjectToDistribution"
    Public Const TotalCISSubjectToDistribution As String = "TotalCISSubjectToDistribution"
    Public Const TotalLiabilitiesSubjectToDistribution As String = "TotalLiabilitiesSubjectToDistribution"
    Public Const NetDistributionTotal As String = "NetDistributionTotal"
    Public Const TotalNotSubjectToDistribution As String = "TotalNotSubjectToDistribution"
    Public Const NetWorthDistribution As String = "NetWorthDistribution"
    Public Const TotalLiabilities As String = "TotalLiabilities"
    Public Const NetEquDisAmttoDE As String = "NetEquDisAmttoDE"
    Public Const NetEquDisAmttoPL As String = "NetEquDisAmttoPL"
    Public Const NetEquDisPertoDE As String = "NetEquDisPertoDE"
    Public Const NetEquDisPertoPL As String = "NetEquDisPertoPL"
    Public Const NetEffDisAmttoDE As String = "NetEffDisAmttoDE"
    Public Const NetEffDisAmttoPL As String = "NetEffDisAmttoPL"
    Public Const NetEffDisPertoDE As String = "NetEffDisPertoDE"
    Public Const NetEffDisPertoPL As String = "NetEffDisPertoPL"

    Public Const Sur_Short_DE As String = "Sur_Short_DE"
    Public Const Sur_Short_PE As String = "Sur_Short_PE"
    Public Const SurShort_DE As String = "SurShort_DE"
    Public Const SurShort_PE As String = "SurShort_PE"
    Public Const Monthly_DebtPmt_DE As String = "Monthly_DebtPmt_DE"
    Public Const Monthly_DebtPmt_PE As String = "Monthly_DebtPmt_PE"

    'For Case Address Doc Fld of Marital Inventory,since same doc is used both for HE & ALD
    Public Const Assets_RealProperty1 As String = "Assets.RealProperty1"
    Public Const Assets_BankAcctsCDs1 As String = "Assets.BankAcctsCDs1"
    Public Const Assets_Vehicles1 As String = "Assets.Vehicles1"
    Public Const Assets_TangiblePersonalProperty1 As String = "Assets.TPP1"
    Public Const Assets_StocksAndBonds1 As String = "Assets.StocksAndBonds1"
    Public Const Assets_PensionRetirementPlans1 As String = "Assets.PensionPlans1"
    Public Const Assets_IRAs1 As String = "Assets.IRAs1"
    Public Const Assets_BusinessesPartnerships1 As String = "Assets.BusPartnerships1"
    Public Const Assets_LifeInsurance1 As String = "Assets.LifeIns1"
    Public Const Assets_LoanReceivables1 As String = "Assets.LoanReceivables1"
    Public Const Assets_Others1 As String = "Assets.Others1"

    Public Const Liabilities_Mortgages1 As String = "Liabilities.Mortgages1"
    Public Const Liabilities_OtherLongTermDebts1 As String = "Liabilities.OtherLongTermDebts1"
    Public Const Liabilities_RevolvingCharges1 As String = "Liabilities.RevolvingCharges1"
    Public Const Liabilities_OtherShortTermDebts1 As String = "Liabilities.OtherShortTermDebts1"
    Public Const Liabilities_Contingent1 As String = "Liabilities.Contingent1"
    Public Const FedStTaxReturn As String = "FedStTaxReturn"
    Public Const W2 As String = "W2"
    Public Const RecentPayStubs As String = "RecentPayStubs"
    Public Const CorpBenefit As String = "CorpBenefit"
    Public Const InsCov As String = "InsCov"
    Public Const FamilyActions As String = "FamilyActions"

    Public Const WageExecution As String = "WageExecution"
    Public Const PaymentSchedule As String = "PaymentSchedule"
    Public Const App9H As String = "App9H"

    ''' <summary>
    ''' Worksheet object names. wso and wspb reach the default worksheet. oddc and oddn reach the
    ''' ODD data of its Custodial and NonCustodial parties, and CCCWC and CCCWNC reach their
    ''' ChildCareMain.
    ''' </summary>
    Public Const Est As String = "est"
    Public Const DefaultWS As String = "wso"
    Public Const WS_ODD_CP As String = "oddc"
    Public Const WS_ODD_NCP As String = "oddn"
    Public Const WS_CP_CC As String = "CCCWC"
    Public Const WS_NCP_CC As String = "CCCWNC"

    Public Const FedNJFicaTable As String = "FedNJFicaTable"
    Public Const FedNJTable As String = "FedNJTable"
    Public Const FedTable As String = "FedTable"
    Public Const NonTaxableTable As String = "NonTaxableTable"
    Public Const EndNotes As String = "EndNotes"

    Public Const TaxMethod As String = "TaxMethod"
    Public Const TaxableTotal As String = "TaxableTotal"
    Public Const NonTaxableTotal As String = "NonTaxableTotal"
    Public Const FICA_Tax As String = "FICATax"
    Public Const FED_Tax As String = "FEDTax"
    Public Const State_Tax As String = "StateTax"
    Public Const FICA_Income As String = "FICA_In"
    Public Const State_Income As String = "State_In"
    Public Const ComTaxIXH As String = "ComTaxIXH"

    ''' <summary>
    ''' When EN is the last part of a dotted name, GetFieldData hands the whole name to
    ''' EndNotes.GetIndexValue and skips the object dispatch.
    ''' </summary>
    Public Const EN As String = "EN"

    Public Const JudgeInfo As String = "JI"
    Public Const ClerkInfo As String = "CL"
    Public Const Name_Address_Vertical As String = "VNameAddress"
    Public Const Firm_Address_Vertical As String = "VFirmAddress"
    Public Const Name_Firm_Address_Vertical As String = "VNameFirmAddress"
    Public Const Name_Address_Horizontal As String = "HNameAddress"
    Public Const Firm_Address_Horizontal As String = "HFirmAddress"
    Public Const Address_Vertical As String = "VAddress"
    Public Const Address_Horizontal As String = "HAddress"
    Public Const Name_Firm_Address_Horizontal As String = "HNameFirmAddress"
    Public Const FILE_NUM As String = "FileNum"
    Public Const Name1 As String = "Name1"
    Public Const Name2 As String = "Name2"
    Public Const VAddress As String = "VAddress"
    Public Const HAddress As String = "HAddress"
    Public Const V_BIRTH_ADDRESS As String = "VBirthAddress"
    Public Const H_BIRTH_ADDRESS As String = "HBirthAddress"
    Public Const BIRTH_STATE As String = "BirthState"
    Public Const PHONE_FAX As String = "PhoneFax"
    Public Const OtherAttNOtes As String = "OtherAttNOtes"
    Public Const FirmName As String = "FirmName"
    Public Const chkGender As String = "chkGender"
    Public Const CityStateZip As String = "CityStateZip"
    Public Const FIRM_HEADER As String = "FirmHeader"
    Public Const FIRM_LOGO As String = "Logo"
    Public Const FIRM_SIGN As String = "Signature"
    Public Const FIRM_FOOTER As String = "Footer"

    Public Const FLD As String = "Fld" 'used to create field collection for liteverno 
    Public Const Status_P_D As String = "PorD"
    Public Const PartANotesLblValue As String = "CIS: Part A"
    Public Const PartBNotesLblValue As String = "CIS: Part B"
    Public Const PartC1ToC4NotesLblValue As String = "CIS: Part C, 1-4"
    Public Const PartC5NotesLblValue As String = "CIS: Part C, 5"
    Public Const PartDAToDBNotesLblValue As String = "CIS: Part D, A-B"
    Public Const PartDCNotesLblValue As String = "CIS: Part D, C"
    Public Const AssetsNotesLblValue As String = "CIS: Assets"
    Public Const LiabilitiesNotesLblValue As String = "CIS: Liabilities"
    Public Const PartF_GNotesLblValue As String = "CIS: Part F"
    Public Const ConfLitigantNotesLblValue As String = "CIS ATTACHMENT – Confidential Litigant Info"
    Public Const AddInfoNotesLblValue As String = "CIS ATTACHMENT – Confidential Litigant - Additional Info"
    Public Const LitigantChildrenNotesLblValue As String = "CIS ATTACHMENT – Confidential Litigant - Children Info"
    Public Const InsCertNotesLblValue As String = "CIS ATTACHMENT – Insurance Certification"
    Public Const PriorActionsNotesLblValue As String = "CIS ATTACHMENT – Prior/Pending Family Action"
    Public Const EmpBenefitsNotesLblValue As String = "CIS ATTACHMENT – Employment Benefits"
    Public Const CommBonusNotesLblValue As String = "CIS ATTACHMENT – Commissions/Bonuses"
    Public Const CaseInfoNotesLblValue As String = "CIS WORKSHEET – Case Info"
    Public Const IncomeNotesLblValue As String = "CIS WORKSHEET – Income"
    Public Const SoleNotesLblValue As String = "CIS WORKSHEET – Sole"
    Public Const SharedNotesLblValue As String = "CIS WORKSHEET – Shared"
    Public Const CPODDNotesLblValue As String = "CIS WORKSHEET – CP ODD"
    Public Const NCPODDNotesLblValue As String = "CIS WORKSHEET – NCP ODD"
    Public Const IncomeNotes As String = "IncomeNotes"
    Public Const CaseInfoNotes As String = "CaseInfoNotes"
    Public Const ODD_CPNotes As String = "ODD_CPNotes"
    Public Const ODD_NCPNotes As String = "ODD_NCPNotes"
    Public Const Notes_Label As String = "Notes_Label"
    Public Const Notes As String = "Notes"
    Public Const Assets As String = "Assets"
    Public Const Liabilities As String = "Liabilities"
    Public Const InternalCaseNotes As String = "InternalCaseNotes"
    Public Const TimerLog As String = "TimeLog"
    Public Const WS_Alerts As String = "WS_Alerts"
    Public Const PartE_Assets As String = "PartE.Assets"
    Public Const PartE_Liabilities As String = "PartE.Liabilities"
    Public Const LitigantChildrenNotes As String = "LitigantChildren.Notes"

    ''' <summary>
    ''' These wso-prefixed names resolve through the DefaultWS case. "wso.IncomeNotes" splits into
    ''' object wso and field IncomeNotes. "wso.so.Notes_Label" adds so as the first sub-object
    ''' passed to the worksheet's GetFieldData.
    ''' </summary>
    Public Const WSO_CaseInfoNotes As String = "wso.CaseInfoNotes"
    Public Const WSO_so_Notes_Label As String = "wso.so.Notes_Label"
    Public Const WSO_sh_Notes_Label As String = "wso.sh.Notes_Label"
    Public Const WSO_IncomeNotes As String = "wso.IncomeNotes"
    Public Const WSO_ODD_CPNotes As String = "wso.ODD_CPNotes"
    Public Const WSO_ODD_NCPNotes As String = "wso.ODD_NCPNotes"
    Public Const PriorFamilyActions_Items As String = "PriorFamilyActions.Items"
    Public Const WorksheetSummary_Items As String = "WorksheetSummary.Items"
    Public Const PartyDetails_Items As String = "PartyDetails.Items"
    Public Const CommissionBonuses As String = "CommissionBonuses"
    Public Const Details As String = "Details"
    Public Const CorpBenefits As String = "CorpBenefits"
    Public Const CorporateBenefits As String = "CorporateBenefits"
    Public Const FringeBenefits As String = "FringeBenefits"
    Public Const strPriorFamilyActions As String = "PriorFamilyActions"
    Public Const Comments As String = "Comments"
    Public Const ConfLitigant As String = "ConfLitigant"
    Public Const sCaseInfo As String = "CaseInfo"
    Public Const LitigantInfo As String = "LitigantInfo"
    Public Const DomesticViolence As String = "DomesticViolence"
    Public Const EmpInfo As String = "EmpInfo"
    Public Const DepInfo As String = "DepInfo"
    Public Const DrivingInfo As String = "DrivingInfo"
    Public Const CS As String = "CS"
    Public Const chkPlaintiff As String = "chkPlaintiff"
    Public Const chkDefendant As String = "chkDefendant"
    Public Const chkHusband As String = "chkHusband" 'Not Used
    Public Const Status_H_W As String = "HorW"
    Public Const Plaintiff_H_W As String = "PL_HorW" 'Not Used
    Public Const chkPE_H As String = "chkPE_H"
    Public Const PE_Attorney As String = "PEAtt"
    Public Const RE_Attorney As String = "REAtt"
    Public Const chkRE_H As String = "chkRE_H"
    Public Const CHK_PE_Is_Custodial As String = "chkPE_C"
    Public Const CHK_DE_Is_Custodial As String = "chkRE_C"
    Public Const PE_C_NC As String = "pe_c_nc"
    Public Const DA_C_NC As String = "da_c_nc"
    Public Const Defendant_H_W As String = "DE_HorW" 'Not Used
    Public Const ConfidentialLitigantSheet As String = "ConfidentialLitigantSheet"
    Public Const LitigantProfile As String = "LitigantProfile"
    Public Const AdditionalInfo As String = "AdditionalInfo"
    Public Const InsCoverage As String = "InsCoverage"
    Public Const PriorActions As String = "PriorActions"
    Public Const Health As String = "Health"
    Public Const LicenseNum As String = "LicenseNum"
    Public Const LicensePlateNum As String = "LicensePlateNum"
    Public Const Model As String = "Model"
    Public Const Make As String = "Make"
    Public Const Phone As String = "Phone"
    Public Const License1 As String = "License1"
    Public Const License2 As String = "License2"
    Public Const License3 As String = "License3"
    Public Const License4 As String = "License4"
    Public Const SSN As String = "SSN"
    Public Const DOB As String = "DOB"
    Public Const PlaceOfBirth As String = "PlaceOfBirth"
    Public Const Sex As String = "Sex"
    Public Const Race As String = "Race"
    Public Const Height As String = "Height"
    Public Const Weight As String = "Weight"
    Public Const EyeColor As String = "EyeColor"
    Public Const HairColor As String = "HairColor"
    Public Const LitigantAddress As String = "LitigantAddress"
    Public Const MothersMaiden As String = "MothersMaiden"
    Public Const PolicyNo As String = "PolicyNo"
    Public Const GroupNo As String = "GroupNo"
    ''' <summary>
    ''' Used as a prefix, this splits into object LitigantProfile and sub-object ChildrenInfo, which
    ''' GetFieldData passes to ConfidentialLitigantSheet.LitigantProfile.
    ''' </summary>
    Public Const LitigantProfile_Children As String = "LitigantProfile.ChildrenInfo"
    ''' <summary>
    ''' Appended after "Object.Field" in the exception text, and the leading space keeps the parts
    ''' apart. A failed PartA lookup of FName reads "PartA.FName Not a valid field tag."
    ''' </summary>
    Public Const InValidFieldTag As String = " Not a valid field tag."
    ''' <summary>
    ''' Caption prefixes ending in a colon and a space, ready to be followed directly by a value.
    ''' </summary>
    Public Const lblNameOfCompany As String = "Name Of Company: "
    Public Const lblAddress As String = "Address: "
    Public Const lblPolicyNumber As String = "Policy Number: "
    Public Const lblBeneficiary As String = "Beneficiary: "
    Public Const lblFaceAmount As String = "Face Amount: "
    Public Const lblNameOfInsured As String = "Name Of Insured: "
    Public Const lblPolicyOwner As String = "Policy Owner: "
    Public Const lblSecBeneficiary As String = "2nd Beneficiary: "
    Public Const lblPolicyTerm As String = "Policy Term: "
    Public Const LawsuitThresholdYes As String = "LawsuitThresholdYes"
    Public Const LawsuitThresholdNo As String = "LawsuitThresholdNo"
    Public Const LienHolderFullAddress As String = "LienHolderFullAddress"
    Public Const UmbrellaCovYes As String = "UmbrellaCovYes"
    Public Const UmbrellaCovNo As String = "UmbrellaCovNo"
    Public Const UseOfVehPers As String = "UseOfVehPers"
    Public Const UseOfVehBus As String = "UseOfVehBus"
    Public Const UseOfVehPersOrBus As String = "UseOfVehPersOrBus"
    Public Const MortgageeAddress As String = "MortgageeAddress"
    Public Const CovResAddress As String = "colCovResAddress"

    ''' <summary>
    ''' "True" and "False" are the texts that CStr produces for Boolean values, which the implicit
    ''' String-to-Boolean test in the check-box helpers converts back.
    ''' </summary>
    Public Const TrueString As String = "True"
    Public Const FalseString As String = "False"

    Public Const EarnInc As String = "EarnInc"
    Public Const UnEarnInc As String = "UnEarnInc"
    Public Const TotalInc As String = "TotalInc"

    Public Const Mand As String = "Mand"
    Public Const Source As String = "Source"
    Public Const PayFreq As String = "PayFreq"

    Public Const Y As String = "Y"
    Public Const N As String = "N"
    Public Const YP As String = "YP"
    Public Const OP As String = "OP"

    Public Const Statement As String = "Statement"
    Public Const Divorce As String = "Divorce"
    Public Const Marriage As String = "Marriage"
    Public Const PriorDates As String = "PriorDates"
    Public Const BirthDate As String = "BirthDate"
    Public Const OtherBDate As String = "OtherBDate"
    Public Const Separation As String = "Separation"
    Public Const Complaint As String = "Complaint"

    Public Const Cause As String = "Cause"
    Public Const Custody As String = "Custody"
    Public Const ParentTime As String = "ParentTime"
    Public Const Alimony As String = "Alimony"
    Public Const ChildSup As String = "ChildSup"
    Public Const Distrib As String = "Distrib"
    Public Const CounselFees As String = "CounselFees"
    Public Const OtherDesc As String = "OtherDesc"
    Public Const Yes As String = "Yes"
    Public Const No As String = "No"
    Public Const YesNo As String = "YesNo"

    Public Const Att As String = "Att"
    Public Const FName As String = "FName"
    Public Const MName As String = "MName"
    Public Const LName As String = "LName"
    Public Const RWith As String = "RWith"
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

    Public Const Pay As String = "Pay"
    Public Const Weekly As String = "Weekly"
    Public Const Every2Weeks As String = "Every2Weeks"
    Public Const TwicePerMo As String = "TwicePerMo"
    Public Const Monthly As String = "Monthly"
    Public Const Fed As String = "Fed"
    Public Const FICA As String = "FICA"
    Public Const SUI As String = "SUI"
    Public Const Medicare As String = "Medicare"
    Public Const FedFlag As String = "FedFlag"
    Public Const StateFlag As String = "StateFlag"
    Public Const FICAFlag As String = "FICAFlag"
    Public Const SUIFlag As String = "SUIFlag"
    Public Const MedicareFlag As String = "MedicareFlag"
    Public Const OtherFlag As String = "OtherFlag"

    Public Const Chk1 As String = "chk1"
    Public Const Chk2 As String = "chk2"
    Public Const Chk3 As String = "chk3"
    Public Const PayCheckDate As String = "PayCheckDate"
    Public Const GrossPay As String = "GrossPay"
    Public Const Bonus As String = "Bonus"

    Public Const Inc As String = "Inc"
    Public Const NotInc As String = "NotInc"
    Public Const NotPaid As String = "NotPaid"

    Public Const DA As String = "DA"
    Public Const DB As String = "DB"
    Public Const DC As String = "DC"
    Public Const Park As String = "Park"
    Public Const OMort1 As String = "OMort1"
    Public Const OMort2 As String = "OMort2"
    Public Const OMort3 As String = "OMort3"
    Public Const SnowRemo As String = "SnowRemo"
    Public Const Plum As String = "Plum"
    Public Const Equ As String = "Equ"
    Public Const IChgs As String = "IChgs"
    Public Const TOrHO As String = "TOrHO"
    Public Const Auto As String = "Auto"
    Public Const CExp As String = "CExp"
    Public Const P As String = "P"
    Public Const PDrugs As String = "PDrugs"
    Public Const NPDrugs As String = "NPDrugs"
    Public Const SLunch As String = "SLunch"
    Public Const Rest As String = "Rest"
    Public Const Cloth As String = "Cloth"
    Public Const DryClean As String = "DryClean"
    Public Const Psy As String = "Psy"
    Public Const Ortho As String = "Ortho"
    Public Const PSchool As String = "PSchool"
    Public Const CLessons As String = "CLessons"
    Public Const BabySitt As String = "BabySitt"
    Public Const Entertain As String = "Entertain"
    Public Const NChildDep As String = "NChildDep"
    Public Const FlyOblig As String = "FlyOblig"
    Public Const OFlyOblig As String = "OFlyOblig"
    Public Const DService As String = "DService"
    Public Const ParentExp As String = "ParentExp"
    Public Const BonusComm As String = "BonusComm"

    Public Const OtherStateFlag As String = "OtherStateFlag"
    Public Const Other1Flag As String = "Other1Flag"
    Public Const Other2Flag As String = "Other2Flag"
    Public Const PayPeriod As String = "PayPeriod"
    Public Const OState As String = "OState"

    Public Const Owner As String = "Owner"
    Public Const Exempt As String = "Exempt"
    Public Const Value As String = "Value"
    Public Const Status As String = "Status"
    Public Const EvaDt As String = "Evadt"
    Public Const Estimated As String = "Estimated"
    Public Const Mopayment As String = "Mopayment"
    Public Const Ownd As String = "Ownd"

    Public Const SpecialProb As String = "SpecialProb"
    Public Const ThruEmployer As String = "ThruEmployer"
    Public Const PersonalDesc As String = "PersonalDesc"
    Public Const PersonalAndBusiness As String = "Personal and Business"
    Public Const LH As String = "LH"
    Public Const LHAdd1 As String = "LHAdd1"
    Public Const LHCity As String = "LHCity"
    Public Const LHState As String = "LHState"
    Public Const LHZip As String = "LHZip"
    Public Const UmbCoverage As String = "UmbCoverage"
    Public Const LSuitThreshold As String = "LSuitThreshold"
    Public Const CoveredAdd1 As String = "CoveredAdd1"
    Public Const CoveredCity As String = "CoveredCity"
    Public Const CoveredState As String = "CoveredState"
    Public Const CoveredZip As String = "CoveredZip"
    Public Const JewelryCov As String = "JewelryCov"
    Public Const LiabilityCov As String = "LiabilityCov"
    Public Const ContentsCov As String = "ContentsCov"
    Public Const UmbCovFlag As String = "UmbCovFlag"
    Public Const DwellingCov As String = "DwellingCov"
    Public Const MortgageeSt As String = "MortgageeSt"
    Public Const CISliteverno As String = "CISliteverno"
    Public Const RP1 As String = "RP1"
    Public Const RP2 As String = "RP2"
    Public Const RP3 As String = "RP3"
    Public Const RP4 As String = "RP4"
    Public Const BA1 As String = "BA1"
    Public Const BA2 As String = "BA2"
    Public Const BA3 As String = "BA3"
    Public Const BA4 As String = "BA4"
    Public Const BA5 As String = "BA5"
    Public Const BA6 As String = "BA6"
    Public Const V1 As String = "V1"
    Public Const V2 As String = "V2"
    Public Const V3 As String = "V3"
    Public Const V4 As String = "V4"
    Public Const TPP1 As String = "TPP1"
    Public Const TPP2 As String = "TPP2"
    Public Const TPP3 As String = "TPP3"
    Public Const TPP4 As String = "TPP4"
    Public Const TPP5 As String = "TPP5"
    Public Const TPP6 As String = "TPP6"
    Public Const TPP7 As String = "TPP7"
    Public Const TPP8 As String = "TPP8"
    Public Const SB1 As String = "SB1"
    Public Const SB2 As String = "SB2"
    Public Const SB3 As String = "SB3"
    Public Const SB4 As String = "SB4"
    Public Const SB5 As String = "SB5"
    Public Const SB6 As String = "SB6"
    Public Const SB7 As String = "SB7"
    Public Const SB8 As String = "SB8"
    Public Const SB9 As String = "SB9"
    Public Const SB10 As String = "SB10"
    Public Const SB11 As String = "SB11"
    Public Const SB12 As String = "SB12"
    Public Const PRP1 As String = "PRP1"
    Public Const PRP2 As String = "PRP2"
    Public Const PRP3 As String = "PRP3"
    Public Const PRP4 As String = "PRP4"
    Public Const PRP5 As String = "PRP5"
    Public Const PRP6 As String = "PRP6"
    Public Const IRAS1 As String = "IRAS1"
    Public Const IRAS2 As String = "IRAS2"
    Public Const IRAS3 As String = "IRAS3"
    Public Const IRAS4 As String = "IRAS4"
    Public Const IRAS5 As String = "IRAS5"
    Public Const BPPP1 As String = "BPPP1"
    Public Const BPPP2 As String = "BPPP2"
    Public Const BPPP3 As String = "BPPP3"
    Public Const LI1 As String = "LI1"
    Public Const LI2 As String = "LI2"
    Public Const LI3 As String = "LI3"
    Public Const LI4 As String = "LI4"
    Public Const LR1 As String = "LR1"
    Public Const LR2 As String = "LR2"
    Public Const LR3 As String = "LR3"
    Public Const LR4 As String = "LR4"
    Public Const O1 As String = "O1"
    Public Const O2 As String = "O2"
    Public Const O3 As String = "O3"
    Public Const O4 As String = "O4"
    Public Const O5 As String = "O5"
    Public Const REM1 As String = "REM1"
    Public Const REM2 As String = "REM2"
    Public Const REM3 As String = "REM3"
    Public Const REM4 As String = "REM4"
    Public Const OLTD1 As String = "OLTD1"
    Public Const OLTD2 As String = "OLTD2"
    Public Const OLTD3 As String = "OLTD3"
    Public Const OLTD4 As String = "OLTD4"
    Public Const OLTD5 As String = "OLTD5"
    Public Const RC1 As String = "RC1"
    Public Const RC2 As String = "RC2"
    Public Const RC3 As String = "RC3"
    Public Const RC4 As String = "RC4"
    Public Const RC5 As String = "RC5"
    Public Const RC6 As String = "RC6"
    Public Const RC7 As String = "RC7"
    Public Const RC8 As String = "RC8"
    Public Const OSTD1 As String = "OSTD1"
    Public Const OSTD2 As String = "OSTD2"
    Public Const OSTD3 As String = "OSTD3"
    Public Const OSTD4 As String = "OSTD4"
    Public Const OSTD5 As String = "OSTD5"
    Public Const OSTD6 As String = "OSTD6"
    Public Const CL1 As String = "CL1"
    Public Const CL2 As String = "CL2"
    Public Const CL3 As String = "CL3"
    Public Const CL4 As String = "CL4"
    Public Const CL5 As String = "CL5"
    Public Const CL6 As String = "CL6"
    Public Const CL7 As String = "CL7"
    Public Const EA As String = "EA"
    Public Const HEI1 As String = "HEI1"
    Public Const HEI2 As String = "HEI2"
    Public Const HOI1 As String = "HOI1"
    Public Const HOI2 As String = "HOI2"

    Public Const AI1 As String = "AI1"
    Public Const AI2 As String = "AI2"
    Public Const MI1 As String = "MI1"
    Public Const MI2 As String = "MI2"

    Public Const TAX_ALLOCATION As String = "TaxAllocation"
    Public Const SelfEmpInc As String = "SelfEmpInc"
    Public Const TaxableInt As String = "TaxableInt"
    Public Const TaxExemptInt As String = "TaxExemptInt"
    Public Const OrdDiv As String = "OrdDiv"
    Public Const QualDiv As String = "QualDiv"
    Public Const TaxableRefunds As String = "TaxableRefunds"
    Public Const AlimonyRecd As String = "AlimonyRecd"
    Public Const CapGain As String = "CapGain"
    Public Const OtherGain As String = "OtherGain"
    Public Const IRADistrib As String = "IRADistrib"
    Public Const TaxIRADistrib As String = "TaxIRADistrib"
    Public Const Pensions As String = "Pensions"
    Public Const TaxPensions As String = "TaxPensions"
    Public Const Rental As String = "Rental"
    Public Const FarmInc As String = "FarmInc"
    Public Const UnEmp As String = "UnEmp"
    Public Const SSBenefits As String = "SSBenefits"
    Public Const TaxSSBenefits As String = "TaxSSBenefits"
    Public Const OtherInc As String = "OtherInc"
    Public Const FedInc As String = "FedInc"
    Public Const SSDeductions As String = "SSDeductions"
    Public Const StInc As String = "StInc"
    Public Const MedDeductions As String = "MedDeductions"
    Public Const OtherStWithdraw As String = "OtherStWithdraw"

    Public Const GrossEarnedInc_S As String = "GrossEarnedInc_S"
    Public Const GrossEarnedInc_Y As String = "GrossEarnedInc_Y"
    Public Const GrossEarnedInc_J As String = "GrossEarnedInc_J"
    Public Const TotalTaxAlloc_Y As String = "TotalTaxAlloc_Y"
    Public Const TotalTaxAlloc_S As String = "TotalTaxAlloc_S"
    Public Const TotalTaxAlloc_J As String = "TotalTaxAlloc_J"
    Public Const TotalTaxableInc_Y As String = "TotalTaxableInc_Y"
    Public Const TotalTaxableInc_S As String = "TotalTaxableInc_S"
    Public Const TotalTaxableInc_J As String = "TotalTaxableInc_J"
    Public Const PerTotalTaxableInc_Y As String = "PerTotalTaxableInc_Y"
    Public Const PerTotalTaxableInc_S As String = "PerTotalTaxableInc_S"
    Public Const PerTotalTaxableInc_J As String = "PerTotalTaxableInc_J"
    Public Const TotalInc_Y As String = "TotalInc_Y"
    Public Const TotalInc_S As String = "TotalInc_S"
    Public Const TotalInc_J As String = "TotalInc_J"
    Public Const DirectTaxDed_Y As String = "DirectTaxDed_Y"
    Public Const DirectTaxDed_S As String = "DirectTaxDed_S"
    Public Const DirectTaxDed_J As String = "DirectTaxDed_J"
    Public Const TotalIncTax_Y As String = "TotalIncTax_Y"
    Public Const TotalIncTax_S As String = "TotalIncTax_S"
    Public Const TotalIncTax_J As String = "TotalIncTax_J"

#End Region

#Region "Template Fields"
    'constant for template field
    Private Const t_Seprator As String = "_"
    ''' <summary>
    ''' Five spaces replace a blank template value in GetTemplateFieldData, so a blank value always
    ''' comes back as exactly this string and never as an empty string.
    ''' </summary>
    Public Const t_FieldEmptyValue As String = "     "

    ''' <summary>
    ''' Template names for the children blocks of different forms. Nothing in this class dispatches
    ''' on them.
    ''' </summary>
    Public Const t_DivComp_Children As String = "DivComp_Children"
    Public Const t_STDOR_Children As String = "STDOR_Children"
    Public Const t_CVP_Children As String = "CVP_Children"

    'Object constant
    Private Const t_Att As String = "Att"
    Private Const t_PA As String = "PA"
    Private Const t_PB As String = "PB"
    Private Const t_LitPro As String = "LP"
    Friend Const t_LitInfo As String = "LitInfo"
    'Part A constant
    Private Const t_ThisRelationChild As String = "This"
    Friend Const t_ChildCnt As String = "ChildCnt"
    ''' <summary>
    ''' FN is rewritten to FullName only for an indexed child, and marryDt to "marriageDate" only
    ''' under the Dates sub-object.
    ''' </summary>
    Private Const t_FullName As String = "FN"
    Private Const t_marriageDt As String = "marryDt"

    'Attorney 
    Private Const t_AttName1 As String = "Name1"
    Private Const t_AttName2 As String = "Name2"
    Private Const t_AttName3 As String = "Name3"
    Private Const t_AttName4 As String = "Name4"
    Private Const t_AttName5 As String = "Name5"
    Private Const t_AttFor1 As String = "AttorneyFor1"
    Private Const t_AttFor2 As String = "AttorneyFor2"
    Private Const t_CISOf1 As String = "CISOf1"
    Private Const t_Plaintiff1 As String = "Plaintiff1"
    Private Const t_Plaintiff2 As String = "Plaintiff2"
    Private Const t_Plaintiff3 As String = "Plaintiff3"
    Private Const t_Defendant1 As String = "Defendant1"
    Private Const t_Defendant2 As String = "Defendant2"

#End Region

#End Region

#Region "Public functions"

    ''' <summary>
    ''' Gets the Actual CIS Data for the FullFieldName passed
    ''' </summary>
    ''' <value>The name of the full field.</value>
    ''' <returns>Actual string value,empty string if value is not set
    ''' Throw exception if invalid tag is passed</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GetFieldData(ByVal FullFieldName As String) As String
        Get
            Dim Result As String = ""
            Dim ObjName As String = ""
            Dim SubObjName1 As String = ""
            Dim SubObjName2 As String = ""
            Dim FldName As String = ""

            ' Dotted names are split on "." here. Template names use the underscore separator in
            ' GetTemplateFieldData instead.
            Dim separator() As Char = {"."c}
            ' Example split: "PartA.YourParty.FName" gives ObjName PartA, SubObjName1 YourParty,
            ' an empty SubObjName2 and FldName FName.
            SplitFieldName(FullFieldName, separator, ObjName, SubObjName1, SubObjName2, FldName)

            ' A name with no dot, or with more than three dots, leaves ObjName empty and is
            ' rejected here. This happens before the endnote check, so endnote names also need an
            ' object part.
            If ObjName.Trim().Length() = 0 Then
                Throw New Exception("" + FullFieldName + " is not valid.")
            End If

            ' Endnote names are resolved from the full unsplit name, so the object and sub-object
            ' parts matter only to EndNotes and are not routed below.
            If FldName = EN Then
                Result = Manager_.EndNotes.GetIndexValue(FullFieldName)
                Return Result
            End If

            Result = GetFieldData(ObjName, SubObjName1, SubObjName2, FldName)
            If Result Is Nothing Then
                Throw New Exception(ObjName + "." + FldName + InValidFieldTag)
            End If

            Return Result
        End Get

    End Property

    ''' <summary>
    ''' Splits FullFieldName into object name and field name
    ''' </summary>
    ''' <param name="FullFieldName">Name of the full field.</param>
    ''' <param name="ObjName">Name of the obj.</param>
    ''' <param name="FldName">Name of the FLD.</param>
    ''' <remarks></remarks>
    Private Sub SplitFieldName(ByVal FullFieldName As String, ByVal separator As Char(), ByRef ObjName As String, ByRef SubObjName1 As String, ByRef SubObjName2 As String, ByRef FldName As String)
        ' Split keeps empty segments, so "PartA..FName" gives three pieces with an empty first
        ' sub-object. That name is then routed to PartA with an empty sub-object name.
        Dim pieces() As String = FullFieldName.Split(separator)

        ' Four pieces fill every part. Three leave SubObjName2 untouched, and two leave both
        ' sub-objects untouched. The ByRef outputs keep whatever the caller passed for unfilled
        ' parts, which for every caller here is an empty string.
        If pieces.Length() = 4 Then
            ObjName = pieces(0)
            SubObjName1 = pieces(1)
            SubObjName2 = pieces(2)
            FldName = pieces(3)
        ElseIf pieces.Length() = 3 Then
            ObjName = pieces(0)
            SubObjName1 = pieces(1)
            FldName = pieces(2)
        ElseIf pieces.Length() = 2 Then
            ObjName = pieces(0)
            FldName = pieces(1)
        Else
            ' One piece, or five or more, lands here. Only FldName is set, to the whole input, and
            ' ObjName keeps its incoming empty value, which the public lookups then reject.
            FldName = FullFieldName
        End If
    End Sub

    Protected ReadOnly Property GetTemplatePath() As String
        Get
            ' Folder named Forms under the directory of the running executable. The trailing
            ' backslash lets callers append a file name directly.
            Return Application.StartupPath & "\Forms\"
        End Get
    End Property

    Protected ReadOnly Property GetFieldData(ByVal ObjectName As String, ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            ' ReturnValue stays Nothing when the object name matches no case, or when a matched
            ' case has no branch for the field. The check after the Select turns that into the
            ' invalid-tag exception.
            Dim ReturnValue As Object = Nothing
            With Manager_
                Select Case ObjectName
                    Case CIS
                        ' Uses the manager's default indexed property with only the field name.
                        ' Sub-object parts of a CIS name are ignored.
                        ReturnValue = Manager_(FieldName)
                    Case Attorney
                        ' GroupAttorney receives an empty sub-object, so any sub-object part in an
                        ' Attorney name has no effect.
                        ReturnValue = .GroupAttorney("", FieldName)

                    Case PartA
                        ReturnValue = .PartA(SubObjName1, FieldName)

                    Case PartB
                        ReturnValue = .PartB(SubObjName1, FieldName)

                    Case PartC
                        ReturnValue = .PartC(SubObjName1, FieldName)

                    Case PartC1
                        ' PartC1 and TA go one level deeper into PartC. TA reaches the
                        ' TaxAllocation held by PartC1, and both receive only the first
                        ' sub-object.
                        ReturnValue = .PartC.PartC1(SubObjName1, FieldName)

                    Case TA
                        ReturnValue = .PartC.PartC1.TaxAllocation(SubObjName1, FieldName)

                    Case PartC2
                        ReturnValue = .PartC.PartC2(SubObjName1, FieldName)

                    Case PartC3
                        ' PartC3 is the only PartC member given both sub-object parts.
                        ReturnValue = .PartC.PartC3(SubObjName1, SubObjName2, FieldName)

                    Case UnEarnedIncome
                        If FieldName = Total Then
                            ' The total is formatted here rather than by the section, so 1500
                            ' prints "$1,500" and -1500 prints "($-1,500)".
                            ReturnValue = Format(.PartC.UnEarnedIncome.TotalCurrentValue, MONEY_FORMAT_SIGN)
                        End If

                    Case PartC5
                        ReturnValue = .PartC.PartC5(SubObjName1, FieldName)

                    Case PartD
                        ReturnValue = .PartD(SubObjName1, SubObjName2, FieldName)

                    Case PartDA
                        ReturnValue = .PartD.PartDA(SubObjName1, SubObjName2, FieldName)

                    Case PartDB
                        ReturnValue = .PartD.PartDB(SubObjName1, SubObjName2, FieldName)

                    Case PartDC
                        ReturnValue = .PartD.PartDC(SubObjName1, SubObjName2, FieldName)

                    Case PartE
                        ReturnValue = .PartE(SubObjName1, FieldName)

                    Case PartF
                        ReturnValue = .PartF(SubObjName1, FieldName)

                    Case PartG
                        ReturnValue = .PartG(SubObjName1, FieldName)

                    Case strPriorFamilyActions
                        ' Only Comments is read from the summary object. Any other field under
                        ' PriorFamilyActions falls through to the exception.
                        Select Case FieldName
                            Case Comments
                                ReturnValue = .PriorPendingActionsSummary.Comments
                        End Select

                    Case CorpBenefits
                        ReturnValue = .EmploymentBenefitsSummary(SubObjName1, FieldName)

                    Case CommissionBonuses
                        ReturnValue = .CommissionSummary(SubObjName1, FieldName)

                    Case ConfidentialLitigantSheet
                        ReturnValue = .ConfidentialLitigantSheet(SubObjName1, SubObjName2, FieldName)

                    Case LitigantProfile
                        ReturnValue = .ConfidentialLitigantSheet.LitigantProfile(SubObjName1, SubObjName2, FieldName)

                    Case AdditionalInfo
                        ReturnValue = .ConfidentialLitigantSheet.AdditionalInfo(SubObjName1, SubObjName2, FieldName)

                    Case InsCoverage
                        ReturnValue = .InsuranceCertification.InsCoverage(SubObjName1, SubObjName2, FieldName)

                    Case PriorActions
                        ' PriorActions goes through the summary's indexed property with both
                        ' sub-objects, unlike the PriorFamilyActions object name, which reads only
                        ' Comments.
                        ReturnValue = .PriorPendingActionsSummary(SubObjName1, SubObjName2, FieldName)

                    Case DefaultWS
                        ' Each worksheet case asks WorksheetsList for the default worksheet at the
                        ' moment of the lookup, so a change of default worksheet affects the next
                        ' field read.
                        ReturnValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet().GetFieldData(SubObjName1, FieldName) 'wso.(GetFieldData Default WorkSheet)

                    Case WS_ODD_CP
                        ReturnValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet().Custodial.GetODDFieldData(SubObjName1, FieldName) 'oddc.(GetODDFieldData of Custodial Parent in DWS )

                    Case WS_ODD_NCP
                        ReturnValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet().NonCustodial.GetODDFieldData(SubObjName1, FieldName) 'oddn.(GetODDFieldData of NonCustodial parent in DWS )

                    Case WS_CP_CC
                        ' The ChildCareMain cases pass only FieldName, so sub-object parts in
                        ' CCCWC and CCCWNC names are ignored.
                        ReturnValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet().Custodial.ChildCareMain(FieldName)

                    Case WS_NCP_CC
                        ReturnValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet().NonCustodial.ChildCareMain(FieldName)

                    Case Timer
                        If FieldName = Total Then
                            ' The total time is formatted with two decimals, so 2.5 prints "2.50".
                            ReturnValue = Format(.TimerBO.TotalTimeSpent, "0.00")
                        End If

                    Case GenInfo
                        ReturnValue = .GeneralInfoBO(SubObjName1, FieldName)

                        'wspb.(WorkSheetPartyBO of DWS by side)
                    Case DefWS_Party
                        ReturnValue = .ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet().GetFieldData(SubObjName1, FieldName)

                    Case WifeInfo
                        ' For WifeInfo, a PlaintiffIs of Defendant reads PlaintiffInfoBO and a
                        ' PlaintiffIs of Plaintiff reads DefendantInfoBO. Any other value leaves
                        ' Nothing and raises the exception.
                        Select Case .GroupAttorney.PlaintiffIs
                            Case ElbeZa.CIS.Common.PL_DE.Defendant
                                ReturnValue = .PlaintiffInfoBO(SubObjName1, FieldName)
                            Case ElbeZa.CIS.Common.PL_DE.Plaintiff
                                ReturnValue = .DefendantInfoBO(SubObjName1, FieldName)
                        End Select
                    Case HusbandInfo
                        ' HusbandInfo is the mirror of WifeInfo. A PlaintiffIs of Plaintiff reads
                        ' PlaintiffInfoBO, and a PlaintiffIs of Defendant reads DefendantInfoBO.
                        Select Case .GroupAttorney.PlaintiffIs
                            Case ElbeZa.CIS.Common.PL_DE.Plaintiff
                                ReturnValue = .PlaintiffInfoBO(SubObjName1, FieldName)
                            Case ElbeZa.CIS.Common.PL_DE.Defendant
                                ReturnValue = .DefendantInfoBO(SubObjName1, FieldName)
                        End Select
                    Case CourtInfo
                        ReturnValue = .CourtInfoBO(SubObjName1, FieldName)
                    Case YourFirm
                        ReturnValue = .AttorneyInfoBO(SubObjName1, FieldName)
                    Case OtherAtt
                        ReturnValue = .OtherAttorneyBO(SubObjName1, FieldName)

                    Case Misc1
                        ReturnValue = .MiscParty1(SubObjName1, FieldName)

                    Case Misc2
                        ReturnValue = .MiscParty2(SubObjName1, FieldName)

                    Case Misc3
                        ReturnValue = .MiscParty3(SubObjName1, FieldName)

                    Case MiscText
                        ReturnValue = .MiscTexts(FieldName)

                    Case MiscNum
                        ReturnValue = .MiscNumbers(FieldName)

                    Case MiscDate
                        ReturnValue = .MiscDates(FieldName)

                    Case DocFld
                        Select Case FieldName
                            Case TodaysDate
                                ' The short date format follows the current culture of the running
                                ' thread.
                                ReturnValue = DateTime.Today.ToShortDateString
                        End Select
                End Select
            End With

            If ReturnValue Is Nothing Then
                Throw New Exception(ObjectName + "." + FieldName + InValidFieldTag)
            End If

            ' CStr converts the returned object with the current culture. A Boolean becomes "True"
            ' or "False", which the check-box helpers can convert back.
            Return CStr(ReturnValue)


        End Get
    End Property


    ''' <summary>
    ''' Determines whether the specified full field name is a check box field.
    ''' </summary>
    ''' <param name="FullFieldName">Full name of the field.</param>
    ''' <param name="separator">The separator of the name parts.</param>
    ''' <returns>
    ''' 	<c>true</c> if the field is a check box field; otherwise, <c>false</c>.
    ''' </returns>
    ''' <remarks>if field name starts with chk it is checkbox</remarks>
    Private Function IsCheckBoxField(ByVal FullFieldName As String, ByVal separator As Char()) As Boolean
        Dim ReturnValue As Boolean = False
        ' Only the last part of the split name is tested, using the given separator. A name with
        ' too many parts yields the whole input, so the prefix test then applies to its first
        ' characters.
        Dim FieldName As String = Me.GetFieldName(FullFieldName, separator)
        ' StartsWith is case-sensitive. "PartA.YourParty.chkYes" is a check box, while
        ' "PartA.YourParty.ChkYes" is not.
        ReturnValue = FieldName.StartsWith("chk")


        Return ReturnValue
    End Function
    ''' <summary>
    ''' Determines whether [is check box field] [the specified full field name].
    ''' </summary>
    ''' <param name="FullFieldName">Full name of the field.</param>
    ''' <returns>
    ''' 	<c>true</c> if [is check box field] [the specified full field name]; otherwise, <c>false</c>.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function IsCheckBoxField(ByVal FullFieldName As String) As Boolean
        ' Uses the dotted separator of GetFieldData. IsTemplateCheckBoxField passes the underscore
        ' instead.
        Dim separator() As Char = {"."c}
        Return IsCheckBoxField(FullFieldName, separator)
    End Function

    Private ReadOnly Property GetFieldName(ByVal FullFieldName As String, ByVal separator As Char()) As String
        Get
            Dim Result As String = ""
            Dim ObjName As String = ""
            Dim SubObjName1 As String = ""
            Dim SubObjName2 As String = ""
            Dim FldName As String = ""

            ' Reuses SplitFieldName and discards everything except the field part. For example
            ' "PB_Sub_chkX" with an underscore separator yields chkX.
            SplitFieldName(FullFieldName, separator, ObjName, SubObjName1, SubObjName2, FldName)
            Result = FldName

            Return Result
        End Get
    End Property

    Public ReadOnly Property GetCheckBoxCharacter(ByVal FieldValue As String) As String
        Get
            ' Starts from "£" and switches to "T" only when FieldValue converts to True.
            Dim Result As String = "£"
            Try
                ' If on a String relies on implicit conversion. "True" and "False" convert, and
                ' numeric text converts with nonzero as True. Other text, including an empty
                ' string, throws InvalidCastException, which the empty Catch swallows so the
                ' default character is returned.
                If FieldValue Then
                    Result = "T"
                End If
            Catch ex As Exception

            End Try
            Return Result
        End Get
    End Property
    'for templates
    Public ReadOnly Property GetCheckBoxCharacter1(ByVal FieldValue As String) As String
        Get
            ' Template variant with the same conversion rules as GetCheckBoxCharacter. It returns
            ' "[x]" for a value that converts to True and "[ ]" otherwise, including unconvertible
            ' text.
            Dim Result As String = "[ ]"
            Try
                If FieldValue Then
                    Result = "[x]"
                End If
            Catch ex As Exception

            End Try
            Return Result
        End Get
    End Property

    Public Function GetPrintAmount(ByVal objAmount As Object) As String
        Dim strAmount As String = ""
        ' Database nulls print as nothing instead of failing the numeric conversion below.
        If objAmount Is DBNull.Value Then Return ""
        ' Both Nothing and empty text give IsNullOrEmpty True, so either returns an empty string.
        If String.IsNullOrEmpty(CStr(objAmount)) Then Return ""
        ' CInt rounds half to even, so 1234.5 prints "$1,234" and 1235.5 prints "$1,236".
        ' Non-numeric text raises InvalidCastException, and values outside the Integer range raise
        ' OverflowException; neither is caught here.
        strAmount = Format(CInt(objAmount), MONEY_FORMAT_SIGN)

        Return strAmount
    End Function

    ''' <summary>
    ''' All five string arguments are trimmed, so none may be Nothing. Horizontal example: "10 Main
    ''' St", "Apt 2", City "Town", State "NJ", Zip "123456789" gives "10 Main St, Apt 2, Town, NJ
    ''' 12345-6789". With Vertical the second comma becomes a line break.
    ''' </summary>
    Public Function GetFullAddress(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal CombinedType As Common.AddressCombinedType) As String
        Dim HalfAddress As String = ""
        Dim FullAddress As String = ""

        HalfAddress = Address1.Trim
        ' The second address line is appended only when non-blank, and a separator is added only
        ' when the first line is also non-blank. So a blank first line leaves just the second line
        ' with no leading separator.
        If Address2.Trim.Length > 0 Then
            If HalfAddress.Trim.Length > 0 Then
                Select Case CombinedType
                    ' Vertical and Horizontal both join the two street lines with a comma. Any
                    ' other layout puts them on separate lines.
                    Case Common.AddressCombinedType.Vertical, Common.AddressCombinedType.Horizontal
                        HalfAddress += ", "
                    Case Else
                        HalfAddress += vbNewLine
                End Select
            End If
            HalfAddress += Address2.Trim
        End If

        Dim CityStateZipCode As String = ""
        CityStateZipCode = City.Trim
        ' State follows City after ", " only when City is present, so "NJ" alone stays "NJ".
        If State.Trim.Length > 0 Then
            If City.Trim.Length > 0 Then CityStateZipCode += ", "
            CityStateZipCode += State.Trim
        End If

        If Zip.Trim.Length > 0 Then
            ' A ZIP follows the state after a single space. Without a state it follows the city
            ' after ", ", as in "Town, 12345", or stands alone.
            If State.Trim.Length > 0 Then
                CityStateZipCode += " "
            Else
                If City.Trim.Length > 0 Then CityStateZipCode += ", "
            End If
            CityStateZipCode += GetFormattedZip(Zip)
        End If

        ' Despite its name, lineTerminator holds the trimmed street part plus the separator for
        ' the city line. It stays empty when there is no street part.
        Dim lineTerminator As String = ""
        FullAddress = HalfAddress
        If CityStateZipCode.Trim.Length > 0 Then
            If HalfAddress.Trim.Length > 0 Then
                Select Case CombinedType
                    Case Common.AddressCombinedType.Horizontal
                        ' Only Horizontal keeps the city line on the same line. Vertical and every
                        ' other layout start it on a new line.
                        lineTerminator = HalfAddress.Trim & ", "
                    Case Else
                        lineTerminator = HalfAddress.Trim & vbNewLine
                End Select
            End If
            ' When the city, state and ZIP part is blank, FullAddress stays as the street part
            ' alone.
            FullAddress = lineTerminator & CityStateZipCode
        End If

        Return FullAddress
    End Function

    ''' <summary>
    ''' Declared without an As clause, so the result is typed Object. The input must not be Nothing
    ''' because it is trimmed before any length check.
    ''' </summary>
    Friend Function GetFormattedZip(ByVal strZip As String)
        Dim FZip As String = strZip
        Dim ZipLength As Integer = 5
        strZip = strZip.Trim
        ' Only text longer than five characters is split. "12345" and "123" come back trimmed and
        ' unchanged.
        If strZip.Trim.Length > ZipLength Then
            Dim Left As String = strZip.Substring(0, ZipLength)
            Dim SecondLen As Integer = strZip.Trim.Length - ZipLength
            ' TrimStart removes hyphens already present after the first five characters. Both
            ' "123456789" and "12345-6789" become "12345-6789", and "123456" becomes "12345-6".
            Left += "-" & strZip.Substring(ZipLength, SecondLen).TrimStart("-"c)

            FZip = Left.Trim
        Else
            FZip = strZip.Trim
        End If

        Return FZip
    End Function
    Public ReadOnly Property GetCountyDescription(ByVal County As Common.County) As String
        Get
            Dim Result As String = ""
            ' CapeMay is spelled out with a space and upper case, and Atlantic yields an empty
            ' string. Every other county prints its enum member name as written, via ToString.
            Select Case County
                Case Common.County.CapeMay
                    Result = "CAPE MAY"
                Case Common.County.Atlantic
                    Result = ""
                Case Else
                    Result = County.ToString
            End Select
            Return Result
        End Get
    End Property

    Public ReadOnly Property GetTaxMethodDesc(ByVal TaxMethod As Common.TaxMethodType) As String
        Get
            Dim Result As String = ""
            ' CircE and App9H get hyphenated captions, and Other prints the Other constant text.
            ' Any other tax method value returns an empty string.
            Select Case TaxMethod
                Case Common.TaxMethodType.CircE
                    Result = "Circ-E"
                Case Common.TaxMethodType.App9H
                    Result = "App-9H"
                Case Common.TaxMethodType.Other
                    Result = Other
            End Select
            Return Result
        End Get
    End Property
    Public ReadOnly Property GetCPNCPStatus(ByVal status As Common.CustodialParentIs, ByVal type As Common.CustNonCustType) As String
        Get
            Dim Result As String = ""
            ' Maps the custodial side and the asked-for role to a letter. With the plaintiff
            ' custodial, the custodial role is "P" and the non-custodial role "D"; with the
            ' defendant custodial the letters swap. Any other status returns an empty string.
            Select Case status
                Case Common.CustodialParentIs.Plaintiff
                    If type = Common.CustNonCustType.Custodial Then
                        Result = "P"
                    Else
                        Result = "D"
                    End If
                Case Common.CustodialParentIs.Defendant
                    If type = Common.CustNonCustType.Custodial Then
                        Result = "D"
                    Else
                        Result = "P"
                    End If
            End Select
            Return Result
        End Get
    End Property

    Public ReadOnly Property GetMaritalFilingDesc(ByVal MaritalFiling As Common.MaritalFilingType) As String
        Get
            Dim Result As String = ""
            ' Each filing type maps to a single letter. Values other than the three listed return
            ' an empty string.
            Select Case MaritalFiling
                Case Common.MaritalFilingType.Single
                    Result = "S"
                Case Common.MaritalFilingType.Married
                    Result = "M"
                Case Common.MaritalFilingType.Head_of_Household
                    Result = "H"
            End Select
            Return Result
        End Get
    End Property
    ''' <summary>
    ''' Called only from the Sole and Share setters on a change to True. The four flags are assigned
    ''' through their properties, which have no side effects, and are only ever set True here. A
    ''' zero or negative amount leaves the current selection as it is. The amounts come from
    ''' Manager_.DefaultWorkSheet, so that worksheet and its parties must exist when Sole or Share
    ''' is turned on.
    ''' </summary>
    Private Sub CheckForODDAndChildCareValues()
        If Manager_.DefaultWorkSheet.Custodial.ChildSupportObligationAmountWithODD > 0 Then ODD_CP = True
        If Manager_.DefaultWorkSheet.NonCustodial.ChildSupportObligationAmountWithODD > 0 Then ODD_NCP = True
        If Manager_.DefaultWorkSheet.Custodial.ChildCareMain.ChildCareCost.GetAmount > 0 Then Custodial_ChildCare = True
        If Manager_.DefaultWorkSheet.NonCustodial.ChildCareMain.ChildCareCost.GetAmount > 0 Then NonCustodial_ChildCare = True

        ' Raised even when no flag changed, so listeners refresh after every Sole or Share
        ' activation.
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

#Region "template"
    Public ReadOnly Property GetTemplateFieldData(ByVal FieldName As String) As String
        Get
            Dim Result As String = ""
            Dim ObjName As String = ""
            Dim SubObjName1 As String = ""
            Dim SubObjName2 As String = ""
            Dim FldName As String = ""


            ' CChar takes the first character of the separator constant, so template names are
            ' split on the underscore.
            Dim separator() As Char = {CChar(t_Seprator)}
            ' Example split: "Att_Plaintiff2" gives object Att and field Plaintiff2.
            ' "PA_This_2_FN" fills all four parts with PA, This, 2 and FN.
            SplitFieldName(FieldName, separator, ObjName, SubObjName1, SubObjName2, FldName)

            ' A template name with no underscore, or with more than three, leaves ObjName empty
            ' and is rejected. So field names that contain underscores themselves cannot be
            ' reached by this path.
            If ObjName.Trim().Length() = 0 Then
                Throw New Exception("" + FieldName + " is not valid.")
            End If

            Result = GetTemplateFieldData(ObjName, SubObjName1, SubObjName2, FldName)
            ' The inner property throws rather than returning Nothing, so Result is always a
            ' string here. Blank or whitespace-only values become the five-space placeholder.
            If Result.Trim.Length = 0 Then
                Result = t_FieldEmptyValue
            End If

            Return Result
        End Get

    End Property

    ''' <summary>
    ''' Gets the template field data.
    ''' </summary>
    ''' <param name="ObjectName">Name of the object.</param>
    ''' <param name="SubObjName1">Name of the gen sub obj.</param>
    ''' <param name="SubObjName2">Name of the sub obj2.</param>
    ''' <param name="FieldName">Name of the field.</param>
    ''' <remarks></remarks>
    Private ReadOnly Property GetTemplateFieldData(ByVal ObjectName As String, ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            ' Same Nothing-means-invalid rule as the dotted GetFieldData, but only the Att, PA, PB
            ' and LP object names are recognised.
            Dim ReturnValue As Object = Nothing
            With Manager_
                Select Case ObjectName
                    Case t_Att
                        ' Numbered aliases collapse onto one attorney field. Field names not
                        ' listed pass through unchanged to GroupAttorney.
                        Select Case FieldName
                            Case t_Plaintiff1, t_Plaintiff2 _
                                 , t_Plaintiff3
                                FieldName = Plaintiff
                            Case t_Defendant1, t_Defendant2
                                FieldName = Defendant

                            Case t_AttName1, t_AttName2, t_AttName3, t_AttName4, t_AttName5
                                FieldName = Name

                            Case t_AttFor1, t_AttFor2
                                FieldName = AttorneyFor
                            Case t_CISOf1
                                FieldName = CISOf
                        End Select
                        ' Like the dotted Attorney case, GroupAttorney receives an empty
                        ' sub-object, so only the field name matters.
                        ReturnValue = .GroupAttorney("", FieldName)

                    Case t_PA
                        Select Case SubObjName1
                            Case t_ThisRelationChild
                                ' Without an index part, the field is read for the this-relation
                                ' children as a group.
                                If SubObjName2.Trim.Length() = 0 Then
                                    ReturnValue = .PartA.Children(ElbeZa.CIS.Common.ChildParty.ThisRelation, FieldName)
                                    If FieldName = t_ChildCnt Then
                                        ' A child count of zero is printed as the word No, while
                                        ' any other count prints as its number, for example 3.
                                        If ReturnValue = 0 Then
                                            ReturnValue = No
                                        End If
                                    End If
                                Else
                                    If FieldName = t_FullName Then
                                        FieldName = FullName
                                    End If
                                    ' The index part must be numeric text. "PA_This_2_FN" reads
                                    ' FullName for child index 2, while text such as
                                    ' "PA_This_x_FN" raises InvalidCastException from CInt.
                                    ReturnValue = .PartA.Children(ElbeZa.CIS.Common.ChildParty.ThisRelation, CInt(SubObjName2), FieldName)
                                End If


                            Case Dates
                                ' Under Dates only marryDt is renamed, to "marriageDate". Other
                                ' date field names pass through to PartA unchanged.
                                If FieldName = t_marriageDt Then
                                    FieldName = "marriageDate"
                                End If
                                ReturnValue = .PartA(SubObjName1, FieldName)
                            Case URPARTY
                                ' The short template sub-object is replaced with the full PartA
                                ' sub-object name before the lookup. OTHPARTY below is handled the
                                ' same way.
                                SubObjName1 = YourParty
                                ReturnValue = .PartA(SubObjName1, FieldName)

                            Case OTHPARTY
                                SubObjName1 = OtherParty
                                ReturnValue = .PartA(SubObjName1, FieldName)
                        End Select

                    Case t_PB
                        ' PB passes the sub-object and field straight to PartB with no alias
                        ' remapping.
                        ReturnValue = .PartB(SubObjName1, FieldName)

                    Case t_LitPro
                        ' LP uses both sub-object parts, matching the dotted LitigantProfile
                        ' lookup.
                        ReturnValue = .ConfidentialLitigantSheet.LitigantProfile(SubObjName1, SubObjName2, FieldName)
                End Select
            End With

            ' Any unrecognised object, PA sub-object or field that leaves Nothing ends here with
            ' the object and the possibly remapped field name in the message.
            If ReturnValue Is Nothing Then
                Throw New Exception(ObjectName + "." + FieldName + InValidFieldTag)
            End If

            Return CStr(ReturnValue)


        End Get
    End Property
    ''' <summary>
    ''' Determines whether [is check box field] [the specified full field name].
    ''' </summary>
    ''' <param name="FullFieldName">Full name of the field.</param>
    ''' <returns>
    ''' 	<c>true</c> if [is check box field] [the specified full field name]; otherwise, <c>false</c>.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function IsTemplateCheckBoxField(ByVal FullFieldName As String) As Boolean
        ' Same prefix test as IsCheckBoxField, but on the underscore-separated template form.
        ' "Att_chkYes" counts as a check box.
        Dim separator() As Char = {CChar(t_Seprator)}
        Return IsCheckBoxField(FullFieldName, separator)
    End Function
#End Region

#End Region

End Class
