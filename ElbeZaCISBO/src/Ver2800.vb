' Reads a case stored in the 2800 layout from the XML document held by BaseCISFile (xmlDoc) and
' copies its values into the business objects reached through CaseManager_. Load is the single
' entry point. It runs a fixed list of loaders that mixes base implementations, called through
' MyBase, with the overrides here for main-party, tax, attorney, Part D, Part E, insurance
' certification and child data. Each loader walks down from /valdalor/cis and returns quietly when
' an element is missing. Attributes on an element that is present are read without checks, so a
' missing attribute raises an exception that stops the rest of Load. Document text is decompressed
' here rather than read as plain text.
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CIS.Common.Enum
Imports ElbeZa.CIS.Common
Imports ElbeZa.StringCompression
Imports CIS


''' <summary>
''' Adds behaviour to BaseCISFile only by overriding its loaders. All XML access goes through the
''' inherited xmlDoc, and every value lands in the CaseManager given to the constructor.
''' </summary>
Public Class Ver2800
    Inherits BaseCISFile

    ''' <summary>
    ''' Holds the same CaseManager that is handed to the base constructor. The base loaders and the
    ''' overrides here therefore fill one shared set of business objects, and this class keeps its
    ''' own typed reference to reach PartD, PartE, InsuranceCertification and GroupAttorney
    ''' directly.
    ''' </summary>
    Private CaseManager_ As CaseManager

    '--------------------------------------------------------------------------------
    ''' <summary>
    ''' Consructor of Ver2800 
    ''' </summary>
    '--------------------------------------------------------------------------------
    Friend Sub New(ByVal CManager As CaseManager)
        ' The base is initialised with the manager first, so everything it sets up exists before
        ' this class stores its own reference to the same object.
        MyBase.New(CManager)
        CaseManager_ = CManager
    End Sub


    '--------------------------------------------------------------------------------
    ''' <summary>
    ''' Load all Nodes
    ''' </summary>
    '--------------------------------------------------------------------------------
    Friend Overrides Sub Load()
        ' The loaders run in this fixed order with no error handling. An exception from any one of
        ' them means the loaders after it never run, and the case is left partly filled.
        LoadMainNode()
        LoadAttorneyNode()
        ' A call prefixed with MyBase always runs the BaseCISFile version, even if this class
        ' overrides it. Unprefixed calls such as LoadAttorneyNode, LoadPartDNode and LoadPartENode
        ' dispatch to the overrides in this class.
        MyBase.LoadPartANode()
        MyBase.LoadPartBNode()
        MyBase.LoadPartCNode()
        LoadPartDNode()
        LoadPartENode()
        MyBase.LoadPartFNode()
        MyBase.LoadPartGNode()
        ' The same base routine fills two different attorney objects. Each pairs its target object
        ' with the name string passed beside it.
        MyBase.LoadAINode(CaseManager_.AttorneyInfoBO, "AI")
        MyBase.LoadAINode(CaseManager_.OtherAttorneyBO, "OtherAttInfo")
        ' The correspondent routine is likewise reused for two objects, each paired with its own
        ' name string.
        MyBase.LoadCorrespondent(CaseManager_.CorrespondentBO, "Correspondent")
        MyBase.LoadCorrespondent(CaseManager_.CorrespondentLFBO, "CorrespondentLF")
        MyBase.LoadConfLitigantSheet()
        ' LoadInsuranceCertification is called unqualified, so the override below replaces the
        ' base version for this layout.
        LoadInsuranceCertification()
        LoadPriorPendingActionSummary()
        LoadEmploymentBenefitsSummary()
        LoadCommissionSummary()
        MyBase.LoadWorksheets()
        LoadCISOtherTemplatesData()
        MyBase.LoadTimerData()
        LoadEndNotesNode()
        MyBase.LoadGINode()
        MyBase.LoadPlaintiffNode()
        MyBase.LoadDefendantNode()
        MyBase.LoadCourtNode()
        MyBase.LoadDocuments()
        ' The three misc-party slots share one routine and differ only in the name string and the
        ' CaseManager object passed with it.
        MyBase.LoadMiscParty("MiscParty1", CaseManager_.MiscParty1)
        MyBase.LoadMiscParty("MiscParty2", CaseManager_.MiscParty2)
        MyBase.LoadMiscParty("MiscParty3", CaseManager_.MiscParty3)
        MyBase.LoadMiscTexts()
        MyBase.LoadMiscNumbers()
        MyBase.LoadMiscDates()
    End Sub


    ''' <summary>
    ''' Runs the base main-party load first and then reads the two extra values this layout keeps on
    ''' the same element, so the base fields are already set when these are added.
    ''' </summary>
    Protected Overrides Sub LoadMainPartyData(ByVal BO As MainParty, ByVal node As System.Xml.XmlNode)
        MyBase.LoadMainPartyData(BO, node)
        ' The manual amount goes through the base LoadCISNumericAmount helper under the name
        ' manual_cs_amt.
        LoadCISNumericAmount(BO.ManualCSAmt, node, "manual_cs_amt")
        ' CBool accepts True/False text or a number, where 0 gives False and any other number
        ' gives True. The attribute must exist: GetNamedItem returns Nothing for a missing name,
        ' and reading .Value would then fail.
        BO.OverrideCSAmt = CBool(node.Attributes.GetNamedItem("override_cs_amt").Value)
    End Sub

    ''' <summary>
    ''' Replaces the base tax loader. A missing parent node and a missing income_tax_calc child both
    ''' leave IncomeTaxBO exactly as it was.
    ''' </summary>
    Protected Overrides Sub LoadIncomeTaxCalcInfo(ByVal IncomeTaxBO As Income_TaxCalc, ByVal parentNode As System.Xml.XmlNode)
        If parentNode Is Nothing Then Exit Sub
        Dim IncomeTax As System.Xml.XmlNode = parentNode.SelectSingleNode("income_tax_calc")
        If IncomeTax Is Nothing Then Exit Sub

        With IncomeTaxBO
            ' Three W2 slots each for the filer and the spouse are read from fixed child names. A
            ' slot whose element is absent keeps its prior values, because LoadW2InfoNode exits
            ' early.
            LoadW2InfoNode(.YourW2_1, IncomeTax, "yourw2_1")
            LoadW2InfoNode(.YourW2_2, IncomeTax, "yourw2_2")
            LoadW2InfoNode(.YourW2_3, IncomeTax, "yourw2_3")
            LoadW2InfoNode(.SpouseW2_1, IncomeTax, "spousew2_1")
            LoadW2InfoNode(.SpouseW2_2, IncomeTax, "spousew2_2")
            LoadW2InfoNode(.SpouseW2_3, IncomeTax, "spousew2_3")
            ' The tax return is read from the taxReturn child of the same income_tax_calc element.
            LoadTaxReturnNode(.TaxReturn, IncomeTax, "taxReturn")
        End With

    End Sub

    ''' <summary>
    ''' Fills one W2 object from the named child of ParentNode. The three descriptions are copied as
    ''' raw text, while the eight amounts go through the base LoadCISAmount helper.
    ''' </summary>
    Private Sub LoadW2InfoNode(ByVal BO As W2, ByVal ParentNode As System.Xml.XmlNode, ByVal ChildNodeName As String)
        If ParentNode Is Nothing Then Exit Sub

        Dim W2InfoNode As System.Xml.XmlNode = ParentNode.SelectSingleNode(ChildNodeName)
        If W2InfoNode Is Nothing Then Exit Sub

        With BO
            ' Once the W2 element exists, all three description attributes are required. An
            ' element missing any of them stops the load with an exception.
            .OtherTax1Desc = W2InfoNode.Attributes.GetNamedItem("otherTaxDesc1").Value
            .OtherTax2Desc = W2InfoNode.Attributes.GetNamedItem("otherTaxDesc2").Value
            .OtherTax3Desc = W2InfoNode.Attributes.GetNamedItem("otherTaxDesc3").Value

            ' Amount names such as fedral_tax_withheld must match the saved attribute names
            ' exactly, spelling included, because lookup is by exact, case-sensitive name.
            LoadCISAmount(.Wages, W2InfoNode, "wages")
            LoadCISAmount(.FedIncTax, W2InfoNode, "fedral_tax_withheld")
            LoadCISAmount(.SSTax, W2InfoNode, "ss_tax_withheld")
            LoadCISAmount(.MedicareTax, W2InfoNode, "medicare_tax_withheld")
            LoadCISAmount(.StateIncTax, W2InfoNode, "state_tax_withheld")
            LoadCISAmount(.OtherTax1, W2InfoNode, "otherTax1")
            LoadCISAmount(.OtherTax2, W2InfoNode, "otherTax2")
            LoadCISAmount(.OtherTax3, W2InfoNode, "otherTax3")
        End With

    End Sub

    ''' <summary>
    ''' Fills the TaxReturn object from the named child. As with the W2 loader, a missing parent or
    ''' child leaves the object unchanged.
    ''' </summary>
    Private Sub LoadTaxReturnNode(ByVal BO As TaxReturn, ByVal ParentNode As System.Xml.XmlNode, ByVal ChildNodeName As String)
        If ParentNode Is Nothing Then Exit Sub

        Dim TaxNode As System.Xml.XmlNode = ParentNode.SelectSingleNode(ChildNodeName)
        If TaxNode Is Nothing Then Exit Sub

        With BO
            ' CInt turns the stored text into the filing-status number. Non-numeric text raises an
            ' exception, and fractional text is rounded to the nearest even whole number, so "2.5"
            ' becomes 2.
            .FilingStatus = CInt(TaxNode.Attributes.GetNamedItem("taxFillingStatus").Value)
            ' The four refund and paid figures are each handed to the base helper
            ' LoadYoursJointAndSpouseAmt under their own name (FedRefund, StateRefund, FedPaid,
            ' StatePaid).
            LoadYoursJointAndSpouseAmt(.FedTaxRefund, TaxNode, "FedRefund")
            LoadYoursJointAndSpouseAmt(.StateTaxRefund, TaxNode, "StateRefund")
            LoadYoursJointAndSpouseAmt(.FedTaxPaid, TaxNode, "FedPaid")
            LoadYoursJointAndSpouseAmt(.StateTaxPaid, TaxNode, "StatePaid")
        End With
    End Sub

    '--------------------------------------------------------------------------------
    ''' <summary>
    ''' Load the Attorney node
    ''' </summary>
    '--------------------------------------------------------------------------------
    Protected Overrides Sub LoadAttorneyNode()
        ' The base attorney data loads first, so the date read below is applied last and is not
        ' replaced by anything the base load sets.
        MyBase.LoadAttorneyNode()

        ' The path /valdalor/cis/attorneyInfo is walked step by step. Any missing level skips
        ' only the date and keeps whatever the base call loaded.
        Dim XMLRoot As System.Xml.XmlNode = xmlDoc.SelectSingleNode("/valdalor")
        If XMLRoot Is Nothing Then Exit Sub
        Dim XMLcisNode As System.Xml.XmlNode = XMLRoot.SelectSingleNode("cis")
        If XMLcisNode Is Nothing Then Exit Sub
        Dim XmlAttorneyNode As System.Xml.XmlNode = XMLcisNode.SelectSingleNode("attorneyInfo")
        If XmlAttorneyNode Is Nothing Then Exit Sub


        With CaseManager_.GroupAttorney
            ' CDate parses fileopen_date using the current culture's date rules. A missing
            ' attribute or unparsable text raises an exception after the base attorney data has
            ' already been loaded.
            .DatePrepared = CDate(XmlAttorneyNode.Attributes.GetNamedItem("fileopen_date").Value)
        End With
    End Sub

    ''' <summary>
    ''' Reads five lifestyle amounts and a comment from one expense element found by name under
    ''' parentNode. Unlike the other loaders here, it does not check parentNode for Nothing; every
    ''' caller in this class tests its own node before calling.
    ''' </summary>
    Private Sub LoadCommentsCurAndJointAmt(ByVal BO As CommentsCurAndJointLifeStyle, ByVal parentNode As System.Xml.XmlNode, ByVal childNodeName As String)
        Dim childNode As System.Xml.XmlNode = parentNode.SelectSingleNode(childNodeName)
        If childNode Is Nothing Then Exit Sub

        With BO
            ' The five amounts (current, joint, mother, father, child) each go through the base
            ' LoadCISCalcAmount helper, keyed by the names shown.
            LoadCISCalcAmount(.Current, childNode, "currentLifeStyle")
            LoadCISCalcAmount(.Joint, childNode, "jointLifestyle")
            LoadCISCalcAmount(.MotherAmt, childNode, "motherLifeStyle")
            LoadCISCalcAmount(.FatherAmt, childNode, "fatherLifeStyle")
            LoadCISCalcAmount(.ChildAmt, childNode, "childLifeStyle")
            ' The comments attribute is required whenever the expense element exists, even if all
            ' its amounts are empty.
            .Comments = childNode.Attributes.GetNamedItem("comments").Value
        End With
    End Sub


    '--------------------------------------------------------------------------------
    ''' <summary>
    ''' Load the PartD node
    ''' </summary>
    '--------------------------------------------------------------------------------
    Protected Overrides Sub LoadPartDNode()

        ' Part D is reached through /valdalor/cis/part_d. If any level is missing, PartD keeps
        ' whatever it held before Load.
        Dim XMLRoot As System.Xml.XmlNode = xmlDoc.SelectSingleNode("/valdalor")
        If XMLRoot Is Nothing Then Exit Sub
        Dim XMLcisNode As System.Xml.XmlNode = XMLRoot.SelectSingleNode("cis")
        If XMLcisNode Is Nothing Then Exit Sub

        Dim XMLPartD As System.Xml.XmlNode = XMLcisNode.SelectSingleNode("part_d")
        If XMLPartD Is Nothing Then Exit Sub
        ' The three schedule nodes are looked up without checks. Each LoadPartD?Node routine exits
        ' on Nothing, so a missing schedule skips only that schedule.
        Dim partDDANode As System.Xml.XmlNode = XMLPartD.SelectSingleNode("scheduleA")
        Dim partDDBNode As System.Xml.XmlNode = XMLPartD.SelectSingleNode("scheduleB")
        Dim partDDCNode As System.Xml.XmlNode = XMLPartD.SelectSingleNode("scheduleC")

        With CaseManager_.PartD
            ' All six summary attributes are required on part_d. CBool and CInt throw on empty or
            ' non-numeric text, so an attribute such as childrenWithPlaintiff="" stops the load
            ' before any schedule is read.
            .Notes = XMLPartD.Attributes.GetNamedItem("notes").Value
            .IsHEControlVis = CBool(XMLPartD.Attributes.GetNamedItem("CHKHECONTROL").Value)
            .ChildrenWithPlaintiff = CInt(XMLPartD.Attributes.GetNamedItem("childrenWithPlaintiff").Value)
            .ChildrenWithDefendant = CInt(XMLPartD.Attributes.GetNamedItem("childrenWithDefendant").Value)
            .NumChildren_J = CInt(XMLPartD.Attributes.GetNamedItem("num_of_children_joint").Value)
            .NumChildren_C = CInt(XMLPartD.Attributes.GetNamedItem("num_of_children_current").Value)

            ' The schedules are read only after the summary values are set. A failure in the
            ' summary therefore leaves all three schedules unread.
            LoadPartDANode(partDDANode)
            LoadPartDBNode(partDDBNode)
            LoadPartDCNode(partDDCNode)
        End With
    End Sub


    ''' <summary>
    ''' Schedule A has three independent sections (tenant, home owner, and costs shared by both),
    ''' and each one is skipped on its own if its element is absent.
    ''' </summary>
    Private Sub LoadPartDANode(ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Exit Sub

        Dim tenantNode As System.Xml.XmlNode = node.SelectSingleNode("ifTenant")
        Dim HomeOwnerNode As System.Xml.XmlNode = node.SelectSingleNode("ifHomeOwner")
        Dim TenantOrOwnerNode As System.Xml.XmlNode = node.SelectSingleNode("tenantOrHomeOwner")

        LoadTenantNode(tenantNode)
        LoadOwnerNode(HomeOwnerNode)
        LoadTenantOrOwnerNode(TenantOrOwnerNode)
    End Sub

    ''' <summary>
    ''' Each tenant expense line, other through other4 included, is a separate child element. A line
    ''' whose element is missing is skipped by LoadCommentsCurAndJointAmt and keeps its earlier
    ''' values.
    ''' </summary>
    Private Sub LoadTenantNode(ByVal TenantNode As System.Xml.XmlNode)
        If TenantNode Is Nothing Then Exit Sub
        With CaseManager_.PartD.PartDA
            LoadCommentsCurAndJointAmt(.Tenant.Rent, TenantNode, "rent")
            LoadCommentsCurAndJointAmt(.Tenant.Heat, TenantNode, "heat")
            LoadCommentsCurAndJointAmt(.Tenant.Gas, TenantNode, "gas")
            LoadCommentsCurAndJointAmt(.Tenant.Insurance, TenantNode, "insurance")
            LoadCommentsCurAndJointAmt(.Tenant.Parking, TenantNode, "parking")
            LoadCommentsCurAndJointAmt(.Tenant.Other, TenantNode, "other")
            LoadCommentsCurAndJointAmt(.Tenant.Other1, TenantNode, "other1")
            LoadCommentsCurAndJointAmt(.Tenant.Other2, TenantNode, "other2")
            LoadCommentsCurAndJointAmt(.Tenant.Other3, TenantNode, "other3")
            LoadCommentsCurAndJointAmt(.Tenant.Other4, TenantNode, "other4")
        End With
    End Sub

    ''' <summary>
    ''' Home-owner lines follow the same rule as the tenant lines. Names such as other_mort_loan1
    ''' and homeOwnerInsurance must match the saved element names exactly.
    ''' </summary>
    Private Sub LoadOwnerNode(ByVal HomeOwnerNode As System.Xml.XmlNode)
        If HomeOwnerNode Is Nothing Then Exit Sub
        With CaseManager_.PartD.PartDA
            LoadCommentsCurAndJointAmt(.HomeOwner.Mortgage, HomeOwnerNode, "mortgage")
            LoadCommentsCurAndJointAmt(.HomeOwner.RealEstateTaxes, HomeOwnerNode, "realEstateTaxes")
            LoadCommentsCurAndJointAmt(.HomeOwner.HomeOwnerIns, HomeOwnerNode, "homeOwnerInsurance")
            LoadCommentsCurAndJointAmt(.HomeOwner.OtherMortLoan1, HomeOwnerNode, "other_mort_loan1")
            LoadCommentsCurAndJointAmt(.HomeOwner.OtherMortLoan2, HomeOwnerNode, "other_mort_loan2")
            LoadCommentsCurAndJointAmt(.HomeOwner.OtherMortLoan3, HomeOwnerNode, "other_mort_loan3")
            LoadCommentsCurAndJointAmt(.HomeOwner.Heat, HomeOwnerNode, "heat")
            LoadCommentsCurAndJointAmt(.HomeOwner.Gas, HomeOwnerNode, "gas")
            LoadCommentsCurAndJointAmt(.HomeOwner.Water, HomeOwnerNode, "water")
            LoadCommentsCurAndJointAmt(.HomeOwner.GarbageRemoval, HomeOwnerNode, "garbageRemoval")
            LoadCommentsCurAndJointAmt(.HomeOwner.SnowRemoval, HomeOwnerNode, "snowRemoval")
            LoadCommentsCurAndJointAmt(.HomeOwner.LawnCare, HomeOwnerNode, "lawnCare")
            LoadCommentsCurAndJointAmt(.HomeOwner.Maintenance, HomeOwnerNode, "maintenance")
            LoadCommentsCurAndJointAmt(.HomeOwner.Repairs, HomeOwnerNode, "repairs")
            LoadCommentsCurAndJointAmt(.HomeOwner.Other, HomeOwnerNode, "other")
            LoadCommentsCurAndJointAmt(.HomeOwner.Other1, HomeOwnerNode, "other1")
            LoadCommentsCurAndJointAmt(.HomeOwner.Other2, HomeOwnerNode, "other2")
            LoadCommentsCurAndJointAmt(.HomeOwner.Other3, HomeOwnerNode, "other3")
            LoadCommentsCurAndJointAmt(.HomeOwner.Other4, HomeOwnerNode, "other4")
        End With
    End Sub

    ''' <summary>
    ''' Reads the expense lines that apply whether the party rents or owns, such as telephone, cable
    ''' and internet. Each line uses the same per-line loader as the other sections.
    ''' </summary>
    Private Sub LoadTenantOrOwnerNode(ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Exit Sub
        With CaseManager_.PartD.PartDA
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.Telephone, node, "telephone")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.Mobile, node, "mobile")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.ServiceContracts, node, "serviceContracts")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.CableTV, node, "cableTV")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.Plumber, node, "plumber")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.Equipment, node, "equipment")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.InternetCharges, node, "internetCharges")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.Other, node, "other")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.Other1, node, "other1")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.Other2, node, "other2")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.Other3, node, "other3")
            LoadCommentsCurAndJointAmt(.TenantOrHomeOwner.Other4, node, "other4")
        End With
    End Sub

    ''' <summary>
    ''' Schedule B contains only the transportation section. Without it, the schedule is skipped
    ''' entirely.
    ''' </summary>
    Private Sub LoadPartDBNode(ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Exit Sub

        Dim transportationNode As System.Xml.XmlNode = node.SelectSingleNode("transportation")

        If transportationNode IsNot Nothing Then
            With CaseManager_.PartD.PartDB.Transportation
                ' The vehicleCount attribute is required and must be numeric for CInt, even when
                ' every expense line below is empty.
                .NumVehicles = CInt(transportationNode.Attributes.GetNamedItem("vehicleCount").Value)
                LoadCommentsCurAndJointAmt(.AutoPayment, transportationNode, "autoPayment")
                LoadCommentsCurAndJointAmt(.AutoIns, transportationNode, "autoInsurance")
                LoadCommentsCurAndJointAmt(.Registration, transportationNode, "registration")
                LoadCommentsCurAndJointAmt(.Maintenance, transportationNode, "maintenance")
                LoadCommentsCurAndJointAmt(.Fuel, transportationNode, "fuel")
                LoadCommentsCurAndJointAmt(.CommutingExpenses, transportationNode, "commutingExpenses")
                LoadCommentsCurAndJointAmt(.Other, transportationNode, "other")
                LoadCommentsCurAndJointAmt(.Other1, transportationNode, "other1")
                LoadCommentsCurAndJointAmt(.Other2, transportationNode, "other2")
                LoadCommentsCurAndJointAmt(.Other3, transportationNode, "other3")
                LoadCommentsCurAndJointAmt(.Other4, transportationNode, "other4")
            End With
        End If
    End Sub


    ''' <summary>
    ''' Schedule C writes four attributes of its own element before looking at personal. Notes,
    ''' otherDesc and both child counts are therefore updated even when the personal section is
    ''' absent.
    ''' </summary>
    Private Sub LoadPartDCNode(ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Exit Sub

        Dim personalNode As System.Xml.XmlNode = node.SelectSingleNode("personal")
        CaseManager_.PartD.PartDC.Notes = node.Attributes.GetNamedItem("notes").Value
        CaseManager_.PartD.PartDC.OtherDesc = node.Attributes.GetNamedItem("otherDesc").Value
        ' The child counts here are kept separately from the Part D counts read earlier, although
        ' the attribute names are the same.
        CaseManager_.PartD.PartDC.NumChildren_J = CInt(node.Attributes.GetNamedItem("num_of_children_joint").Value)
        CaseManager_.PartD.PartDC.NumChildren_C = CInt(node.Attributes.GetNamedItem("num_of_children_current").Value)

        If personalNode IsNot Nothing Then
            With CaseManager_.PartD.PartDC.Personal
                ' Both calc flags go through CBool, so they must be True/False text or a number.
                .CalcJoint = CBool(personalNode.Attributes.GetNamedItem("calc_joint_flag").Value)
                .CalcCurrent = CBool(personalNode.Attributes.GetNamedItem("calc_current_flag").Value)
                ' The five debt-service values are stored as the raw attribute text, with no
                ' conversion.
                .DebtService_J = personalNode.Attributes.GetNamedItem("debt_service_j").Value
                .DebtService_C = personalNode.Attributes.GetNamedItem("debt_service_c").Value
                .DebtService_M = personalNode.Attributes.GetNamedItem("debt_service_m").Value
                .DebtService_F = personalNode.Attributes.GetNamedItem("debt_service_f").Value
                .DebtService_Child = personalNode.Attributes.GetNamedItem("debt_service_child").Value
                ' Each personal expense line is read by LoadCommentsCurAndJointAmt from its own
                ' child element. A line missing from the file keeps its earlier values.
                LoadCommentsCurAndJointAmt(.FoodSupplies, personalNode, "food_household_supplies")
                LoadCommentsCurAndJointAmt(.PrescriptionDrugs, personalNode, "prescription_drugs")
                LoadCommentsCurAndJointAmt(.NonPrescriptionDrugs, personalNode, "non_prescription_drugs")
                LoadCommentsCurAndJointAmt(.SchoolLunch, personalNode, "school_lunch")
                LoadCommentsCurAndJointAmt(.Restaurants, personalNode, "restaurants")
                LoadCommentsCurAndJointAmt(.Clothing, personalNode, "clothing")
                LoadCommentsCurAndJointAmt(.DryCleaning, personalNode, "dry_cleaning")
                LoadCommentsCurAndJointAmt(.HairCare, personalNode, "hair_care")
                LoadCommentsCurAndJointAmt(.DomesticHelp, personalNode, "domestic_help")
                LoadCommentsCurAndJointAmt(.Medical, personalNode, "medical")
                LoadCommentsCurAndJointAmt(.EyeCare, personalNode, "eyecare")
                LoadCommentsCurAndJointAmt(.Psychiatric, personalNode, "psychiatric")
                LoadCommentsCurAndJointAmt(.Dental, personalNode, "dental")
                LoadCommentsCurAndJointAmt(.Orthodontic, personalNode, "orthodontic")
                LoadCommentsCurAndJointAmt(.MedicalIns, personalNode, "medical_ins")
                LoadCommentsCurAndJointAmt(.ClubMembership, personalNode, "club_membership")
                LoadCommentsCurAndJointAmt(.SportsHobbies, personalNode, "sports_hobbies")
                LoadCommentsCurAndJointAmt(.Camps, personalNode, "camps")
                LoadCommentsCurAndJointAmt(.Vacation, personalNode, "vacation")
                LoadCommentsCurAndJointAmt(.Children_PrivateSchoolCost, personalNode, "childrens_privateschool_cost")
                LoadCommentsCurAndJointAmt(.Parent_EducationalCost, personalNode, "parents_educational_cost")
                LoadCommentsCurAndJointAmt(.Children_Lessons, personalNode, "childrens_lessons")
                LoadCommentsCurAndJointAmt(.Babysitting, personalNode, "babysitting")
                LoadCommentsCurAndJointAmt(.Daycare_Expenses, personalNode, "daycare_expenses")
                LoadCommentsCurAndJointAmt(.Entertainment, personalNode, "entertainment")
                LoadCommentsCurAndJointAmt(.Alcohol_Tobacco, personalNode, "alcohol_tobacco")
                LoadCommentsCurAndJointAmt(.NewsPapers, personalNode, "newspapers_periodicals")
                LoadCommentsCurAndJointAmt(.Gifts, personalNode, "gifts")
                LoadCommentsCurAndJointAmt(.Contributions, personalNode, "contributions")
                LoadCommentsCurAndJointAmt(.NonChild_Dependants, personalNode, "payments_to_nonchild_dependants")
                LoadCommentsCurAndJointAmt(.ThisFamilyPriorObligations, personalNode, "this_family_prior_obligations")
                LoadCommentsCurAndJointAmt(.OtherFamilyPriorObligations, personalNode, "other_families_prior_obligations")
                LoadCommentsCurAndJointAmt(.TaxReserve, personalNode, "tax_reserve")
                LoadCommentsCurAndJointAmt(.LifeInsurance, personalNode, "lifeInsurance")
                LoadCommentsCurAndJointAmt(.SavingsInvestment, personalNode, "savings_investment")
                LoadCommentsCurAndJointAmt(.ParentingTimeExp, personalNode, "parenting_time_expenses")
                LoadCommentsCurAndJointAmt(.ProfessionalExp1, personalNode, "professional_expenses1")
                LoadCommentsCurAndJointAmt(.ProfessionalExp2, personalNode, "professional_expenses2")
                LoadCommentsCurAndJointAmt(.Other, personalNode, "other")
                LoadCommentsCurAndJointAmt(.Other1, personalNode, "other1")
                LoadCommentsCurAndJointAmt(.Other2, personalNode, "other2")
                LoadCommentsCurAndJointAmt(.Other3, personalNode, "other3")
                LoadCommentsCurAndJointAmt(.Other4, personalNode, "other4")
            End With
        End If
    End Sub


    '--------------------------------------------------------------------------------
    ''' <summary>
    ''' Load the PartE node
    ''' </summary>
    '--------------------------------------------------------------------------------
    Protected Overrides Sub LoadPartENode()

        ' Part E is reached through /valdalor/cis/part_e. If any level is missing, both assets and
        ' liabilities are left untouched.
        Dim XMLRoot As System.Xml.XmlNode = xmlDoc.SelectSingleNode("/valdalor")
        If XMLRoot Is Nothing Then Exit Sub
        Dim XMLcisNode As System.Xml.XmlNode = XMLRoot.SelectSingleNode("cis")
        If XMLcisNode Is Nothing Then Exit Sub
        Dim PartE As System.Xml.XmlNode = XMLcisNode.SelectSingleNode("part_e")
        If PartE Is Nothing Then Exit Sub
        ' Assets and liabilities are looked up separately, and each loader returns on Nothing, so
        ' either list can be absent without affecting the other.
        Dim AssetNode As System.Xml.XmlNode = PartE.SelectSingleNode("assets")
        Dim LiabilityNode As System.Xml.XmlNode = PartE.SelectSingleNode("liabilities")

        LoadAssets(AssetNode)
        LoadLiabilities(LiabilityNode)
    End Sub

    ''' <summary>
    ''' Rebuilds the asset table from the child elements of assets. Each child becomes one row in
    ''' the group named by its GroupID.
    ''' </summary>
    Private Sub LoadAssets(ByVal AssetNode As System.Xml.XmlNode)
        If AssetNode Is Nothing Then Exit Sub
        ' The notes are set before the child count is checked, so they are updated even when the
        ' list is empty.
        CaseManager_.PartE.AssetsNotes = AssetNode.Attributes.GetNamedItem("notes").Value

        With CaseManager_.PartE.Assets
            Dim nodeCount As Integer = AssetNode.ChildNodes.Count
            ' The table is cleared only when there is at least one child. An empty assets element
            ' keeps whatever rows Assets already holds. For example, three children clear the
            ' table and add three rows.
            If nodeCount > 0 Then
                .ClearDataTable()
                Dim row As System.Data.DataRow = Nothing
                Dim dView As System.Data.DataView = Nothing

                For i As Long = 0 To nodeCount - 1
                    Dim ChildNode As System.Xml.XmlNode
                    ChildNode = AssetNode.ChildNodes.Item(CInt(i))
                    ' Every child is treated as a row element and must carry a numeric GroupID.
                    ' The integer is cast to AssetGroup without a range check, so any integer
                    ' value passes through to GetDataView and AddNew.
                    Dim groupID As Common.AssetGroup = CType(CInt(ChildNode.Attributes.GetNamedItem("GroupID").Value), Common.AssetGroup)
                    dView = .GetDataView(groupID)
                    ' AddNew is given the group, and the row it returns is then filled from the
                    ' child's attributes.
                    row = .AddNew(groupID)
                    LoadAssetLiabilityRow(ChildNode, row)
                Next i
            End If
        End With


    End Sub

    ''' <summary>
    ''' Mirrors LoadAssets for the liability list and shares the same row filler. It also reads the
    ''' includeassetexempt flag from the liabilities element.
    ''' </summary>
    Private Sub LoadLiabilities(ByVal LiabilityNode As System.Xml.XmlNode)
        If LiabilityNode Is Nothing Then Exit Sub
        CaseManager_.PartE.LiabilitiesNotes = LiabilityNode.Attributes.GetNamedItem("notes").Value
        ' includeassetexempt is required and goes through CBool, so it must be True/False text or
        ' a number.
        CaseManager_.PartE.IncludeAssetExempt = CBool(LiabilityNode.Attributes.GetNamedItem("includeassetexempt").Value)
        With CaseManager_.PartE.Liabilities
            Dim nodeCount As Integer = LiabilityNode.ChildNodes.Count
            If nodeCount > 0 Then
                ' As with assets, the table is cleared only when the element has at least one
                ' child.
                .ClearDataTable()
                Dim row As System.Data.DataRow = Nothing
                Dim dView As System.Data.DataView = Nothing

                For i As Long = 0 To nodeCount - 1
                    Dim ChildNode As System.Xml.XmlNode
                    ChildNode = LiabilityNode.ChildNodes.Item(CInt(i))
                    Dim groupID As Common.AssetGroup = CType(CInt(ChildNode.Attributes.GetNamedItem("GroupID").Value), Common.AssetGroup)
                    dView = .GetDataView(groupID)
                    row = .AddNew(groupID)
                    LoadAssetLiabilityRow(ChildNode, row)
                Next i

            End If
        End With

    End Sub

    ''' <summary>
    ''' Fills one asset or liability row from a child element and is shared by both lists. Required
    ''' text is copied directly, while flags and amounts get defaults or are skipped when empty.
    ''' </summary>
    Private Sub LoadAssetLiabilityRow(ByVal node As System.Xml.XmlNode, ByVal row As System.Data.DataRow)
        If node Is Nothing Then Exit Sub
        Try
            ' AssetLiabilityID is the only attribute checked for presence. When it is absent, the
            ' row keeps the value it already had.
            If Not node.Attributes.GetNamedItem("AssetLiabilityID") Is Nothing Then
                row("AssetLiabilityID") = node.Attributes.GetNamedItem("AssetLiabilityID").Value
            End If

            ' These four text attributes are required on every row element.
            row("Description") = node.Attributes.GetNamedItem("Description").Value
            row("Details") = node.Attributes.GetNamedItem("Details").Value
            row("EvalDate") = node.Attributes.GetNamedItem("EvalDate").Value
            row("Notes") = node.Attributes.GetNamedItem("Notes").Value

            ' An empty TitleID or StatusID becomes enum value 0 of ALPartyType. Otherwise the text
            ' is stored through the row indexer, which converts it to the column's type.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("TitleID").Value) Then
                row("TitleID") = CType(0, Common.ALPartyType)
            Else
                row("TitleID") = node.Attributes.GetNamedItem("TitleID").Value
            End If
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("StatusID").Value) Then
                row("StatusID") = CType(0, Common.ALPartyType)
            Else
                row("StatusID") = node.Attributes.GetNamedItem("StatusID").Value
            End If

            ' Empty exempt flags default to False, so a row saved with Exempt="" loads as not
            ' exempt instead of failing in CBool.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("Exempt").Value) Then
                row("Exempt") = False
            Else
                row("Exempt") = CBool(node.Attributes.GetNamedItem("Exempt").Value)
            End If

            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("NonMatrialExempt").Value) Then
                row("NonMatrialExempt") = False
            Else
                row("NonMatrialExempt") = CBool(node.Attributes.GetNamedItem("NonMatrialExempt").Value)
            End If
            ' From here on, an empty amount or option leaves the column at the value the row
            ' already had instead of storing an empty string. The attributes must still exist,
            ' because .Value is read before the emptiness test.
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("CurrentValue").Value) Then
                row("CurrentValue") = node.Attributes.GetNamedItem("CurrentValue").Value
            End If

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("TotalOwed").Value) Then
                row("TotalOwed") = node.Attributes.GetNamedItem("TotalOwed").Value
            End If

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("SubToDisAmt").Value) Then
                row("SubToDisAmt") = node.Attributes.GetNamedItem("SubToDisAmt").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistributionOptionID").Value) Then
                row("DistributionOptionID") = node.Attributes.GetNamedItem("DistributionOptionID").Value
            End If

            ' The two percentages are set independently. With DistribPer_D="60" and
            ' DistribPer_P="", only the _D column is written.
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribPer_D").Value) Then
                row("DistribPer_D") = node.Attributes.GetNamedItem("DistribPer_D").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribPer_P").Value) Then
                row("DistribPer_P") = node.Attributes.GetNamedItem("DistribPer_P").Value
            End If

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribAmt_D").Value) Then
                row("DistribAmt_D") = node.Attributes.GetNamedItem("DistribAmt_D").Value
            End If

            ' The two monthly debt amounts follow the same skip-when-empty rule, each written only
            ' if its own text is non-empty.
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribDebtMthlyAmt_D").Value) Then
                row("DistribDebtMthlyAmt_D") = node.Attributes.GetNamedItem("DistribDebtMthlyAmt_D").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribDebtMthlyAmt_P").Value) Then
                row("DistribDebtMthlyAmt_P") = node.Attributes.GetNamedItem("DistribDebtMthlyAmt_P").Value
            End If
        Catch ex As Exception
            ' Any failure is rethrown unchanged to the caller. One bad child element therefore
            ' aborts the remaining rows of that list and the rest of Load.
            Throw
        End Try

    End Sub

    '-----------------------------------------------------------------------
    ''' <summary>
    ''' Overloading: in 2800 version, the data were compressed  
    ''' </summary>
    ''' <param name="DocNode">The Document Node</param>
    ''' <returns>A plain document string</returns>
    '-----------------------------------------------------------------------
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As System.Xml.XmlNode) As String
        ' Reads the DocRTF attribute, so DocNode must carry one.
        Dim str As String
        ' The stored text is passed with a fixed key string to Utils.GetDecompressdString, and the
        ' result is returned unchanged to the caller.
        str = Utils.GetDecompressdString("<COMPRESSION_KEY>", DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString)

        Return str
    End Function

    '--------------------------------------------------------------------------------
    ''' <summary>
    ''' Load the Insurance Certification node
    ''' </summary>
    '--------------------------------------------------------------------------------
    Protected Overrides Sub LoadInsuranceCertification()
        ' The insurance data is reached through /valdalor/cis/Insurance_Certification. The element
        ' name is matched exactly, including its capitals.
        Dim XMLRoot As System.Xml.XmlNode = xmlDoc.SelectSingleNode("/valdalor")
        If XMLRoot Is Nothing Then Exit Sub
        Dim XMLcisNode As System.Xml.XmlNode = XMLRoot.SelectSingleNode("cis")
        If XMLcisNode Is Nothing Then Exit Sub
        Dim InsuranceCertification As System.Xml.XmlNode = XMLcisNode.SelectSingleNode("Insurance_Certification")
        If InsuranceCertification Is Nothing Then Exit Sub
        ' Only the insurance_coverage child is read. If it is missing, LoadInsCoverage returns
        ' without change.
        LoadInsCoverage(InsuranceCertification.SelectSingleNode("insurance_coverage"))
    End Sub

    Private Sub LoadInsCoverage(ByVal InsCoverageNode As System.Xml.XmlNode)
        If InsCoverageNode Is Nothing Then Exit Sub
        ' notes and comments are both required on insurance_coverage and are set before any policy
        ' list is read.
        CaseManager_.InsuranceCertification.InsCoverage.Notes = InsCoverageNode.Attributes.GetNamedItem("notes").Value
        CaseManager_.InsuranceCertification.InsCoverage.Comments = InsCoverageNode.Attributes.GetNamedItem("comments").Value
        Dim HealthInsNode As System.Xml.XmlNode = InsCoverageNode.SelectSingleNode("healthInsuranceInfo")
        Dim LifeInsNode As System.Xml.XmlNode = InsCoverageNode.SelectSingleNode("lifeInsuranceInfo")
        Dim AutoInsNode As System.Xml.XmlNode = InsCoverageNode.SelectSingleNode("autoInsuranceInfo")
        Dim HomeInsNode As System.Xml.XmlNode = InsCoverageNode.SelectSingleNode("homeInsuranceInfo")
        ' Names are matched case-sensitively, so MiscInsuranceInfo must keep its capital M while
        ' the other four start in lower case.
        Dim MiscInsNode As System.Xml.XmlNode = InsCoverageNode.SelectSingleNode("MiscInsuranceInfo")

        ' The five policy lists are independent; each loader returns on Nothing, so a missing list
        ' skips only that kind of policy.
        LoadHealthInsNode(HealthInsNode)
        LoadLifeInsNode(LifeInsNode)
        LoadAutoInsNode(AutoInsNode)
        LoadHomeInsNode(HomeInsNode)
        LoadMiscInsNode(MiscInsNode)
    End Sub

    ''' <summary>
    ''' Each child element becomes one new row from HealthIns.AddNew. Nothing is cleared first, so
    ''' rows already in HealthIns stay and the new ones follow them.
    ''' </summary>
    Private Sub LoadHealthInsNode(ByVal HealthInsNode As System.Xml.XmlNode)
        If HealthInsNode Is Nothing Then Exit Sub
        Dim row As System.Data.DataRow
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim nodeCount As Integer = HealthInsNode.ChildNodes.Count
            For i As Long = 0 To nodeCount - 1
                row = .HealthIns.AddNew()
                Dim ChildNode As System.Xml.XmlNode = HealthInsNode.ChildNodes.Item(CInt(i))
                ' Every attribute in this block is required. Coverage flags such as Single or
                ' Dental are stored as raw text and left to the row's columns to convert.
                row("InsuredName") = ChildNode.Attributes.GetNamedItem("InsuredName").Value
                row("CompanyName") = ChildNode.Attributes.GetNamedItem("CompanyName").Value
                row("IDNumber") = ChildNode.Attributes.GetNamedItem("IDNumber").Value
                row("GroupNumber") = ChildNode.Attributes.GetNamedItem("GroupNumber").Value
                row("Address1") = ChildNode.Attributes.GetNamedItem("Address1").Value
                row("City") = ChildNode.Attributes.GetNamedItem("City").Value
                row("State") = ChildNode.Attributes.GetNamedItem("State").Value
                row("Zip") = ChildNode.Attributes.GetNamedItem("Zip").Value
                row("Single") = ChildNode.Attributes.GetNamedItem("Single").Value
                row("ParentChild") = ChildNode.Attributes.GetNamedItem("ParentChild").Value
                row("Family") = ChildNode.Attributes.GetNamedItem("Family").Value
                row("Optical") = ChildNode.Attributes.GetNamedItem("Optical").Value
                row("Hospital") = ChildNode.Attributes.GetNamedItem("Hospital").Value
                row("MajorMedical") = ChildNode.Attributes.GetNamedItem("MajorMedical").Value
                row("Dental") = ChildNode.Attributes.GetNamedItem("Dental").Value
                row("Drug") = ChildNode.Attributes.GetNamedItem("Drug").Value
                row("Diagnostics") = ChildNode.Attributes.GetNamedItem("Diagnostics").Value
                row("ThruEmployment") = ChildNode.Attributes.GetNamedItem("ThruEmployment").Value
                row("ThruPersonal") = ChildNode.Attributes.GetNamedItem("ThruPersonal").Value
                row("PersonalInsDesc") = ChildNode.Attributes.GetNamedItem("PersonalInsDesc").Value
            Next i
            ' Update is called once after the loop, including when the list has no children.
            .HealthIns.Update()
        End With
    End Sub

    Private Sub LoadLifeInsNode(ByVal LifeInsNode As System.Xml.XmlNode)
        ' strAmt is reused across iterations but is always reassigned before it is tested, so a
        ' value from one policy never carries into the next.
        Dim strAmt As String = ""
        If LifeInsNode Is Nothing Then Exit Sub
        Dim row As System.Data.DataRow
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim nodeCount As Integer = LifeInsNode.ChildNodes.Count
            For i As Long = 0 To nodeCount - 1
                row = .LifeIns.AddNew()
                Dim ChildNode As System.Xml.XmlNode = LifeInsNode.ChildNodes.Item(CInt(i))
                row("InsuredName") = ChildNode.Attributes.GetNamedItem("InsuredName").Value
                row("CompanyName") = ChildNode.Attributes.GetNamedItem("CompanyName").Value
                row("PolicyNumber") = ChildNode.Attributes.GetNamedItem("PolicyNumber").Value
                row("Address1") = ChildNode.Attributes.GetNamedItem("Address1").Value
                row("City") = ChildNode.Attributes.GetNamedItem("City").Value
                row("State") = ChildNode.Attributes.GetNamedItem("State").Value
                row("Zip") = ChildNode.Attributes.GetNamedItem("Zip").Value
                row("Beneficiary") = ChildNode.Attributes.GetNamedItem("Beneficiary").Value
                ' FaceAmount is the only optional life-insurance attribute. If it is missing or
                ' empty, the column keeps the value AddNew gave the row. For example,
                ' FaceAmount="" leaves it unset while FaceAmount="100000" stores that text.
                If ChildNode.Attributes.GetNamedItem("FaceAmount") IsNot Nothing Then
                    strAmt = ChildNode.Attributes.GetNamedItem("FaceAmount").Value
                    If Not String.IsNullOrEmpty(strAmt) Then
                        row("FaceAmount") = strAmt
                    End If
                End If
                ' The attributes after the face amount are again required.
                row("PolicyOwner") = ChildNode.Attributes.GetNamedItem("PolicyOwner").Value
                row("SecBeneficiary") = ChildNode.Attributes.GetNamedItem("SecBeneficiary").Value
                row("PolicyTerm") = ChildNode.Attributes.GetNamedItem("PolicyTerm").Value
            Next i
            ' Update is called once after all life rows have been added.
            .LifeIns.Update()
        End With
    End Sub

    ''' <summary>
    ''' Builds one auto-insurance row per child element, appending to any rows already present.
    ''' </summary>
    Private Sub LoadAutoInsNode(ByVal AutoInsNode As System.Xml.XmlNode)
        Dim strAmt As String = ""
        If AutoInsNode Is Nothing Then Exit Sub
        Dim row As System.Data.DataRow
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim nodeCount As Integer = AutoInsNode.ChildNodes.Count
            For i As Long = 0 To nodeCount - 1
                row = .AutoIns.AddNew()
                Dim ChildNode As System.Xml.XmlNode = AutoInsNode.ChildNodes.Item(CInt(i))
                row("InsuredName") = ChildNode.Attributes.GetNamedItem("InsuredName").Value
                row("CompanyName") = ChildNode.Attributes.GetNamedItem("CompanyName").Value
                row("PolicyNumber") = ChildNode.Attributes.GetNamedItem("PolicyNumber").Value
                ' PolicyExpDate is copied whenever the attribute exists, even if its text is
                ' empty. The umbrella amount below, by contrast, is also skipped when empty.
                If ChildNode.Attributes.GetNamedItem("PolicyExpDate") IsNot Nothing Then
                    row("PolicyExpDate") = ChildNode.Attributes.GetNamedItem("PolicyExpDate").Value
                End If
                row("Address1") = ChildNode.Attributes.GetNamedItem("Address1").Value
                row("City") = ChildNode.Attributes.GetNamedItem("City").Value
                row("State") = ChildNode.Attributes.GetNamedItem("State").Value
                row("Zip") = ChildNode.Attributes.GetNamedItem("Zip").Value
                row("VehicleMake") = ChildNode.Attributes.GetNamedItem("VehicleMake").Value
                row("VehicleModel") = ChildNode.Attributes.GetNamedItem("VehicleModel").Value
                row("VehicleYear") = ChildNode.Attributes.GetNamedItem("VehicleYear").Value

                ' CoverageLimit and UmbrellaCoverageFlag are required and copied as raw text.
                row("CoverageLimit") = ChildNode.Attributes.GetNamedItem("CoverageLimit").Value
                row("UmbrellaCoverageFlag") = ChildNode.Attributes.GetNamedItem("UmbrellaCoverageFlag").Value
                If ChildNode.Attributes.GetNamedItem("UmbrellaCoverageAmount") IsNot Nothing Then
                    strAmt = ChildNode.Attributes.GetNamedItem("UmbrellaCoverageAmount").Value
                    If Not String.IsNullOrEmpty(strAmt) Then
                        row("UmbrellaCoverageAmount") = strAmt
                    End If
                End If
                ' Attribute names such as LienHoldeZip must match the saved names exactly,
                ' spelling included.
                row("LawsuitThreshold") = ChildNode.Attributes.GetNamedItem("LawsuitThreshold").Value
                row("Drivers") = ChildNode.Attributes.GetNamedItem("Drivers").Value
                row("LienHolder") = ChildNode.Attributes.GetNamedItem("LienHolder").Value
                row("LienHolderAdd1") = ChildNode.Attributes.GetNamedItem("LienHolderAdd1").Value
                row("LienHolderCity") = ChildNode.Attributes.GetNamedItem("LienHolderCity").Value
                row("LienHolderState") = ChildNode.Attributes.GetNamedItem("LienHolderState").Value
                row("LienHoldeZip") = ChildNode.Attributes.GetNamedItem("LienHoldeZip").Value
                row("UseOfVehicle") = ChildNode.Attributes.GetNamedItem("UseOfVehicle").Value
            Next i
            ' Update is called once after all auto rows have been added.
            .AutoIns.Update()
        End With
    End Sub

    ''' <summary>
    ''' Builds one home-insurance row per child element, appending to any rows already present.
    ''' </summary>
    Private Sub LoadHomeInsNode(ByVal HomeInsNode As System.Xml.XmlNode)
        Dim strAmt As String = ""
        If HomeInsNode Is Nothing Then Exit Sub
        Dim row As System.Data.DataRow
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim nodeCount As Integer = HomeInsNode.ChildNodes.Count
            For i As Long = 0 To nodeCount - 1
                row = .HomeIns.AddNew()
                Dim ChildNode As System.Xml.XmlNode = HomeInsNode.ChildNodes.Item(CInt(i))
                row("CompanyName") = ChildNode.Attributes.GetNamedItem("CompanyName").Value
                row("PolicyNumber") = ChildNode.Attributes.GetNamedItem("PolicyNumber").Value
                If ChildNode.Attributes.GetNamedItem("PolicyExpDate") IsNot Nothing Then
                    row("PolicyExpDate") = ChildNode.Attributes.GetNamedItem("PolicyExpDate").Value
                End If
                row("Address1") = ChildNode.Attributes.GetNamedItem("Address1").Value
                row("City") = ChildNode.Attributes.GetNamedItem("City").Value
                row("State") = ChildNode.Attributes.GetNamedItem("State").Value
                row("Zip") = ChildNode.Attributes.GetNamedItem("Zip").Value
                row("CoveredResAdd1") = ChildNode.Attributes.GetNamedItem("CoveredResAdd1").Value
                row("CoveredResCity") = ChildNode.Attributes.GetNamedItem("CoveredResCity").Value
                row("CoveredResState") = ChildNode.Attributes.GetNamedItem("CoveredResState").Value
                row("CoveredResZip") = ChildNode.Attributes.GetNamedItem("CoveredResZip").Value
                ' The five coverage amounts are each optional and skipped when empty. With
                ' ContentsCovLimit="" and DwellingCovLimit="250000", only the dwelling column is
                ' written.
                If ChildNode.Attributes.GetNamedItem("JewelryCovLimit") IsNot Nothing Then
                    strAmt = ChildNode.Attributes.GetNamedItem("JewelryCovLimit").Value
                    If Not String.IsNullOrEmpty(strAmt) Then
                        row("JewelryCovLimit") = strAmt
                    End If
                End If
                If ChildNode.Attributes.GetNamedItem("ContentsCovLimit") IsNot Nothing Then
                    strAmt = ChildNode.Attributes.GetNamedItem("ContentsCovLimit").Value
                    If Not String.IsNullOrEmpty(strAmt) Then
                        row("ContentsCovLimit") = strAmt
                    End If
                End If
                If ChildNode.Attributes.GetNamedItem("LiabilityCovLimit") IsNot Nothing Then
                    strAmt = ChildNode.Attributes.GetNamedItem("LiabilityCovLimit").Value
                    If Not String.IsNullOrEmpty(strAmt) Then
                        row("LiabilityCovLimit") = strAmt
                    End If
                End If
                If ChildNode.Attributes.GetNamedItem("DwellingCovLimit") IsNot Nothing Then
                    strAmt = ChildNode.Attributes.GetNamedItem("DwellingCovLimit").Value
                    If Not String.IsNullOrEmpty(strAmt) Then
                        row("DwellingCovLimit") = strAmt
                    End If
                End If
                If ChildNode.Attributes.GetNamedItem("UmbrellaCoverage") IsNot Nothing Then
                    strAmt = ChildNode.Attributes.GetNamedItem("UmbrellaCoverage").Value
                    If Not String.IsNullOrEmpty(strAmt) Then
                        row("UmbrellaCoverage") = strAmt
                    End If
                End If
                ' From the umbrella flag onward, every attribute is required again, including the
                ' four special-item policy fields.
                row("UmbrellaCoverageFlag") = ChildNode.Attributes.GetNamedItem("UmbrellaCoverageFlag").Value
                row("Mortgagee") = ChildNode.Attributes.GetNamedItem("Mortgagee").Value
                row("MortgageeAdd1") = ChildNode.Attributes.GetNamedItem("MortgageeAdd1").Value
                row("MortgageeCity") = ChildNode.Attributes.GetNamedItem("MortgageeCity").Value
                row("MortgageeState") = ChildNode.Attributes.GetNamedItem("MortgageeState").Value
                row("MortgageeZip") = ChildNode.Attributes.GetNamedItem("MortgageeZip").Value
                row("JewelryPolicy") = ChildNode.Attributes.GetNamedItem("JewelryPolicy").Value
                row("FursPolicy") = ChildNode.Attributes.GetNamedItem("FursPolicy").Value
                row("ArtWorkPolicy") = ChildNode.Attributes.GetNamedItem("ArtWorkPolicy").Value
                row("OtherPolicy") = ChildNode.Attributes.GetNamedItem("OtherPolicy").Value
            Next i
            ' Update is called once after all home rows have been added.
            .HomeIns.Update()
        End With
    End Sub

    ''' <summary>
    ''' Builds one misc-insurance row per child element, appending to any rows already present.
    ''' TypeOfMiscIns records which kind of policy each row is.
    ''' </summary>
    Private Sub LoadMiscInsNode(ByVal MiscInsNode As System.Xml.XmlNode)
        Dim strAmt As String = ""
        If MiscInsNode Is Nothing Then Exit Sub
        Dim row As System.Data.DataRow
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim nodeCount As Integer = MiscInsNode.ChildNodes.Count
            For i As Long = 0 To nodeCount - 1
                row = .MiscIns.AddNew()
                Dim ChildNode As System.Xml.XmlNode = MiscInsNode.ChildNodes.Item(CInt(i))
                row("TypeOfMiscIns") = ChildNode.Attributes.GetNamedItem("TypeOfMiscIns").Value
                row("InsuredName") = ChildNode.Attributes.GetNamedItem("InsuredName").Value
                row("CompanyName") = ChildNode.Attributes.GetNamedItem("CompanyName").Value
                row("Address1") = ChildNode.Attributes.GetNamedItem("Address1").Value
                row("City") = ChildNode.Attributes.GetNamedItem("City").Value
                row("State") = ChildNode.Attributes.GetNamedItem("State").Value
                row("Zip") = ChildNode.Attributes.GetNamedItem("Zip").Value
                row("PolicyNumber") = ChildNode.Attributes.GetNamedItem("PolicyNumber").Value
                ' PolicyExpDate follows the same present-means-copied rule as in the auto and home
                ' loaders.
                If ChildNode.Attributes.GetNamedItem("PolicyExpDate") IsNot Nothing Then
                    row("PolicyExpDate") = ChildNode.Attributes.GetNamedItem("PolicyExpDate").Value
                End If
                ' CovLimit is required here and copied even when empty, unlike the optional limits
                ' in the home loader.
                row("CovLimit") = ChildNode.Attributes.GetNamedItem("CovLimit").Value
                row("Details") = ChildNode.Attributes.GetNamedItem("Details").Value
            Next i
            ' Update is called once after all misc rows have been added.
            .MiscIns.Update()
        End With
    End Sub

    ''' <summary>
    ''' Sends every child's extra data to Load2800ChildrenInfo, passing the row and XML node through
    ''' unchanged, so this layout's child fields are read by that routine.
    ''' </summary>
    Protected Overrides Sub LoadChildAdditionalInfo(ByVal Row As System.Data.DataRow, ByVal ChildNode As System.Xml.XmlNode)
        Load2800ChildrenInfo(Row, ChildNode)
    End Sub

End Class
