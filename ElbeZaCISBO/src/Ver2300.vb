' Reads one version of a saved case information statement from the XML document held by the base
' class and copies it into the business objects of the shared CaseManager. Load drives the whole
' import in a fixed order, mixing sections overridden here with sections left to BaseCISFile. The
' attorney section must run before Parts A and B because it sets GroupAttorney.AttorneyFor, and
' those parts use that value to decide whether the file's "your" and "other party" data belong to
' the plaintiff or the defendant. The Load*Node overrides here walk down from the valdalor root to
' cis and return quietly if any level is absent, while attributes on nodes that do exist are
' mostly read directly, so a missing attribute there stops the load with an exception.
#Region "Version 35"
Public Class Ver2300
    Inherits BaseCISFile
    ''' <summary>
    ''' Typed reference to the same CaseManager handed to the base constructor; every loader in this
    ''' class writes into objects reached through it.
    ''' </summary>
    Dim CaseManager_ As CaseManager
    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
        CaseManager_ = CManager
    End Sub
    ''' <summary>
    ''' The order matters: LoadAttorneyNode fills GroupAttorney.AttorneyFor, which LoadPartANode and
    ''' LoadPartBNode then read to route party data. If the attorney section is absent, those Select
    ''' blocks see whatever AttorneyFor already held.
    ''' </summary>
    Friend Overrides Sub Load()
        LoadMainNode()
        LoadAttorneyNode()
        LoadPartANode()
        LoadPartBNode()
        MyBase.LoadPartCNode()
        MyBase.LoadPartDNode()
        MyBase.LoadPartENode()
        MyBase.LoadPartFNode()
        MyBase.LoadPartGNode()
        LoadConfLitigantSheet()
        MyBase.LoadInsuranceCertification()
        LoadPriorPendingActionSummary()
        LoadEmploymentBenefitsSummary()
        LoadCommissionSummary()
        MyBase.LoadWorksheets()
        LoadCISOtherTemplatesData()
        MyBase.LoadTimerData()
    End Sub

    ''' <summary>
    ''' After the base fields, adds the manual amount and its override flag. VB converts a String to
    ''' Boolean by accepting "True" or "False" in any case and also numeric text, so "1" gives True
    ''' and "0" gives False. If override_cs_amt is absent, GetNamedItem returns Nothing and the
    ''' .Value access throws.
    ''' </summary>
    Protected Overrides Sub LoadMainPartyData(ByVal BO As MainParty, ByVal node As System.Xml.XmlNode)
        MyBase.LoadMainPartyData(BO, node)

        LoadCISNumericAmount(BO.ManualCSAmt, node, "manual_cs_amt")
        BO.OverrideCSAmt = CType(node.Attributes.GetNamedItem("override_cs_amt").Value, Boolean)
    End Sub

    Protected Overrides Sub LoadAttorneyNode()
        Dim Nd As System.Xml.XmlNode
        Dim CISNd As System.Xml.XmlNode
        Dim AttorneyInfoNd As System.Xml.XmlNode
        Dim PlaintiffNd As System.Xml.XmlNode
        Dim DefendantNd As System.Xml.XmlNode


        ' Each level of the path is optional: a missing root, cis or attorneyInfo node leaves all
        ' attorney and party data unchanged without raising an error.
        Nd = xmlDoc.SelectSingleNode("/valdalor")
        If Nd Is Nothing Then Return

        CISNd = Nd.SelectSingleNode("cis")
        If CISNd Is Nothing Then Return

        AttorneyInfoNd = CISNd.SelectSingleNode("attorneyInfo")
        If AttorneyInfoNd Is Nothing Then Return

        PlaintiffNd = AttorneyInfoNd.SelectSingleNode("plaintiff")
        ' The defendant element is looked up as "defendent", and the file must use that spelling.
        ' Neither node is checked for Nothing, so both must exist whenever attorneyInfo exists.
        DefendantNd = AttorneyInfoNd.SelectSingleNode("defendent")
        ' Loading Group Attorney Information
        With CaseManager_.GroupAttorney
            ' VB converts a String to an enum through the enum's underlying integer type, so
            ' attfor and plaintiff_is must hold numeric enum values such as "2", not member names,
            ' or the cast throws.
            .AttorneyFor = CType(AttorneyInfoNd.Attributes.GetNamedItem("attfor").Value, GroupAttorneyParty)
            .PlaintiffIs = CType(AttorneyInfoNd.Attributes.GetNamedItem("plaintiff_is").Value, AttorneyParty)
            .DocketNo = AttorneyInfoNd.Attributes.GetNamedItem("docketNo").Value

            ' The party names sit inside the GroupAttorney With block but are reached through
            ' CaseManager_, so they do not depend on the outer With target.
            With CaseManager_.PlaintiffInfoBO
                .Name1 = PlaintiffNd.Attributes.GetNamedItem("FirstName").Value
                .MiddleInitial = PlaintiffNd.Attributes.GetNamedItem("MiddleName").Value
                .Name2 = PlaintiffNd.Attributes.GetNamedItem("LastName").Value
            End With

            With CaseManager_.DefendantInfoBO
                .Name1 = DefendantNd.Attributes.GetNamedItem("FirstName").Value
                .MiddleInitial = DefendantNd.Attributes.GetNamedItem("MiddleName").Value
                .Name2 = DefendantNd.Attributes.GetNamedItem("LastName").Value
            End With
            ' Loading Attorney Information in InfoBO
        End With
        With CaseManager_.AttorneyInfoBO
            .Name1 = AttorneyInfoNd.Attributes.GetNamedItem("attorneys").Value
            .Address.Address1 = AttorneyInfoNd.Attributes.GetNamedItem("address1").Value
            .Address.City = AttorneyInfoNd.Attributes.GetNamedItem("city").Value
            .Address.State = AttorneyInfoNd.Attributes.GetNamedItem("state").Value
            .Address.Zip = AttorneyInfoNd.Attributes.GetNamedItem("zip").Value
            ' Phone is taken from the teleFax attribute and Fax from the Fax attribute. Both pass
            ' through GetAttributeValue and then GetFormattedPhoneString instead of reading .Value
            ' directly.
            .Phone = GetFormattedPhoneString(GetAttributeValue(AttorneyInfoNd, "teleFax"))
            .Fax = GetFormattedPhoneString(GetAttributeValue(AttorneyInfoNd, "Fax"))
            ' The county attribute is cast to the County enum the same way as attfor, so it must
            ' hold a numeric value.
            .CaseCounty = CType(AttorneyInfoNd.Attributes.GetNamedItem("county").Value, County)
        End With
    End Sub

    Protected Overrides Sub LoadPartANode()
        Dim Nd As System.Xml.XmlNode
        Dim CISNd As System.Xml.XmlNode
        Dim PartANd As System.Xml.XmlNode
        Dim DatesNd As System.Xml.XmlNode
        Dim IssuesInDisputeNd As System.Xml.XmlNode
        Dim yourAddressNd As System.Xml.XmlNode
        Dim OtherPartyAddressNd As System.Xml.XmlNode

        Dim ChildrenNd_This As System.Xml.XmlNode
        Dim ChildrenNd_Other As System.Xml.XmlNode


        Nd = xmlDoc.SelectSingleNode("/valdalor")
        If Nd Is Nothing Then Return

        CISNd = Nd.SelectSingleNode("cis")
        If CISNd Is Nothing Then Return

        PartANd = CISNd.SelectSingleNode("part_a")
        If PartANd Is Nothing Then Return

        DatesNd = PartANd.SelectSingleNode("dates")
        IssuesInDisputeNd = PartANd.SelectSingleNode("issuesInDispute")
        yourAddressNd = PartANd.SelectSingleNode("yourAddress")
        OtherPartyAddressNd = PartANd.SelectSingleNode("otherPartyAddress")
        ChildrenNd_This = PartANd.SelectSingleNode("childrenThisRelationShip")
        ChildrenNd_Other = PartANd.SelectSingleNode("childrenOtherRelationShip")

        ' The notes attribute on part_a is read without a check, so part_a must carry it even when
        ' the node has no other data.
        CaseManager_.PartA.Notes = PartANd.Attributes.GetNamedItem("notes").Value

        ' The dates node is optional. When it is absent, the part A dates and both birth dates
        ' below keep whatever values they held before.
        If Not DatesNd Is Nothing Then
            With CaseManager_.PartA.Dates
                .SettlementDate = DatesNd.Attributes.GetNamedItem("statementDate").Value
                .DivorceDate = DatesNd.Attributes.GetNamedItem("divorceDate").Value
                .MarriageDate = DatesNd.Attributes.GetNamedItem("marriageDate").Value
                .ComplaintDate = DatesNd.Attributes.GetNamedItem("seperationDate").Value
                .SeparationDate = DatesNd.Attributes.GetNamedItem("complaintDate").Value
                .PriorStatementDates = DatesNd.Attributes.GetNamedItem("priorDate").Value
            End With
        End If
        If Not IssuesInDisputeNd Is Nothing Then
            With CaseManager_.PartA.IssuesInDispute
                .CauseOfAction = CType(IssuesInDisputeNd.Attributes.GetNamedItem("causeOfAction").Value, Boolean)
                .Custody = CType(IssuesInDisputeNd.Attributes.GetNamedItem("custody").Value, Boolean)
                .ParentingTime = CType(IssuesInDisputeNd.Attributes.GetNamedItem("parentingTime").Value, Boolean)
                .Alimony = CType(IssuesInDisputeNd.Attributes.GetNamedItem("alimony").Value, Boolean)
                .ChildSupport = CType(IssuesInDisputeNd.Attributes.GetNamedItem("childSupport").Value, Boolean)
                .EquitableDistribution = CType(IssuesInDisputeNd.Attributes.GetNamedItem("equableDistribution").Value, Boolean)
                .CounselFees = CType(IssuesInDisputeNd.Attributes.GetNamedItem("counselFees").Value, Boolean)
                .Other = CType(IssuesInDisputeNd.Attributes.GetNamedItem("other").Value, Boolean)
                .OtherDesc = IssuesInDisputeNd.Attributes.GetNamedItem("otherDesc").Value
            End With
        End If

        ' This runs outside the If above, so agreement_exists is requested from the
        ' issuesInDispute node even when that node was not found. How a Nothing node is handled is
        ' left to LoadYesNo.
        LoadYesNo(CaseManager_.PartA.IssuesInDispute.AgreementExists, IssuesInDisputeNd, "agreement_exists")

        Dim PlaintiffAddrsNd As System.Xml.XmlNode = Nothing
        Dim DefendantAddrsNd As System.Xml.XmlNode = Nothing

        ' Maps the file's first-person data onto the parties. For example, with AttorneyFor =
        ' Defendant, yourAddress and birthDate go to DefendantInfoBO, while otherPartyAddress and
        ' otherBirthDate go to PlaintiffInfoBO. A value outside these four cases matches no
        ' branch, so both address nodes stay Nothing and no birth dates are set.
        Select Case CaseManager_.GroupAttorney.AttorneyFor
            Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                PlaintiffAddrsNd = yourAddressNd
                DefendantAddrsNd = OtherPartyAddressNd
                If Not DatesNd Is Nothing Then CaseManager_.PlaintiffInfoBO.BirthDate = DatesNd.Attributes.GetNamedItem("birthDate").Value
                If Not DatesNd Is Nothing Then CaseManager_.DefendantInfoBO.BirthDate = DatesNd.Attributes.GetNamedItem("otherBirthDate").Value
            Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                PlaintiffAddrsNd = OtherPartyAddressNd
                DefendantAddrsNd = yourAddressNd
                If Not DatesNd Is Nothing Then CaseManager_.PlaintiffInfoBO.BirthDate = DatesNd.Attributes.GetNamedItem("otherBirthDate").Value
                If Not DatesNd Is Nothing Then CaseManager_.DefendantInfoBO.BirthDate = DatesNd.Attributes.GetNamedItem("birthDate").Value
        End Select

        ' The casts widen the party info objects to the CaseInfoParty type that LoadPartyAddress
        ' takes. A side whose address node was not chosen or not found is skipped.
        If Not PlaintiffAddrsNd Is Nothing Then LoadPartyAddress(CType(CaseManager_.PlaintiffInfoBO, CaseInfoParty), PlaintiffAddrsNd)
        If Not DefendantAddrsNd Is Nothing Then LoadPartyAddress(CType(CaseManager_.DefendantInfoBO, CaseInfoParty), DefendantAddrsNd)

        ' Children from both relationships go into the same PartA.Children collection. Each group
        ' is tagged ThisChild or OtherChild so the two can still be told apart.
        If Not ChildrenNd_This Is Nothing Then LoadChildren(CaseManager_.PartA.Children, ChildrenNd_This, Common.ChildParty.ThisChild)
        If Not ChildrenNd_Other Is Nothing Then LoadChildren(CaseManager_.PartA.Children, ChildrenNd_Other, Common.ChildParty.OtherChild)

    End Sub

    Protected Overrides Sub LoadPartBNode()
        Dim Nd As System.Xml.XmlNode
        Dim CISNd As System.Xml.XmlNode
        Dim PartBNd As System.Xml.XmlNode
        Dim B1Nd As System.Xml.XmlNode
        Dim EmployerNd1 As System.Xml.XmlNode
        Dim EmployerNd2 As System.Xml.XmlNode
        Dim InsTypesNd As System.Xml.XmlNode

        Nd = xmlDoc.SelectSingleNode("/valdalor")
        If Nd Is Nothing Then Return

        CISNd = Nd.SelectSingleNode("cis")
        If CISNd Is Nothing Then Return

        PartBNd = CISNd.SelectSingleNode("part_b")
        If PartBNd Is Nothing Then Return

        ' These three attributes are required on part_b, just as notes is on part_a.
        CaseManager_.PartB.InsAvailDesc = PartBNd.Attributes.GetNamedItem("insuranceAvailable_desc").Value
        CaseManager_.PartB.InsObtainedDesc = PartBNd.Attributes.GetNamedItem("insuranceThrough_desc").Value
        CaseManager_.PartB.Notes = PartBNd.Attributes.GetNamedItem("notes").Value
        B1Nd = PartBNd.SelectSingleNode("b1")
        InsTypesNd = PartBNd.SelectSingleNode("insuranceTypes")

        If Not B1Nd Is Nothing Then

            EmployerNd1 = B1Nd.SelectSingleNode("employer1")
            EmployerNd2 = B1Nd.SelectSingleNode("employer2")

            ' b1 describes only the represented party, so its employers fill Employer1 and
            ' Employer2 of the plaintiff or the defendant depending on AttorneyFor. The other
            ' party's employer data is not touched.
            Select Case CaseManager_.GroupAttorney.AttorneyFor
                Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                    LoadPartyEmpInfo(CaseManager_.PlaintiffInfoBO.Employer1, EmployerNd1)
                    LoadPartyEmpInfo(CaseManager_.PlaintiffInfoBO.Employer2, EmployerNd2)
                Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                    LoadPartyEmpInfo(CaseManager_.DefendantInfoBO.Employer1, EmployerNd1)
                    LoadPartyEmpInfo(CaseManager_.DefendantInfoBO.Employer2, EmployerNd2)
            End Select
        End If

        ' The insurance yes/no answers come from part_b itself, and the coverage-type answers
        ' below come from the insuranceTypes child. insuranceTypes is passed to LoadYesNo without
        ' a Nothing check.
        LoadYesNo(CaseManager_.PartB.InsObtained, PartBNd, "insuranceThrough")
        LoadYesNo(CaseManager_.PartB.InsAvailable, PartBNd, "insuranceAvailable")
        LoadYesNo(CaseManager_.PartB.LitigantFiled, PartBNd, "litigantFiled")

        LoadYesNo(CaseManager_.PartB.Medical, InsTypesNd, "medical")
        LoadYesNo(CaseManager_.PartB.Dental, InsTypesNd, "dental")
        LoadYesNo(CaseManager_.PartB.PrescriptionDrug, InsTypesNd, "prescription_drug")
        LoadYesNo(CaseManager_.PartB.Life, InsTypesNd, "life")
        LoadYesNo(CaseManager_.PartB.Disability, InsTypesNd, "disability")
    End Sub

    ''' <summary>
    ''' Fills the litigant profile of the confidential litigant sheet from the node it is given and
    ''' returns early when there is none. Its caller does not appear in this class.
    ''' </summary>
    Protected Overrides Sub LoadLitigantProfile(ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Return
        Dim CaseInfoNd As System.Xml.XmlNode
        Dim LitigantInfoNd As System.Xml.XmlNode
        Dim attorneyInfoNd As System.Xml.XmlNode = Nothing
        Dim Litigant_MotherInfoNd As System.Xml.XmlNode = Nothing
        With CaseManager_.ConfidentialLitigantSheet.LitigantProfile
            .Notes = node.Attributes.GetNamedItem("notes").Value

            CaseInfoNd = node.SelectSingleNode("caseinfo")
            LitigantInfoNd = node.SelectSingleNode("litigantInfo")

            If Not CaseInfoNd Is Nothing Then attorneyInfoNd = CaseInfoNd.SelectSingleNode("attorneyInfo")
            If Not LitigantInfoNd Is Nothing Then Litigant_MotherInfoNd = LitigantInfoNd.SelectSingleNode("litigant_mothersInfo")

            If Not CaseInfoNd Is Nothing Then
                .CaseInfo.CS = CaseInfoNd.Attributes.GetNamedItem("cs").Value
                LoadYesNo(.CaseInfo.DomesticViolence, CaseInfoNd, "domesticViolence")
            End If

            If Not LitigantInfoNd Is Nothing Then
                ' SSN, phone and maiden name belong to the represented party, so AttorneyFor
                ' decides which party info object receives them. The litigant_mothersInfo child is
                ' read without a check here, so it must exist whenever litigantInfo exists and
                ' AttorneyFor matches one of these cases.
                Select Case CaseManager_.GroupAttorney.AttorneyFor
                    Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                        CaseManager_.PlaintiffInfoBO.SSN = GetFormattedSSNString(GetAttributeValue(LitigantInfoNd, "ssn"))
                        CaseManager_.PlaintiffInfoBO.Phone = GetFormattedPhoneString(GetAttributeValue(LitigantInfoNd, "phone"))
                        CaseManager_.PlaintiffInfoBO.MaidenName = Litigant_MotherInfoNd.Attributes.GetNamedItem("name").Value
                    Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                        CaseManager_.DefendantInfoBO.SSN = GetFormattedSSNString(GetAttributeValue(LitigantInfoNd, "ssn"))
                        CaseManager_.DefendantInfoBO.Phone = GetFormattedPhoneString(GetAttributeValue(LitigantInfoNd, "phone"))
                        CaseManager_.DefendantInfoBO.MaidenName = Litigant_MotherInfoNd.Attributes.GetNamedItem("name").Value
                End Select

                ' The physical description goes onto the profile itself rather than onto a party,
                ' so it is stored the same way whichever side is represented.
                .LitigantInfo.PlaceOfBirth = LitigantInfoNd.Attributes.GetNamedItem("placeOfBirth").Value
                .LitigantInfo.Race = LitigantInfoNd.Attributes.GetNamedItem("race").Value
                .LitigantInfo.Height = LitigantInfoNd.Attributes.GetNamedItem("height").Value
                .LitigantInfo.Weight = LitigantInfoNd.Attributes.GetNamedItem("weight").Value
                .LitigantInfo.EyeColor = LitigantInfoNd.Attributes.GetNamedItem("eyecolor").Value
                .LitigantInfo.HairColor = LitigantInfoNd.Attributes.GetNamedItem("haircolor").Value
            End If

        End With
    End Sub

    Protected Overrides Sub LoadAdditionalInfo(ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Return
        Dim EmploymentInfoNd As System.Xml.XmlNode
        Dim DependantHealthInfoNd As System.Xml.XmlNode
        Dim DrivingInfoNd As System.Xml.XmlNode

        Dim EmployerInfoNd As System.Xml.XmlNode = Nothing

        ' Reads the additional-info part of the confidential sheet. Its three child nodes are each
        ' optional and are handled independently.
        With CaseManager_.ConfidentialLitigantSheet.AdditionalInfo
            .Notes = node.Attributes.GetNamedItem("notes").Value

            EmploymentInfoNd = node.SelectSingleNode("employmentinfo")
            DependantHealthInfoNd = node.SelectSingleNode("dependant_health_info")
            DrivingInfoNd = node.SelectSingleNode("drivingInfo")

            If Not EmploymentInfoNd Is Nothing Then EmployerInfoNd = EmploymentInfoNd.SelectSingleNode("employer_info")

            If Not EmploymentInfoNd Is Nothing Then
                .EmploymentInfo.License1 = EmploymentInfoNd.Attributes.GetNamedItem("license1").Value
                .EmploymentInfo.License2 = EmploymentInfoNd.Attributes.GetNamedItem("license2").Value
                .EmploymentInfo.License3 = EmploymentInfoNd.Attributes.GetNamedItem("license3").Value
                .EmploymentInfo.License4 = EmploymentInfoNd.Attributes.GetNamedItem("license4").Value

                ' Only the phone of the represented party's first employer is set from
                ' employmentinfo, again chosen by AttorneyFor. The four license attributes above
                ' are stored on the sheet regardless of side.
                Select Case CaseManager_.GroupAttorney.AttorneyFor
                    Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                        CaseManager_.PlaintiffInfoBO.Employer1.Phone = GetFormattedPhoneString(GetAttributeValue(EmploymentInfoNd, "phone"))
                    Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                        CaseManager_.DefendantInfoBO.Employer1.Phone = GetFormattedPhoneString(GetAttributeValue(EmploymentInfoNd, "phone"))
                End Select

            End If

            ' The three providers are read through LoadProviderInfo, and each string names the
            ' child it reads from dependant_health_info.
            If Not DependantHealthInfoNd Is Nothing Then
                LoadProviderInfo(.DependantHealthInfo.HealthCareProvider, DependantHealthInfoNd, "healthCareProvider")
                LoadProviderInfo(.DependantHealthInfo.DentalCareProvider, DependantHealthInfoNd, "dentalCareProvider")
                LoadProviderInfo(.DependantHealthInfo.PresDrugProvider, DependantHealthInfoNd, "presDrugProvider")
            End If

            ' The driving attributes are all required once drivingInfo exists.
            If Not DrivingInfoNd Is Nothing Then
                .DrivingInfo.LicenseNum = DrivingInfoNd.Attributes.GetNamedItem("license_num").Value
                .DrivingInfo.LicensePlateNum = DrivingInfoNd.Attributes.GetNamedItem("license_plate_num").Value
                .DrivingInfo.CarModel = DrivingInfoNd.Attributes.GetNamedItem("car_model").Value
                .DrivingInfo.CarMake = DrivingInfoNd.Attributes.GetNamedItem("car_make").Value
                .DrivingInfo.CarYear = DrivingInfoNd.Attributes.GetNamedItem("car_year").Value
            End If

        End With
    End Sub


    ''' <summary>
    ''' Returns the DocRTF attribute text of the given document node as is. A missing attribute
    ''' throws rather than returning an empty string.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As System.Xml.XmlNode) As String
        Return DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString
    End Function

    ''' <summary>
    ''' Empty override: at this format version nothing is read from ChildNode into the child's Row.
    ''' </summary>
    Protected Overrides Sub LoadChildAdditionalInfo(ByVal Row As System.Data.DataRow, ByVal ChildNode As System.Xml.XmlNode)

    End Sub
End Class
#End Region
