' Reads a case information statement from XML, mostly under /valdalor/cis, into the objects held
' by a CaseManager, replacing the base loader for the sections whose layout this class defines
' itself. Load is the single entry point and fixes the order: attorney data is read before the
' parts, because Part A, Part B and the litigant sheet branch on GroupAttorney.AttorneyFor to
' decide whether the client is stored as plaintiff or defendant. Most attributes are fetched with
' GetNamedItem(...).Value, so an element that is present but lacks a named attribute raises an
' exception, while a missing element usually just skips its block.
Imports System.Xml
Imports ElbeZa.CIS.Common

Public Class Ver2400 : Inherits BaseCISFile

    ''' <summary>
    ''' Same CaseManager handed to the base constructor; this class writes its parsed values
    ''' straight into it.
    ''' </summary>
    Private CaseManager_ As CaseManager
    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
        CaseManager_ = CManager
    End Sub

#Region "Load Part Data from XML Node Method(s)"

    ''' <summary>
    ''' Runs the loaders in a fixed sequence. LoadAttorneyNode must come before LoadPartANode and
    ''' LoadPartBNode, since they read GroupAttorney.AttorneyFor to route addresses, birth dates and
    ''' employers; running it later would leave that value at whatever it held before. Calls written
    ''' as MyBase.X always run the base version, even if a class deriving from this one overrides X.
    ''' </summary>
    Friend Overrides Sub Load()
        ' Main Node(s)
        LoadMainNode()
        LoadAttorneyNode()

        ' Parts Nodes------------------------------------
        LoadPartANode()
        LoadPartBNode()
        MyBase.LoadPartCNode()
        MyBase.LoadPartDNode()
        MyBase.LoadPartENode()
        MyBase.LoadPartFNode()
        MyBase.LoadPartGNode()

        ' CIS Other Templates-------------------------------
        LoadConfLitigantSheet()
        MyBase.LoadInsuranceCertification()
        LoadPriorPendingActionSummary()
        LoadEmploymentBenefitsSummary()
        LoadCommissionSummary()

        ' Load Worksheets BO(s)
        MyBase.LoadWorksheets()

        ' Load CIS Timer Sheet Data
        LoadCISOtherTemplatesData()
        MyBase.LoadTimerData()

        ' EndNotes Node
        LoadEndNotesNode()
    End Sub

    ''' <summary>
    ''' Extends the base party load with the manual child-support fields. Both attributes must exist
    ''' on the node, and override_cs_amt goes through CBool, so it must hold text CBool accepts,
    ''' such as True, False or a number.
    ''' </summary>
    Protected Overrides Sub LoadMainPartyData(ByVal BO As MainParty, ByVal node As XmlNode)
        MyBase.LoadMainPartyData(BO, node)
        LoadCISNumericAmount(BO.ManualCSAmt, node, "manual_cs_amt")
        BO.OverrideCSAmt = CBool(node.Attributes.GetNamedItem("override_cs_amt").Value)
    End Sub

    ''' <summary>
    ''' Fills the income tax calculation from the income_tax_calc child of parentNode: three W-2
    ''' slots for the litigant, three for the spouse, then the tax return. A missing parent or child
    ''' leaves IncomeTaxBO unchanged instead of failing.
    ''' </summary>
    Protected Overrides Sub LoadIncomeTaxCalcInfo(ByVal IncomeTaxBO As Income_TaxCalc, ByVal parentNode As XmlNode)
        If parentNode Is Nothing Then Exit Sub

        Dim node As XmlNode
        node = parentNode.SelectSingleNode("income_tax_calc")
        If node Is Nothing Then Exit Sub

        With IncomeTaxBO
            Me.LoadW2InfoNode(.YourW2_1, node, "yourw2_1")
            Me.LoadW2InfoNode(.YourW2_2, node, "yourw2_2")
            Me.LoadW2InfoNode(.YourW2_3, node, "yourw2_3")

            Me.LoadW2InfoNode(.SpouseW2_1, node, "spousew2_1")
            Me.LoadW2InfoNode(.SpouseW2_2, node, "spousew2_2")
            Me.LoadW2InfoNode(.SpouseW2_3, node, "spousew2_3")

            LoadTaxReturnNode(.TaxReturn, node, "taxReturn")
        End With
    End Sub

    ''' <summary>
    ''' Loads one W-2 slot from the named child element. The three description attributes are
    ''' required once the element exists. The eight amounts go through LoadCISAmount with attribute
    ''' names that must match the file exactly, e.g. fedral_tax_withheld.
    ''' </summary>
    Private Sub LoadW2InfoNode(ByVal BO As W2, ByVal ParentNode As XmlNode, ByVal ChildNodeName As String)
        If ParentNode Is Nothing Then Exit Sub

        Dim node As XmlNode
        node = ParentNode.SelectSingleNode(ChildNodeName)
        If node Is Nothing Then Exit Sub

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
    ''' Loads the filing status and four refund or paid amounts. Each amount is split by
    ''' LoadYoursJointAndSpouseAmt using a prefix such as FedRefund. A missing element leaves BO as
    ''' it was.
    ''' </summary>
    Private Sub LoadTaxReturnNode(ByVal BO As TaxReturn, ByVal ParentNode As XmlNode, ByVal ChildNodeName As String)
        If ParentNode Is Nothing Then Exit Sub

        Dim node As XmlNode
        node = ParentNode.SelectSingleNode(ChildNodeName)
        If node Is Nothing Then Exit Sub

        With BO
            ' taxFillingStatus is converted with CInt, so an empty or non-numeric value throws.
            .FilingStatus = CInt(node.Attributes.GetNamedItem("taxFillingStatus").Value)

            LoadYoursJointAndSpouseAmt(.FedTaxRefund, node, "FedRefund")
            LoadYoursJointAndSpouseAmt(.StateTaxRefund, node, "StateRefund")

            LoadYoursJointAndSpouseAmt(.FedTaxPaid, node, "FedPaid")
            LoadYoursJointAndSpouseAmt(.StateTaxPaid, node, "StatePaid")
        End With
    End Sub

    ''' <summary>
    ''' The attorney data sits at /valdalor/cis/attorneyInfo, and any missing level leaves
    ''' GroupAttorney and both parties untouched. Once attorneyInfo exists, the plaintiff and
    ''' defendent child nodes are read without a check, so both must be present.
    ''' </summary>
    Protected Overrides Sub LoadAttorneyNode()
        Dim cisNode, attorneyNode As XmlNode

        Dim eNode As XmlNode
        eNode = xmlDoc.SelectSingleNode("/valdalor")
        If eNode Is Nothing Then Exit Sub

        cisNode = eNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        'Get the Attorney Info base on the CIS name
        attorneyNode = cisNode.SelectSingleNode("attorneyInfo")
        If attorneyNode Is Nothing Then Exit Sub

        Dim PlaintiffNode, DefendentNode As XmlNode
        PlaintiffNode = attorneyNode.SelectSingleNode("plaintiff")
        DefendentNode = attorneyNode.SelectSingleNode("defendent")

        ' Attorney-level fields are set first, and the AttorneyFor read here is what the part
        ' loaders later branch on. attfor, plaintiff_is and county are converted with CInt and
        ' must be numeric.
        With CaseManager_.GroupAttorney
            .AttorneyFor = CInt(attorneyNode.Attributes.GetNamedItem("attfor").Value)
            .PlaintiffIs = CInt(attorneyNode.Attributes.GetNamedItem("plaintiff_is").Value)
            .DocketNo = attorneyNode.Attributes.GetNamedItem("docketNo").Value

            With CaseManager_.PlaintiffInfoBO
                ' FirstName maps to Name1 and LastName to Name2; the defendant below uses the same
                ' mapping.
                .Name1 = PlaintiffNode.Attributes.GetNamedItem("FirstName").Value
                .MiddleInitial = PlaintiffNode.Attributes.GetNamedItem("MiddleName").Value
                .Name2 = PlaintiffNode.Attributes.GetNamedItem("LastName").Value
            End With

            With CaseManager_.DefendantInfoBO
                .Name1 = DefendentNode.Attributes.GetNamedItem("FirstName").Value
                .MiddleInitial = DefendentNode.Attributes.GetNamedItem("MiddleName").Value
                .Name2 = DefendentNode.Attributes.GetNamedItem("LastName").Value
            End With
        End With

        With CaseManager_.AttorneyInfoBO
            .Name1 = attorneyNode.Attributes.GetNamedItem("attorneys").Value
            .Address.Address1 = attorneyNode.Attributes.GetNamedItem("address1").Value
            .Address.City = attorneyNode.Attributes.GetNamedItem("city").Value
            .Address.State = attorneyNode.Attributes.GetNamedItem("state").Value
            .Address.Zip = attorneyNode.Attributes.GetNamedItem("zip").Value

            ' The phone comes from the teleFax attribute and the fax from Fax. Both are read
            ' through GetAttributeValue, converted with CStr and passed to
            ' GetFormattedPhoneString, unlike the plain GetNamedItem reads around them.
            .Phone = GetFormattedPhoneString(CStr(GetAttributeValue(attorneyNode, "teleFax")))
            .Fax = GetFormattedPhoneString(CStr(GetAttributeValue(attorneyNode, "Fax")))

            .CaseCounty = CInt(attorneyNode.Attributes.GetNamedItem("county").Value)
        End With
    End Sub

    ''' <summary>
    ''' Loads Part A from /valdalor/cis/part_a: notes, dates, disputed issues, both parties'
    ''' addresses and birth dates, and children. A missing level skips the whole part. Addresses and
    ''' birth dates are routed by GroupAttorney.AttorneyFor, so LoadAttorneyNode has to have run
    ''' first.
    ''' </summary>
    Protected Overrides Sub LoadPartANode()
        Dim cisNode As XmlNode
        Dim datesNode, issuesInDisputeNode, yourAddressNode As XmlNode
        Dim otherPartyAddressNode, childrenThisRelationShipNode As XmlNode
        Dim childrenOtherRelationShipNode As XmlNode

        Dim eNode As XmlNode
        eNode = xmlDoc.SelectSingleNode("/valdalor")
        If eNode Is Nothing Then Exit Sub

        cisNode = eNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        Dim partA_Node As XmlNode
        partA_Node = cisNode.SelectSingleNode("part_a")
        If partA_Node Is Nothing Then Exit Sub

        datesNode = partA_Node.SelectSingleNode("dates")
        issuesInDisputeNode = partA_Node.SelectSingleNode("issuesInDispute")
        yourAddressNode = partA_Node.SelectSingleNode("yourAddress")
        otherPartyAddressNode = partA_Node.SelectSingleNode("otherPartyAddress")
        childrenThisRelationShipNode = partA_Node.SelectSingleNode("childrenThisRelationShip")
        childrenOtherRelationShipNode = partA_Node.SelectSingleNode("childrenOtherRelationShip")

        'Get Part A Notes
        CaseManager_.PartA.Notes = partA_Node.Attributes.GetNamedItem("notes").Value

        ' Each child section from here on is optional and skipped when absent, but the notes
        ' attribute on part_a itself, read above, is required.
        If Not datesNode Is Nothing Then
            With CaseManager_.PartA.Dates
                .SettlementDate = datesNode.Attributes.GetNamedItem("statementDate").Value
                .DivorceDate = datesNode.Attributes.GetNamedItem("divorceDate").Value
                .MarriageDate = datesNode.Attributes.GetNamedItem("marriageDate").Value
                .ComplaintDate = datesNode.Attributes.GetNamedItem("seperationDate").Value
                .SeparationDate = datesNode.Attributes.GetNamedItem("complaintDate").Value
                .PriorStatementDates = datesNode.Attributes.GetNamedItem("priorDate").Value
            End With
        End If

        If Not issuesInDisputeNode Is Nothing Then
            With CaseManager_.PartA.IssuesInDispute
                .CauseOfAction = CBool(issuesInDisputeNode.Attributes.GetNamedItem("causeOfAction").Value)
                .Custody = CBool(issuesInDisputeNode.Attributes.GetNamedItem("custody").Value)
                .ParentingTime = CBool(issuesInDisputeNode.Attributes.GetNamedItem("parentingTime").Value)
                .Alimony = CBool(issuesInDisputeNode.Attributes.GetNamedItem("alimony").Value)
                .ChildSupport = CBool(issuesInDisputeNode.Attributes.GetNamedItem("childSupport").Value)
                .EquitableDistribution = CBool(issuesInDisputeNode.Attributes.GetNamedItem("equableDistribution").Value)
                .CounselFees = CBool(issuesInDisputeNode.Attributes.GetNamedItem("counselFees").Value)
                .Other = CBool(issuesInDisputeNode.Attributes.GetNamedItem("other").Value)
                .OtherDesc = issuesInDisputeNode.Attributes.GetNamedItem("otherDesc").Value
            End With
        End If

        ' This call sits outside the If block, so it runs even when issuesInDispute is missing;
        ' how a Nothing node is handled is left to LoadYesNo.
        LoadYesNo(CaseManager_.PartA.IssuesInDispute.AgreementExists, issuesInDisputeNode, "agreement_exists")

        Dim yourNode, otherNode As XmlNode
        ' Both start as Nothing, so an AttorneyFor value matching neither case below loads no
        ' addresses at all.
        yourNode = Nothing
        otherNode = Nothing

        'Determine the Addresse
        Select Case CaseManager_.GroupAttorney.AttorneyFor
            ' In the file, yourAddress and birthDate describe the client, and otherPartyAddress
            ' and otherBirthDate describe the opposing side. yourNode always feeds PlaintiffInfoBO
            ' and otherNode always feeds DefendantInfoBO, so the mapping flips with the client.
            ' Example: with AttorneyFor = Defendant, otherPartyAddress and otherBirthDate go to
            ' PlaintiffInfoBO, and yourAddress and birthDate go to DefendantInfoBO.
            Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                yourNode = yourAddressNode
                otherNode = otherPartyAddressNode


                If Not datesNode Is Nothing Then
                    CaseManager_.PlaintiffInfoBO.BirthDate = datesNode.Attributes.GetNamedItem("birthDate").Value
                    CaseManager_.DefendantInfoBO.BirthDate = datesNode.Attributes.GetNamedItem("otherBirthDate").Value
                End If
            Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                yourNode = otherPartyAddressNode
                otherNode = yourAddressNode

                If Not datesNode Is Nothing Then
                    CaseManager_.PlaintiffInfoBO.BirthDate = datesNode.Attributes.GetNamedItem("otherBirthDate").Value
                    CaseManager_.DefendantInfoBO.BirthDate = datesNode.Attributes.GetNamedItem("birthDate").Value
                End If
        End Select

        'Load Your Address based on the party
        If Not yourNode Is Nothing Then
            LoadPartyAddress(CaseManager_.PlaintiffInfoBO, yourNode)
        End If

        'Other Party Address
        If Not otherNode Is Nothing Then
            LoadPartyAddress(CaseManager_.DefendantInfoBO, otherNode)
        End If

        'Children Info this relationship
        If Not childrenThisRelationShipNode Is Nothing Then
            ' Both relationship groups go into the same PartA.Children collection and are told
            ' apart only by the ChildParty value passed in.
            LoadChildren(CaseManager_.PartA.Children, childrenThisRelationShipNode, Common.ChildParty.ThisRelationship)
        End If

        'Children Info other relationship
        If Not childrenOtherRelationShipNode Is Nothing Then
            LoadChildren(CaseManager_.PartA.Children, childrenOtherRelationShipNode, Common.ChildParty.OtherRelationship)
        End If
    End Sub

    ''' <summary>
    ''' Part B lives at /valdalor/cis/part_b. A missing level skips all of part B.
    ''' </summary>
    Protected Overrides Sub LoadPartBNode()
        ' Reads the two description attributes and the notes unconditionally, routes the b1
        ' employer data to the client's party, then loads the yes/no flags.
        Dim cisNode, partBNode, healthCareAvailDetailNode As XmlNode

        Dim eNode As XmlNode
        eNode = xmlDoc.SelectSingleNode("/valdalor")
        If eNode Is Nothing Then Exit Sub

        cisNode = eNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        partBNode = cisNode.SelectSingleNode("part_b")
        If partBNode Is Nothing Then Exit Sub


        ' These three attributes are required once part_b exists.
        CaseManager_.PartB.InsAvailDesc = partBNode.Attributes.GetNamedItem("insuranceAvailable_desc").Value
        CaseManager_.PartB.InsObtainedDesc = partBNode.Attributes.GetNamedItem("insuranceThrough_desc").Value
        CaseManager_.PartB.Notes = partBNode.Attributes.GetNamedItem("notes").Value

        'Part B Node
        healthCareAvailDetailNode = partBNode.SelectSingleNode("b1")
        Dim insuranceNode As XmlNode
        insuranceNode = partBNode.SelectSingleNode("insuranceTypes")

        ' Only the client's Employer1 and Employer2 are loaded; the opposing party's employers are
        ' not touched here. employer1Node or employer2Node may be Nothing and is passed on
        ' unchecked to LoadPartyEmpInfo.
        If Not healthCareAvailDetailNode Is Nothing Then
            Dim employer1Node, employer2Node As XmlNode
            employer1Node = healthCareAvailDetailNode.SelectSingleNode("employer1")
            employer2Node = healthCareAvailDetailNode.SelectSingleNode("employer2")
            Select Case CaseManager_.GroupAttorney.AttorneyFor
                Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                    LoadPartyEmpInfo(CaseManager_.PlaintiffInfoBO.Employer1, employer1Node)
                    LoadPartyEmpInfo(CaseManager_.PlaintiffInfoBO.Employer2, employer2Node)
                Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                    LoadPartyEmpInfo(CaseManager_.DefendantInfoBO.Employer1, employer1Node)
                    LoadPartyEmpInfo(CaseManager_.DefendantInfoBO.Employer2, employer2Node)
            End Select
        End If

        LoadYesNo(CaseManager_.PartB.InsObtained, partBNode, "insuranceThrough")
        LoadYesNo(CaseManager_.PartB.InsAvailable, partBNode, "insuranceAvailable")
        LoadYesNo(CaseManager_.PartB.LitigantFiled, partBNode, "litigantFiled")

        ' insuranceNode may be Nothing here, and these calls pass it through to LoadYesNo without
        ' a check.
        LoadYesNo(CaseManager_.PartB.Medical, insuranceNode, "medical")
        LoadYesNo(CaseManager_.PartB.Dental, insuranceNode, "dental")
        LoadYesNo(CaseManager_.PartB.PrescriptionDrug, insuranceNode, "prescription_drug")
        LoadYesNo(CaseManager_.PartB.Life, insuranceNode, "life")
        LoadYesNo(CaseManager_.PartB.Disability, insuranceNode, "disability")
    End Sub

    ''' <summary>
    ''' Loads the litigant profile of the confidential litigant sheet from the given node. Nothing
    ''' skips it, and the node's notes attribute is required. Case info and litigant info are each
    ''' optional. SSN, phone and mother's name go to the client's party object according to
    ''' AttorneyFor, while the physical details go to the sheet's LitigantInfo.
    ''' </summary>
    Protected Overrides Sub LoadLitigantProfile(ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub

        Dim attorneyInfoNode As XmlNode
        Dim caseInfoNode, litigantInfoNode, litigantMothersInfoNode As XmlNode

        With CaseManager_.ConfidentialLitigantSheet.LitigantProfile
            .Notes = node.Attributes.GetNamedItem("notes").Value

            caseInfoNode = node.SelectSingleNode("caseinfo")
            litigantInfoNode = node.SelectSingleNode("litigantInfo")
            If Not caseInfoNode Is Nothing Then attorneyInfoNode = caseInfoNode.SelectSingleNode("attorneyInfo")
            ' litigant_mothersInfo is looked up only under an existing litigantInfo. It is
            ' dereferenced below without a check, so it must be present whenever AttorneyFor is
            ' one of the four handled values.
            If Not litigantInfoNode Is Nothing Then litigantMothersInfoNode = litigantInfoNode.SelectSingleNode("litigant_mothersInfo")

            If Not caseInfoNode Is Nothing Then
                .CaseInfo.CS = caseInfoNode.Attributes.GetNamedItem("cs").Value
                LoadYesNo(.CaseInfo.DomesticViolence, caseInfoNode, "domesticViolence")

            End If

            If Not litigantInfoNode Is Nothing Then

                Select Case CaseManager_.GroupAttorney.AttorneyFor
                    Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                        ' SSN and phone pass through CStr and are stored exactly as
                        ' GetFormattedSSNString and GetFormattedPhoneString return them.
                        CaseManager_.PlaintiffInfoBO.SSN = GetFormattedSSNString(CStr(GetAttributeValue(litigantInfoNode, "ssn")))
                        CaseManager_.PlaintiffInfoBO.Phone = GetFormattedPhoneString(CStr(GetAttributeValue(litigantInfoNode, "phone")))
                        CaseManager_.PlaintiffInfoBO.MaidenName = litigantMothersInfoNode.Attributes.GetNamedItem("name").Value
                    Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                        CaseManager_.DefendantInfoBO.SSN = GetFormattedSSNString(CStr(GetAttributeValue(litigantInfoNode, "ssn")))
                        CaseManager_.DefendantInfoBO.Phone = GetFormattedPhoneString(CStr(GetAttributeValue(litigantInfoNode, "phone")))
                        CaseManager_.DefendantInfoBO.MaidenName = litigantMothersInfoNode.Attributes.GetNamedItem("name").Value
                End Select

                ' The physical description is stored on the sheet whichever party is the client.
                .LitigantInfo.PlaceOfBirth = litigantInfoNode.Attributes.GetNamedItem("placeOfBirth").Value
                .LitigantInfo.Race = litigantInfoNode.Attributes.GetNamedItem("race").Value
                .LitigantInfo.Height = litigantInfoNode.Attributes.GetNamedItem("height").Value
                .LitigantInfo.Weight = litigantInfoNode.Attributes.GetNamedItem("weight").Value
                .LitigantInfo.EyeColor = litigantInfoNode.Attributes.GetNamedItem("eyecolor").Value
                .LitigantInfo.HairColor = litigantInfoNode.Attributes.GetNamedItem("haircolor").Value
            End If
        End With
    End Sub

    ''' <summary>
    ''' Loads the additional-info section of the confidential litigant sheet: licenses, the client's
    ''' employer phone, the dependants' providers and the driving details. Nothing skips it. The
    ''' notes attribute, and every attribute read inside a child element that is present, are
    ''' required.
    ''' </summary>
    Protected Overrides Sub LoadAdditionalInfo(ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub

        Dim employmentInfoNode, dependantHealthInfoNode As XmlNode
        Dim drivingInfoNode, employerInfoNode As XmlNode

        With CaseManager_.ConfidentialLitigantSheet.AdditionalInfo
            .Notes = node.Attributes.GetNamedItem("notes").Value

            employmentInfoNode = node.SelectSingleNode("employmentinfo")
            dependantHealthInfoNode = node.SelectSingleNode("dependant_health_info")
            drivingInfoNode = node.SelectSingleNode("drivingInfo")
            If Not employmentInfoNode Is Nothing Then employerInfoNode = employmentInfoNode.SelectSingleNode("employer_info")

            If Not employmentInfoNode Is Nothing Then
                .EmploymentInfo.License1 = employmentInfoNode.Attributes.GetNamedItem("license1").Value
                .EmploymentInfo.License2 = employmentInfoNode.Attributes.GetNamedItem("license2").Value
                .EmploymentInfo.License3 = employmentInfoNode.Attributes.GetNamedItem("license3").Value
                .EmploymentInfo.License4 = employmentInfoNode.Attributes.GetNamedItem("license4").Value

                Select Case CaseManager_.GroupAttorney.AttorneyFor
                    Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                        ' The employment phone is written to Employer1 of the client's party,
                        ' which is picked by AttorneyFor like the other per-party fields.
                        CaseManager_.PlaintiffInfoBO.Employer1.Phone = GetFormattedPhoneString(CStr(GetAttributeValue(employmentInfoNode, "phone")))
                    Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                        CaseManager_.DefendantInfoBO.Employer1.Phone = GetFormattedPhoneString(CStr(GetAttributeValue(employmentInfoNode, "phone")))
                End Select

            End If

            'Dependant Health Info
            If Not dependantHealthInfoNode Is Nothing Then

                ' Each provider is read by LoadProviderInfo from the named child of
                ' dependant_health_info.
                LoadProviderInfo(.DependantHealthInfo.HealthCareProvider, dependantHealthInfoNode, "healthCareProvider")
                LoadProviderInfo(.DependantHealthInfo.DentalCareProvider, dependantHealthInfoNode, "dentalCareProvider")
                LoadProviderInfo(.DependantHealthInfo.PresDrugProvider, dependantHealthInfoNode, "presDrugProvider")

            End If

            'Driving Info
            If Not drivingInfoNode Is Nothing Then
                ' All five driving attributes must exist once drivingInfo is present.
                .DrivingInfo.LicenseNum = drivingInfoNode.Attributes.GetNamedItem("license_num").Value
                .DrivingInfo.LicensePlateNum = drivingInfoNode.Attributes.GetNamedItem("license_plate_num").Value
                .DrivingInfo.CarModel = drivingInfoNode.Attributes.GetNamedItem("car_model").Value
                .DrivingInfo.CarMake = drivingInfoNode.Attributes.GetNamedItem("car_make").Value
                .DrivingInfo.CarYear = drivingInfoNode.Attributes.GetNamedItem("car_year").Value
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the DocRTF attribute of the given document node. A missing attribute or a Nothing
    ''' node raises a NullReferenceException.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As XmlNode) As String
        Return DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString()
    End Function

    ''' <summary>
    ''' The empty body means no per-child additional info is read for this format, and the base
    ''' version is not called.
    ''' </summary>
    Protected Overrides Sub LoadChildAdditionalInfo(ByVal Row As System.Data.DataRow, ByVal ChildNode As XmlNode)
    End Sub

#End Region


End Class
