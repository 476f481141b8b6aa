' Reads one saved case, held as XML in the inherited xmlDoc, into the business objects owned by a
' CaseManager. Load runs a fixed sequence of loaders. Some are inherited from BaseCISFile and some
' are overridden or added here, and each walks down from "/valdalor/cis" to its own element and
' fills one part of CaseManager_. Missing elements are mostly tolerated by returning early. Once
' an element is found, though, most of its attributes are read without a presence check, so they
' must exist. Part E assets and liabilities and the insurance policies become DataRows, while the
' other sections set properties on nested objects.
Imports ElbeZa.CIS.Common

''' <summary>
''' Derives from BaseCISFile and overrides only the loaders whose element layout differs for this
''' format. Everything else, including the xmlDoc being read and the helpers LoadCISAmount,
''' LoadCISCalcAmount and LoadYoursJointAndSpouseAmt, comes from the base.
''' </summary>
Public Class Ver2700
    Inherits BaseCISFile

    ''' <summary>
    ''' Kept alongside the base class's copy so the loaders here can reach PartD, PartE,
    ''' InsuranceCertification and the attorney objects directly. It is set once in the constructor
    ''' and never replaced.
    ''' </summary>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Passes the manager to the base and keeps its own reference. Both must be the same object, or
    ''' base loaders and loaders here would fill different cases.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
        CaseManager_ = CManager
    End Sub

#Region " Load Data "
    ''' <summary>
    ''' Runs every section loader in a fixed order, and nothing here catches exceptions. A missing
    ''' required attribute or a bad conversion in any step therefore stops the load, leaving earlier
    ''' sections filled and later ones untouched. Several base helpers are reused with different
    ''' targets. For example, LoadAINode fills AttorneyInfoBO from "AI" and OtherAttorneyBO from
    ''' "OtherAttInfo", and LoadMiscParty is called three times for MiscParty1 to MiscParty3.
    ''' </summary>
    Friend Overrides Sub Load()
        LoadMainNode()
        LoadAttorneyNode()
        MyBase.LoadPartANode()
        MyBase.LoadPartBNode()
        MyBase.LoadPartCNode()
        LoadPartDNode()
        LoadPartENode()
        MyBase.LoadPartFNode()
        MyBase.LoadPartGNode()
        MyBase.LoadAINode(CaseManager_.AttorneyInfoBO, "AI")
        MyBase.LoadAINode(CaseManager_.OtherAttorneyBO, "OtherAttInfo")
        MyBase.LoadCorrespondent(CaseManager_.CorrespondentBO, "Correspondent")
        MyBase.LoadCorrespondent(CaseManager_.CorrespondentLFBO, "CorrespondentLF")
        MyBase.LoadConfLitigantSheet()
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
        MyBase.LoadMiscParty("MiscParty1", CaseManager_.MiscParty1)
        MyBase.LoadMiscParty("MiscParty2", CaseManager_.MiscParty2)
        MyBase.LoadMiscParty("MiscParty3", CaseManager_.MiscParty3)
        MyBase.LoadMiscTexts()
        MyBase.LoadMiscNumbers()
        MyBase.LoadMiscDates()
    End Sub
    ''' <summary>
    ''' Lets the base read the shared party fields first, then adds the two child-support override
    ''' values stored on each main party node in this format.
    ''' </summary>
    Protected Overrides Sub LoadMainPartyData(ByVal [BO] As MainParty, ByVal node As System.Xml.XmlNode)
        MyBase.LoadMainPartyData(BO, node)
        LoadCISNumericAmount([BO].ManualCSAmt, node, "manual_cs_amt")
        ' The attribute must exist and convert with CBool. For example, "True" or "1" gives True
        ' and "False" or "0" gives False; empty or other text throws.
        [BO].OverrideCSAmt = CBool(node.Attributes.GetNamedItem("override_cs_amt").Value)
    End Sub
    ''' <summary>
    ''' Both the parent and its "income_tax_calc" child are optional, and either one missing leaves
    ''' IncomeTaxBO as it was. When present, the three W-2 slots for each person are filled, and
    ''' then the tax return.
    ''' </summary>
    Protected Overrides Sub LoadIncomeTaxCalcInfo(ByVal IncomeTaxBO As Income_TaxCalc, ByVal parentNode As System.Xml.XmlNode)
        If parentNode Is Nothing Then Return
        Dim IncomeTaxNode As System.Xml.XmlNode = parentNode.SelectSingleNode("income_tax_calc")
        If IncomeTaxNode Is Nothing Then Return

        ' Each call below looks up its own child element and skips it if absent. For example, a
        ' file holding only "yourw2_1" fills that slot and leaves the other five W-2 objects and
        ' TaxReturn unchanged.
        With IncomeTaxBO
            LoadW2InfoNode(.YourW2_1, IncomeTaxNode, "yourw2_1")
            LoadW2InfoNode(.YourW2_2, IncomeTaxNode, "yourw2_2")
            LoadW2InfoNode(.YourW2_3, IncomeTaxNode, "yourw2_3")

            LoadW2InfoNode(.SpouseW2_1, IncomeTaxNode, "spousew2_1")
            LoadW2InfoNode(.SpouseW2_2, IncomeTaxNode, "spousew2_2")
            LoadW2InfoNode(.SpouseW2_3, IncomeTaxNode, "spousew2_3")

            LoadTaxReturnNode(.TaxReturn, IncomeTaxNode, "taxReturn")
        End With
    End Sub
    ''' <summary>
    ''' Copies one W-2 element into BO. The three description attributes are read directly and must
    ''' be present. The amounts go through the inherited LoadCISAmount, keyed by the attribute names
    ''' given here, which must match the stored files exactly.
    ''' </summary>
    Private Sub LoadW2InfoNode(ByVal BO As W2, ByVal ParentNode As System.Xml.XmlNode, ByVal ChildNodeName As String)
        If ParentNode Is Nothing Then Return
        Dim node As System.Xml.XmlNode = ParentNode.SelectSingleNode(ChildNodeName)
        If node Is Nothing Then Return
        With BO
            .OtherTax1Desc = node.Attributes.GetNamedItem("otherTaxDesc1").Value
            .OtherTax2Desc = node.Attributes.GetNamedItem("otherTaxDesc2").Value
            .OtherTax3Desc = node.Attributes.GetNamedItem("otherTaxDesc3").Value
            LoadCISAmount(.Wages, node, "wages")
            LoadCISAmount(.FedIncTax, node, "fedral_tax_withheld")
            LoadCISAmount(.SSTax, node, "ss_tax_withheld")
            LoadCISAmount(.MedicareTax, node, "medicare_tax_withheld")
            LoadCISAmount(.StateIncTax, node, "state_tax_withheld")
            LoadCISAmount(.OtherTax1, node, "otherTax1")
            LoadCISAmount(.OtherTax2, node, "otherTax2")
            LoadCISAmount(.OtherTax3, node, "otherTax3")

        End With
    End Sub
    ''' <summary>
    ''' Fills the filing status and four refund/paid groups. Each group is read by the inherited
    ''' LoadYoursJointAndSpouseAmt from attributes sharing the given prefix.
    ''' </summary>
    Private Sub LoadTaxReturnNode(ByVal BO As TaxReturn, ByVal ParentNode As System.Xml.XmlNode, ByVal ChildNodeName As String)
        If ParentNode Is Nothing Then Return
        Dim node As System.Xml.XmlNode = ParentNode.SelectSingleNode(ChildNodeName)
        If node Is Nothing Then Return
        With BO
            ' CInt needs numeric text. For example, "2" gives 2 and "2.5" gives 2 because of VB's
            ' banker's rounding, while an empty value throws.
            .FilingStatus = CInt(node.Attributes.GetNamedItem("taxFillingStatus").Value)
            LoadYoursJointAndSpouseAmt(.FedTaxRefund, node, "FedRefund")
            LoadYoursJointAndSpouseAmt(.StateTaxRefund, node, "StateRefund")
            LoadYoursJointAndSpouseAmt(.FedTaxPaid, node, "FedPaid")
            LoadYoursJointAndSpouseAmt(.StateTaxPaid, node, "StatePaid")
        End With
    End Sub
    ''' <summary>
    ''' Runs the base attorney loader first and then overwrites DatePrepared from "fileopen_date".
    ''' Because of that order, the value read here is the one that remains. Any missing level of the
    ''' path stops only this extra step.
    ''' </summary>
    Protected Overrides Sub LoadAttorneyNode()
        MyBase.LoadAttorneyNode()
        Dim CISNode, AttorneyNode As System.Xml.XmlNode
        Dim VerNode As System.Xml.XmlNode = xmlDoc.SelectSingleNode("/valdalor")
        If VerNode Is Nothing Then Return
        CISNode = VerNode.SelectSingleNode("cis")
        If CISNode Is Nothing Then Return
        AttorneyNode = CISNode.SelectSingleNode("attorneyInfo")
        If AttorneyNode Is Nothing Then Return
        With CaseManager_.GroupAttorney
            ' CType converts the text to a Date using the current culture's date rules. The
            ' attribute must be present and parseable, or the conversion throws.
            .DatePrepared = CType(AttorneyNode.Attributes.GetNamedItem("fileopen_date").Value, Date)
        End With
    End Sub
    ''' <summary>
    ''' Reads one expense line: five calculated amounts for the current, joint, mother, father and
    ''' child columns, plus free-text comments. A missing child element leaves BO unchanged.
    ''' parentNode itself is not checked, so callers must pass a non-null node, as every caller here
    ''' does after its own Nothing check.
    ''' </summary>
    Private Sub LoadCommentsCurAndJointAmt(ByVal BO As CommentsCurAndJointLifeStyle, ByVal parentNode As System.Xml.XmlNode, ByVal childNodeName As String)
        Dim node As System.Xml.XmlNode
        node = parentNode.SelectSingleNode(childNodeName)
        If node Is Nothing Then Return

        With BO
            LoadCISCalcAmount(.Current, node, "currentLifeStyle")
            LoadCISCalcAmount(.Joint, node, "jointLifestyle")
            LoadCISCalcAmount(.MotherAmt, node, "motherLifeStyle")
            LoadCISCalcAmount(.FatherAmt, node, "fatherLifeStyle")
            LoadCISCalcAmount(.ChildAmt, node, "childLifeStyle")
            ' Read after the amounts, so a line element without "comments" throws only after its
            ' five amounts have already been loaded.
            .Comments = node.Attributes.GetNamedItem("comments").Value
        End With
    End Sub
    ''' <summary>
    ''' Part D holds living expenses. Returns quietly if "/valdalor/cis/part_d" is absent. The
    ''' part_d attributes below are read before any schedule, so they must exist even when every
    ''' schedule is missing.
    ''' </summary>
    Protected Overrides Sub LoadPartDNode()
        ' Each level is tested so that an older or partial file without Part D simply leaves
        ' CaseManager_.PartD untouched.
        Dim partNode, cisNode, verNode As System.Xml.XmlNode
        verNode = xmlDoc.SelectSingleNode("/valdalor")
        If verNode Is Nothing Then Exit Sub

        cisNode = verNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        partNode = cisNode.SelectSingleNode("part_d")
        If partNode Is Nothing Then Exit Sub

        Dim NodeA, NodeB, NodeC As System.Xml.XmlNode
        ' Any of the three schedules may be absent. Their lookups return Nothing, and each
        ' sub-loader below exits on Nothing without affecting the others.
        NodeA = partNode.SelectSingleNode("scheduleA")
        NodeB = partNode.SelectSingleNode("scheduleB")
        NodeC = partNode.SelectSingleNode("scheduleC")

        ' The three schedule loaders are called inside this With only for grouping. They reach
        ' PartD through CaseManager_ themselves and do not use the With target.
        With CaseManager_.PartD
            .Notes = partNode.Attributes.GetNamedItem("notes").Value
            .IsHEControlVis = CBool(partNode.Attributes.GetNamedItem("CHKHECONTROL").Value)
            ' All four child counts are converted with CInt and must be numeric text. The joint
            ' and current counts are stored again separately on PartDC from scheduleC's own
            ' attributes.
            .ChildrenWithPlaintiff = CInt(partNode.Attributes.GetNamedItem("childrenWithPlaintiff").Value)
            .ChildrenWithDefendant = CInt(partNode.Attributes.GetNamedItem("childrenWithDefendant").Value)
            .NumChildren_J = CInt(partNode.Attributes.GetNamedItem("num_of_children_joint").Value)
            .NumChildren_C = CInt(partNode.Attributes.GetNamedItem("num_of_children_current").Value)
            LoadPartDANode(NodeA)
            LoadPartDBNode(NodeB)
            LoadPartDCNode(NodeC)
        End With
    End Sub
    ''' <summary>
    ''' Schedule A has three independent groups: renter costs, owner costs, and costs common to
    ''' both. Each group element may be missing on its own.
    ''' </summary>
    Private Sub LoadPartDANode(ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Exit Sub
        Dim TenantNode, HomeOwnerNode, TenantOrOwnerNode As System.Xml.XmlNode
        TenantNode = node.SelectSingleNode("ifTenant")
        HomeOwnerNode = node.SelectSingleNode("ifHomeOwner")
        TenantOrOwnerNode = node.SelectSingleNode("tenantOrHomeOwner")

        LoadTenantNode(TenantNode)
        LoadOwnerNode(HomeOwnerNode)
        LoadTenantOrOwnerNode(TenantOrOwnerNode)
    End Sub
    ''' <summary>
    ''' Each named child under the tenant element is optional, because LoadCommentsCurAndJointAmt
    ''' skips a missing one. For example, a tenant element with only "rent" and "heat" fills those
    ''' two lines and leaves Gas through Other4 as they were.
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
    ''' Same pattern as the tenant group over the owner's housing lines. It also includes the three
    ''' extra mortgage or loan slots, "other_mort_loan1" to "other_mort_loan3".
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
    ''' Fills utilities and services that apply to renters and owners alike. It writes to
    ''' TenantOrHomeOwner only, so it never changes values set by the two loaders above.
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
    ''' Schedule B holds only the transportation group. If the schedule exists but has no
    ''' "transportation" child, nothing is read.
    ''' </summary>
    Private Sub LoadPartDBNode(ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Exit Sub
        Dim TransportationNode As System.Xml.XmlNode
        TransportationNode = node.SelectSingleNode("transportation")
        If TransportationNode IsNot Nothing Then
            With CaseManager_.PartD.PartDB.Transportation
                ' The vehicle count is required whenever the transportation element exists. It is
                ' read before any expense line, so without it no transportation line loads.
                .NumVehicles = CInt(TransportationNode.Attributes.GetNamedItem("vehicleCount").Value)
                LoadCommentsCurAndJointAmt(.AutoPayment, TransportationNode, "autoPayment")
                LoadCommentsCurAndJointAmt(.AutoIns, TransportationNode, "autoInsurance")
                LoadCommentsCurAndJointAmt(.Registration, TransportationNode, "registration")
                LoadCommentsCurAndJointAmt(.Maintenance, TransportationNode, "maintenance")
                LoadCommentsCurAndJointAmt(.Fuel, TransportationNode, "fuel")
                LoadCommentsCurAndJointAmt(.CommutingExpenses, TransportationNode, "commutingExpenses")
                LoadCommentsCurAndJointAmt(.Other, TransportationNode, "other")

                LoadCommentsCurAndJointAmt(.Other1, TransportationNode, "other1")
                LoadCommentsCurAndJointAmt(.Other2, TransportationNode, "other2")
                LoadCommentsCurAndJointAmt(.Other3, TransportationNode, "other3")
                LoadCommentsCurAndJointAmt(.Other4, TransportationNode, "other4")
            End With
        End If
    End Sub
    ''' <summary>
    ''' Schedule C's own attributes are loaded whether or not the "personal" child exists. All four
    ''' are required once the schedule element is present.
    ''' </summary>
    Private Sub LoadPartDCNode(ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Exit Sub
        Dim PersonalNode As System.Xml.XmlNode
        PersonalNode = node.SelectSingleNode("personal")
        ' These assignments come before the PersonalNode check. A schedule with no personal
        ' expenses still sets notes, the other description and the two child counts.
        CaseManager_.PartD.PartDC.Notes = node.Attributes.GetNamedItem("notes").Value
        CaseManager_.PartD.PartDC.OtherDesc = node.Attributes.GetNamedItem("otherDesc").Value
        CaseManager_.PartD.PartDC.NumChildren_J = CInt(node.Attributes.GetNamedItem("num_of_children_joint").Value)
        CaseManager_.PartD.PartDC.NumChildren_C = CInt(node.Attributes.GetNamedItem("num_of_children_current").Value)
        If PersonalNode IsNot Nothing Then
            With CaseManager_.PartD.PartDC.Personal
                ' Both flags go through CBool and must be present and convertible.
                .CalcJoint = CBool(PersonalNode.Attributes.GetNamedItem("calc_joint_flag").Value)
                .CalcCurrent = CBool(PersonalNode.Attributes.GetNamedItem("calc_current_flag").Value)
                ' The five debt-service values are copied as raw attribute text with no
                ' empty-value handling.
                .DebtService_J = PersonalNode.Attributes.GetNamedItem("debt_service_j").Value
                .DebtService_C = PersonalNode.Attributes.GetNamedItem("debt_service_c").Value
                .DebtService_M = PersonalNode.Attributes.GetNamedItem("debt_service_m").Value
                .DebtService_F = PersonalNode.Attributes.GetNamedItem("debt_service_f").Value
                .DebtService_Child = PersonalNode.Attributes.GetNamedItem("debt_service_child").Value
                ' Each line below is optional and goes through the shared line loader, so a
                ' missing element leaves that expense unchanged.
                LoadCommentsCurAndJointAmt(.FoodSupplies, PersonalNode, "food_household_supplies")
                LoadCommentsCurAndJointAmt(.PrescriptionDrugs, PersonalNode, "prescription_drugs")
                LoadCommentsCurAndJointAmt(.NonPrescriptionDrugs, PersonalNode, "non_prescription_drugs")
                LoadCommentsCurAndJointAmt(.SchoolLunch, PersonalNode, "school_lunch")
                LoadCommentsCurAndJointAmt(.Restaurants, PersonalNode, "restaurants")
                LoadCommentsCurAndJointAmt(.Clothing, PersonalNode, "clothing")
                LoadCommentsCurAndJointAmt(.DryCleaning, PersonalNode, "dry_cleaning")
                LoadCommentsCurAndJointAmt(.HairCare, PersonalNode, "hair_care")
                LoadCommentsCurAndJointAmt(.DomesticHelp, PersonalNode, "domestic_help")
                LoadCommentsCurAndJointAmt(.Medical, PersonalNode, "medical")
                LoadCommentsCurAndJointAmt(.EyeCare, PersonalNode, "eyecare")
                LoadCommentsCurAndJointAmt(.Psychiatric, PersonalNode, "psychiatric")
                LoadCommentsCurAndJointAmt(.Dental, PersonalNode, "dental")
                LoadCommentsCurAndJointAmt(.Orthodontic, PersonalNode, "orthodontic")
                LoadCommentsCurAndJointAmt(.MedicalIns, PersonalNode, "medical_ins")
                LoadCommentsCurAndJointAmt(.ClubMembership, PersonalNode, "club_membership")
                LoadCommentsCurAndJointAmt(.SportsHobbies, PersonalNode, "sports_hobbies")
                LoadCommentsCurAndJointAmt(.Camps, PersonalNode, "camps")
                LoadCommentsCurAndJointAmt(.Vacation, PersonalNode, "vacation")

                LoadCommentsCurAndJointAmt(.Children_PrivateSchoolCost, PersonalNode, "childrens_privateschool_cost")
                LoadCommentsCurAndJointAmt(.Parent_EducationalCost, PersonalNode, "parents_educational_cost")
                LoadCommentsCurAndJointAmt(.Children_Lessons, PersonalNode, "childrens_lessons")
                LoadCommentsCurAndJointAmt(.Babysitting, PersonalNode, "babysitting")
                LoadCommentsCurAndJointAmt(.Daycare_Expenses, PersonalNode, "daycare_expenses")

                LoadCommentsCurAndJointAmt(.Entertainment, PersonalNode, "entertainment")
                LoadCommentsCurAndJointAmt(.Alcohol_Tobacco, PersonalNode, "alcohol_tobacco")
                LoadCommentsCurAndJointAmt(.NewsPapers, PersonalNode, "newspapers_periodicals")
                LoadCommentsCurAndJointAmt(.Gifts, PersonalNode, "gifts")
                LoadCommentsCurAndJointAmt(.Contributions, PersonalNode, "contributions")
                LoadCommentsCurAndJointAmt(.NonChild_Dependants, PersonalNode, "payments_to_nonchild_dependants")
                LoadCommentsCurAndJointAmt(.ThisFamilyPriorObligations, PersonalNode, "this_family_prior_obligations")
                LoadCommentsCurAndJointAmt(.OtherFamilyPriorObligations, PersonalNode, "other_families_prior_obligations")
                LoadCommentsCurAndJointAmt(.TaxReserve, PersonalNode, "tax_reserve")
                LoadCommentsCurAndJointAmt(.LifeInsurance, PersonalNode, "lifeInsurance")
                LoadCommentsCurAndJointAmt(.SavingsInvestment, PersonalNode, "savings_investment")
                LoadCommentsCurAndJointAmt(.ParentingTimeExp, PersonalNode, "parenting_time_expenses")
                LoadCommentsCurAndJointAmt(.ProfessionalExp1, PersonalNode, "professional_expenses1")
                LoadCommentsCurAndJointAmt(.ProfessionalExp2, PersonalNode, "professional_expenses2")
                LoadCommentsCurAndJointAmt(.Other, PersonalNode, "other")

                LoadCommentsCurAndJointAmt(.Other1, PersonalNode, "other1")
                LoadCommentsCurAndJointAmt(.Other2, PersonalNode, "other2")
                LoadCommentsCurAndJointAmt(.Other3, PersonalNode, "other3")
                LoadCommentsCurAndJointAmt(.Other4, PersonalNode, "other4")
            End With
        End If
    End Sub

    ''' <summary>
    ''' Part E is split into assets and liabilities. Either may be absent, and each loader handles
    ''' Nothing itself.
    ''' </summary>
    Protected Overrides Sub LoadPartENode()
        Dim PartNode, cisNode, verNode As System.Xml.XmlNode
        verNode = xmlDoc.SelectSingleNode("/valdalor")
        If verNode Is Nothing Then Exit Sub

        cisNode = verNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        PartNode = cisNode.SelectSingleNode("part_e")
        If PartNode Is Nothing Then Exit Sub
        Dim AssetNode, LiabilityNode As System.Xml.XmlNode
        AssetNode = PartNode.SelectSingleNode("assets")
        LiabilityNode = PartNode.SelectSingleNode("liabilities")

        LoadAssets(AssetNode)
        LoadLiabilities(LiabilityNode)
    End Sub
    ''' <summary>
    ''' Rebuilds the asset table from the child elements. Each child's GroupID picks the asset group
    ''' its new row belongs to. AssetsNotes is set before the table is touched, so the "notes"
    ''' attribute is required even when there are no asset rows.
    ''' </summary>
    Private Sub LoadAssets(ByVal AssetNode As System.Xml.XmlNode)
        If AssetNode Is Nothing Then Exit Sub
        CaseManager_.PartE.AssetsNotes = AssetNode.Attributes.GetNamedItem("notes").Value
        With CaseManager_.PartE.Assets
            Dim ChildNodeCount As Integer = AssetNode.ChildNodes.Count
            ' The table is cleared only when at least one child exists. An empty assets element
            ' therefore keeps whatever rows were already loaded. With three children, the table is
            ' cleared once and three rows are added.
            If ChildNodeCount > 0 Then
                .ClearDataTable()
                Dim Row As DataRow = Nothing
                Dim View As DataView = Nothing
                Dim id As AssetGroup

                Dim node As Xml.XmlNode
                For i As Long = CLng(0) To CLng(ChildNodeCount - 1)

                    node = AssetNode.ChildNodes(CInt(i))
                    ' Every child must carry GroupID. Its text is converted to AssetGroup, and a
                    ' value that cannot be converted throws before a row is added.
                    id = CType(node.Attributes.GetNamedItem("GroupID").Value, Common.AssetGroup)

                    View = .GetDataView(id)
                    ' The new row comes from the collection for that group and is then filled
                    ' field by field.
                    Row = .AddNew(id)

                    LoadAssetLiabilityRow(node, Row)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same rebuild as LoadAssets, applied to the liability collection. Rows are still keyed by
    ''' AssetGroup.
    ''' </summary>
    Private Sub LoadLiabilities(ByVal LiabilityNode As System.Xml.XmlNode)
        If LiabilityNode Is Nothing Then Exit Sub
        CaseManager_.PartE.LiabilitiesNotes = LiabilityNode.Attributes.GetNamedItem("notes").Value
        ' The asset-exempt flag is stored on the liabilities element and must be present and
        ' CBool-convertible. Like the notes, it is read before the check for children.
        CaseManager_.PartE.IncludeAssetExempt = CBool(LiabilityNode.Attributes.GetNamedItem("includeassetexempt").Value)
        With CaseManager_.PartE.Liabilities
            Dim ChildNodeCount As Integer = LiabilityNode.ChildNodes.Count
            If ChildNodeCount > 0 Then
                .ClearDataTable()
                Dim Row As DataRow = Nothing
                Dim View As DataView = Nothing
                Dim id As AssetGroup

                Dim node As Xml.XmlNode
                For i As Long = CLng(0) To CLng(ChildNodeCount - 1)

                    node = LiabilityNode.ChildNodes(CInt(i))
                    id = CType(node.Attributes.GetNamedItem("GroupID").Value, Common.AssetGroup)

                    View = .GetDataView(id)
                    Row = .AddNew(id)

                    LoadAssetLiabilityRow(node, Row)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies one asset or liability element into a row. AssetLiabilityID is the only attribute
    ''' checked for presence, and every other one must exist. The code-type columns fall back to
    ''' ALPartyType.None and the two exempt flags fall back to False when empty. Amount and
    ''' distribution columns are written only when the text is non-empty, so an empty value leaves
    ''' whatever AddNew put there.
    ''' </summary>
    Private Sub LoadAssetLiabilityRow(ByVal node As System.Xml.XmlNode, ByVal row As DataRow)
        If node Is Nothing Then Exit Sub
        Try
            ' When the ID is absent, the row keeps the AssetLiabilityID it got on creation.
            If node.Attributes.GetNamedItem("AssetLiabilityID") IsNot Nothing Then
                row("AssetLiabilityID") = node.Attributes.GetNamedItem("AssetLiabilityID").Value
            End If
            row("Description") = node.Attributes.GetNamedItem("Description").Value
            row("Details") = node.Attributes.GetNamedItem("Details").Value
            row("EvalDate") = node.Attributes.GetNamedItem("EvalDate").Value
            row("Notes") = node.Attributes.GetNamedItem("Notes").Value
            ' An empty TitleID becomes ALPartyType.None rather than an empty string. For example,
            ' TitleID="" stores None, while TitleID="2" stores the text "2" for the column to
            ' convert.
            If (String.IsNullOrEmpty(node.Attributes.GetNamedItem("TitleID").Value)) Then
                row("TitleID") = ALPartyType.None
            Else
                row("TitleID") = node.Attributes.GetNamedItem("TitleID").Value
            End If
            If (String.IsNullOrEmpty(node.Attributes.GetNamedItem("StatusID").Value)) Then
                row("StatusID") = ALPartyType.None
            Else
                row("StatusID") = node.Attributes.GetNamedItem("StatusID").Value
            End If
            ' Empty text means False. Otherwise CBool decides, so "True" or "1" gives True and "0"
            ' gives False.
            If (String.IsNullOrEmpty(node.Attributes.GetNamedItem("Exempt").Value)) Then
                row("Exempt") = False
            Else
                row("Exempt") = CBool(node.Attributes.GetNamedItem("Exempt").Value)
            End If
            If (String.IsNullOrEmpty(node.Attributes.GetNamedItem("NonMatrialExempt").Value)) Then
                row("NonMatrialExempt") = False
            Else
                row("NonMatrialExempt") = CBool(node.Attributes.GetNamedItem("NonMatrialExempt").Value)
            End If

            ' Each value here is skipped when empty instead of being assigned. For example,
            ' CurrentValue="" leaves the column at its default, while CurrentValue="1500" stores
            ' that text for the column to convert.
            If (Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("CurrentValue").Value)) Then
                row("CurrentValue") = node.Attributes.GetNamedItem("CurrentValue").Value
            End If
            If (Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("TotalOwed").Value)) Then
                row("TotalOwed") = node.Attributes.GetNamedItem("TotalOwed").Value
            End If
            If (Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("SubToDisAmt").Value)) Then
                row("SubToDisAmt") = node.Attributes.GetNamedItem("SubToDisAmt").Value
            End If
            If (Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistributionOptionID").Value)) Then
                row("DistributionOptionID") = node.Attributes.GetNamedItem("DistributionOptionID").Value
            End If
            If (Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribPer_D").Value)) Then
                row("DistribPer_D") = node.Attributes.GetNamedItem("DistribPer_D").Value
            End If
            If (Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribPer_P").Value)) Then
                row("DistribPer_P") = node.Attributes.GetNamedItem("DistribPer_P").Value
            End If
            If (Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribAmt_D").Value)) Then
                row("DistribAmt_D") = node.Attributes.GetNamedItem("DistribAmt_D").Value
            End If
            If (Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribDebtMthlyAmt_D").Value)) Then
                row("DistribDebtMthlyAmt_D") = node.Attributes.GetNamedItem("DistribDebtMthlyAmt_D").Value
            End If
            If (Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribDebtMthlyAmt_P").Value)) Then
                row("DistribDebtMthlyAmt_P") = node.Attributes.GetNamedItem("DistribDebtMthlyAmt_P").Value
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Returns a document's RTF body, rebuilt by decompressing the "DocRTF" attribute through the
    ''' shared utility with a fixed first argument. The attribute must exist on DocNode.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As System.Xml.XmlNode) As String
        Dim rtf As String = ElbeZa.CIS.BO.Utils.GetDecompressdString("E@5yC!55hr!nk", DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString())
        Return rtf
    End Function
    ''' <summary>
    ''' Returns quietly unless "/valdalor/cis/Insurance_Certification" exists. Element names in
    ''' these paths are case-sensitive.
    ''' </summary>
    Protected Overrides Sub LoadInsuranceCertification()
        ' If Insurance_Certification exists but has no "insurance_coverage" child, the call below
        ' returns without reading anything.
        Dim cisNode, PartNode, verNode As System.Xml.XmlNode
        verNode = xmlDoc.SelectSingleNode("/valdalor")
        If verNode Is Nothing Then Exit Sub
        cisNode = verNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        PartNode = cisNode.SelectSingleNode("Insurance_Certification")
        If PartNode Is Nothing Then Exit Sub
        Dim InsuranceCoverageNode As System.Xml.XmlNode
        InsuranceCoverageNode = PartNode.SelectSingleNode("insurance_coverage")
        LoadInsCoverage(InsuranceCoverageNode)
    End Sub
    ''' <summary>
    ''' Sets the coverage notes and comments, then hands each of the five policy kinds to its own
    ''' loader. Both attributes are required once the coverage element exists.
    ''' </summary>
    Private Sub LoadInsCoverage(ByVal InsCoverageNode As System.Xml.XmlNode)
        If InsCoverageNode Is Nothing Then Exit Sub
        CaseManager_.InsuranceCertification.InsCoverage.Notes = InsCoverageNode.Attributes.GetNamedItem("notes").Value
        CaseManager_.InsuranceCertification.InsCoverage.Comments = InsCoverageNode.Attributes.GetNamedItem("comments").Value

        ' Each policy-kind element is looked up by exact name, including the capital M in
        ' "MiscInsuranceInfo". Any of them may be absent.
        Dim HealthInsNode, LifeInsNode, AutoInsNode, HomeInsNode, MiscInsNode As System.Xml.XmlNode
        HealthInsNode = InsCoverageNode.SelectSingleNode("healthInsuranceInfo")
        LifeInsNode = InsCoverageNode.SelectSingleNode("lifeInsuranceInfo")
        AutoInsNode = InsCoverageNode.SelectSingleNode("autoInsuranceInfo")
        HomeInsNode = InsCoverageNode.SelectSingleNode("homeInsuranceInfo")
        MiscInsNode = InsCoverageNode.SelectSingleNode("MiscInsuranceInfo")

        LoadHealthInsNode(HealthInsNode)
        LoadLifeInsNode(LifeInsNode)
        LoadAutoInsNode(AutoInsNode)
        LoadHomeInsNode(HomeInsNode)
        LoadMiscInsNode(MiscInsNode)
    End Sub
    ''' <summary>
    ''' Adds one health-policy row per child element. The table is not cleared first, so rows are
    ''' appended to any already present. Every attribute listed is required on each child.
    ''' </summary>
    Private Sub LoadHealthInsNode(ByVal HealthInsNode As System.Xml.XmlNode)
        If HealthInsNode Is Nothing Then Exit Sub
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim ChildNodeCount As Integer = HealthInsNode.ChildNodes.Count
            Dim Row As DataRow
            Dim node As System.Xml.XmlNode
            ' With no children, the range 0 to -1 is empty, so no row is added and only Update
            ' below runs.
            For i As Long = CLng(0) To CLng(ChildNodeCount - 1)
                Row = .HealthIns.AddNew
                node = HealthInsNode.ChildNodes(CInt(i))
                Row("InsuredName") = node.Attributes.GetNamedItem("InsuredName").Value
                Row("CompanyName") = node.Attributes.GetNamedItem("CompanyName").Value
                Row("IDNumber") = node.Attributes.GetNamedItem("IDNumber").Value
                Row("GroupNumber") = node.Attributes.GetNamedItem("GroupNumber").Value
                Row("Address1") = node.Attributes.GetNamedItem("Address1").Value
                Row("City") = node.Attributes.GetNamedItem("City").Value
                Row("State") = node.Attributes.GetNamedItem("State").Value
                Row("Zip") = node.Attributes.GetNamedItem("Zip").Value
                Row("Single") = node.Attributes.GetNamedItem("Single").Value
                Row("ParentChild") = node.Attributes.GetNamedItem("ParentChild").Value
                Row("Family") = node.Attributes.GetNamedItem("Family").Value
                Row("Optical") = node.Attributes.GetNamedItem("Optical").Value
                Row("Hospital") = node.Attributes.GetNamedItem("Hospital").Value
                Row("MajorMedical") = node.Attributes.GetNamedItem("MajorMedical").Value
                Row("Dental") = node.Attributes.GetNamedItem("Dental").Value
                Row("Drug") = node.Attributes.GetNamedItem("Drug").Value
                Row("Diagnostics") = node.Attributes.GetNamedItem("Diagnostics").Value
                Row("ThruEmployment") = node.Attributes.GetNamedItem("ThruEmployment").Value
                Row("ThruPersonal") = node.Attributes.GetNamedItem("ThruPersonal").Value
                Row("PersonalInsDesc") = node.Attributes.GetNamedItem("PersonalInsDesc").Value
            Next
            ' Called once after all rows for this kind are added, including when none were added.
            .HealthIns.Update()
        End With
    End Sub
    ''' <summary>
    ''' Adds one life-policy row per child. FaceAmount is the only optional attribute; absent or
    ''' empty, it leaves the column at the new row's default.
    ''' </summary>
    Private Sub LoadLifeInsNode(ByVal LifeInsNode As System.Xml.XmlNode)
        Dim val As String = ""
        If LifeInsNode Is Nothing Then Exit Sub
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim ChildNodeCount As Integer = LifeInsNode.ChildNodes.Count
            Dim Row As DataRow
            Dim node As System.Xml.XmlNode
            For i As Long = CLng(0) To CLng(ChildNodeCount - 1)
                Row = .LifeIns.AddNew
                node = LifeInsNode.ChildNodes(CInt(i))
                Row("InsuredName") = node.Attributes.GetNamedItem("InsuredName").Value
                Row("CompanyName") = node.Attributes.GetNamedItem("CompanyName").Value
                Row("PolicyNumber") = node.Attributes.GetNamedItem("PolicyNumber").Value
                Row("Address1") = node.Attributes.GetNamedItem("Address1").Value
                Row("City") = node.Attributes.GetNamedItem("City").Value
                Row("State") = node.Attributes.GetNamedItem("State").Value
                Row("Zip") = node.Attributes.GetNamedItem("Zip").Value
                Row("Beneficiary") = node.Attributes.GetNamedItem("Beneficiary").Value
                ' FaceAmount is checked both for presence and for empty text. For example,
                ' FaceAmount="" and a missing FaceAmount both skip the assignment.
                If node.Attributes.GetNamedItem("FaceAmount") IsNot Nothing Then
                    val = node.Attributes.GetNamedItem("FaceAmount").Value
                    If Not String.IsNullOrEmpty(val) Then
                        Row("FaceAmount") = val
                    End If

                End If
                Row("PolicyOwner") = node.Attributes.GetNamedItem("PolicyOwner").Value
                Row("SecBeneficiary") = node.Attributes.GetNamedItem("SecBeneficiary").Value
                Row("PolicyTerm") = node.Attributes.GetNamedItem("PolicyTerm").Value
            Next
            .LifeIns.Update()
        End With
    End Sub
    ''' <summary>
    ''' Adds one auto-policy row per child. PolicyExpDate and UmbrellaCoverageAmount are optional,
    ''' and every other attribute is required. The column and attribute names, such as
    ''' "LienHoldeZip", must match exactly as written.
    ''' </summary>
    Private Sub LoadAutoInsNode(ByVal AutoInsNode As System.Xml.XmlNode)
        Dim val As String = ""
        If AutoInsNode Is Nothing Then Exit Sub
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim ChildNodeCount As Integer = AutoInsNode.ChildNodes.Count
            Dim Row As DataRow
            Dim node As System.Xml.XmlNode
            For i As Long = CLng(0) To CLng(ChildNodeCount - 1)
                Row = .AutoIns.AddNew
                node = AutoInsNode.ChildNodes(CInt(i))
                Row("InsuredName") = node.Attributes.GetNamedItem("InsuredName").Value
                Row("CompanyName") = node.Attributes.GetNamedItem("CompanyName").Value
                Row("PolicyNumber") = node.Attributes.GetNamedItem("PolicyNumber").Value
                ' Only presence is tested here, so an empty PolicyExpDate is still assigned and is
                ' left to the column's conversion.
                If node.Attributes.GetNamedItem("PolicyExpDate") IsNot Nothing Then
                    Row("PolicyExpDate") = node.Attributes.GetNamedItem("PolicyExpDate").Value
                End If

                Row("Address1") = node.Attributes.GetNamedItem("Address1").Value
                Row("City") = node.Attributes.GetNamedItem("City").Value
                Row("State") = node.Attributes.GetNamedItem("State").Value
                Row("Zip") = node.Attributes.GetNamedItem("Zip").Value
                Row("VehicleMake") = node.Attributes.GetNamedItem("VehicleMake").Value
                Row("VehicleModel") = node.Attributes.GetNamedItem("VehicleModel").Value
                Row("VehicleYear") = node.Attributes.GetNamedItem("VehicleYear").Value
                Row("CoverageLimit") = node.Attributes.GetNamedItem("CoverageLimit").Value
                Row("UmbrellaCoverageFlag") = node.Attributes.GetNamedItem("UmbrellaCoverageFlag").Value
                ' Assigned only when present and non-empty, so a policy without umbrella coverage
                ' can omit it or leave it blank.
                If node.Attributes.GetNamedItem("UmbrellaCoverageAmount") IsNot Nothing Then
                    val = node.Attributes.GetNamedItem("UmbrellaCoverageAmount").Value
                    If Not String.IsNullOrEmpty(val) Then
                        Row("UmbrellaCoverageAmount") = val
                    End If
                End If
                Row("LawsuitThreshold") = node.Attributes.GetNamedItem("LawsuitThreshold").Value
                Row("Drivers") = node.Attributes.GetNamedItem("Drivers").Value
                Row("LienHolder") = node.Attributes.GetNamedItem("LienHolder").Value
                Row("LienHolderAdd1") = node.Attributes.GetNamedItem("LienHolderAdd1").Value
                Row("LienHolderCity") = node.Attributes.GetNamedItem("LienHolderCity").Value
                Row("LienHolderState") = node.Attributes.GetNamedItem("LienHolderState").Value
                Row("LienHoldeZip") = node.Attributes.GetNamedItem("LienHoldeZip").Value
                Row("UseOfVehicle") = node.Attributes.GetNamedItem("UseOfVehicle").Value
            Next
            .AutoIns.Update()
        End With
    End Sub
    ''' <summary>
    ''' Adds one homeowner-policy row per child. PolicyExpDate and the five coverage limits are
    ''' optional, and the remaining attributes are required.
    ''' </summary>
    Private Sub LoadHomeInsNode(ByVal HomeInsNode As System.Xml.XmlNode)
        Dim val As String = ""
        If HomeInsNode Is Nothing Then Exit Sub
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim ChildNodeCount As Integer = HomeInsNode.ChildNodes.Count
            Dim Row As DataRow
            Dim node As System.Xml.XmlNode
            For i As Long = CLng(0) To CLng(ChildNodeCount - 1)
                Row = .HomeIns.AddNew
                node = HomeInsNode.ChildNodes(CInt(i))
                Row("CompanyName") = node.Attributes.GetNamedItem("CompanyName").Value
                Row("PolicyNumber") = node.Attributes.GetNamedItem("PolicyNumber").Value
                If node.Attributes.GetNamedItem("PolicyExpDate") IsNot Nothing Then
                    Row("PolicyExpDate") = node.Attributes.GetNamedItem("PolicyExpDate").Value
                End If
                Row("Address1") = node.Attributes.GetNamedItem("Address1").Value
                Row("City") = node.Attributes.GetNamedItem("City").Value
                Row("State") = node.Attributes.GetNamedItem("State").Value
                Row("Zip") = node.Attributes.GetNamedItem("Zip").Value
                Row("CoveredResAdd1") = node.Attributes.GetNamedItem("CoveredResAdd1").Value
                Row("CoveredResCity") = node.Attributes.GetNamedItem("CoveredResCity").Value
                Row("CoveredResState") = node.Attributes.GetNamedItem("CoveredResState").Value
                Row("CoveredResZip") = node.Attributes.GetNamedItem("CoveredResZip").Value
                ' The five limit attributes share one pattern: written only when present and
                ' non-empty. For example, JewelryCovLimit="" keeps the row's default while
                ' ContentsCovLimit="50000" stores that text.
                If node.Attributes.GetNamedItem("JewelryCovLimit") IsNot Nothing Then
                    val = node.Attributes.GetNamedItem("JewelryCovLimit").Value
                    If Not String.IsNullOrEmpty(val) Then
                        Row("JewelryCovLimit") = val
                    End If
                End If

                If node.Attributes.GetNamedItem("ContentsCovLimit") IsNot Nothing Then
                    val = node.Attributes.GetNamedItem("ContentsCovLimit").Value
                    If Not String.IsNullOrEmpty(val) Then
                        Row("ContentsCovLimit") = val
                    End If
                End If

                If node.Attributes.GetNamedItem("LiabilityCovLimit") IsNot Nothing Then
                    val = node.Attributes.GetNamedItem("LiabilityCovLimit").Value
                    If Not String.IsNullOrEmpty(val) Then
                        Row("LiabilityCovLimit") = val
                    End If
                End If

                If node.Attributes.GetNamedItem("DwellingCovLimit") IsNot Nothing Then
                    val = node.Attributes.GetNamedItem("DwellingCovLimit").Value
                    If Not String.IsNullOrEmpty(val) Then
                        Row("DwellingCovLimit") = val
                    End If
                End If

                If node.Attributes.GetNamedItem("UmbrellaCoverage") IsNot Nothing Then
                    val = node.Attributes.GetNamedItem("UmbrellaCoverage").Value
                    If Not String.IsNullOrEmpty(val) Then
                        Row("UmbrellaCoverage") = val
                    End If
                End If

                ' Unlike the umbrella amount above, the flag is required on every home-policy
                ' element.
                Row("UmbrellaCoverageFlag") = node.Attributes.GetNamedItem("UmbrellaCoverageFlag").Value
                Row("Mortgagee") = node.Attributes.GetNamedItem("Mortgagee").Value
                Row("MortgageeAdd1") = node.Attributes.GetNamedItem("MortgageeAdd1").Value
                Row("MortgageeCity") = node.Attributes.GetNamedItem("MortgageeCity").Value
                Row("MortgageeState") = node.Attributes.GetNamedItem("MortgageeState").Value
                Row("MortgageeZip") = node.Attributes.GetNamedItem("MortgageeZip").Value
                Row("JewelryPolicy") = node.Attributes.GetNamedItem("JewelryPolicy").Value
                Row("FursPolicy") = node.Attributes.GetNamedItem("FursPolicy").Value
                Row("ArtWorkPolicy") = node.Attributes.GetNamedItem("ArtWorkPolicy").Value
                Row("OtherPolicy") = node.Attributes.GetNamedItem("OtherPolicy").Value
            Next
            .HomeIns.Update()
        End With
    End Sub
    ''' <summary>
    ''' Adds one row per miscellaneous policy. Only PolicyExpDate is optional, and it is assigned
    ''' whenever present, even if empty.
    ''' </summary>
    Private Sub LoadMiscInsNode(ByVal MiscInsNode As System.Xml.XmlNode)
        Dim val As String = ""
        If MiscInsNode Is Nothing Then Exit Sub
        With CaseManager_.InsuranceCertification.InsCoverage
            Dim ChildNodeCount As Integer = MiscInsNode.ChildNodes.Count
            Dim Row As DataRow
            Dim node As System.Xml.XmlNode
            For i As Long = CLng(0) To CLng(ChildNodeCount - 1)
                Row = .MiscIns.AddNew
                node = MiscInsNode.ChildNodes(CInt(i))
                Row("TypeOfMiscIns") = node.Attributes.GetNamedItem("TypeOfMiscIns").Value
                Row("InsuredName") = node.Attributes.GetNamedItem("InsuredName").Value
                Row("CompanyName") = node.Attributes.GetNamedItem("CompanyName").Value
                Row("Address1") = node.Attributes.GetNamedItem("Address1").Value
                Row("City") = node.Attributes.GetNamedItem("City").Value
                Row("State") = node.Attributes.GetNamedItem("State").Value
                Row("Zip") = node.Attributes.GetNamedItem("Zip").Value
                Row("PolicyNumber") = node.Attributes.GetNamedItem("PolicyNumber").Value
                If node.Attributes.GetNamedItem("PolicyExpDate") IsNot Nothing Then
                    Row("PolicyExpDate") = node.Attributes.GetNamedItem("PolicyExpDate").Value
                End If
                Row("CovLimit") = node.Attributes.GetNamedItem("CovLimit").Value
                Row("Details") = node.Attributes.GetNamedItem("Details").Value
            Next
            .MiscIns.Update()
        End With
    End Sub
    ''' <summary>
    ''' Overridden with an empty body, so this format loads no extra per-child fields into Row
    ''' beyond what the base code sets.
    ''' </summary>
    Protected Overrides Sub LoadChildAdditionalInfo(ByVal Row As System.Data.DataRow, ByVal ChildNode As System.Xml.XmlNode)

    End Sub
#End Region


End Class
