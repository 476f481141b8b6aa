''' <summary>
''' Reader for ver2200 files, chosen by CISReader.SetFileReaderVersion.
''' </summary>
Public Class Ver200
    Inherits BaseCISFile

#Region " Variable Declaration "

    ''' <summary>
    ''' Typed reference to the same manager handed to the base constructor. Every loader in this
    ''' class writes its results into the business objects that hang off it.
    ''' </summary>
    Private CaseManager_ As BO.CaseManager

#End Region

#Region " Constructor Procedure "

    Friend Sub New(ByVal CManager As BO.CaseManager)
        ' The base class receives the same manager, so base loaders and the overrides here fill
        ' one shared case.
        MyBase.New(CManager)

        CaseManager_ = CManager

    End Sub

#End Region

#Region " Load Procedure "

    ''' <summary>
    ''' LoadAttorneyNode must run before the part and summary loaders, because they branch on
    ''' AttorneyFor, which it sets. MyBase calls always run the BaseCISFile loaders, even where
    ''' a derived class overrides them.
    ''' </summary>
    Friend Overrides Sub Load()

        ' The main node loads first, and the attorney node loads second. The order of the calls
        ' below matters because later loaders read values that earlier ones have set.
        Me.LoadMainNode()
        Me.LoadAttorneyNode()
        Me.LoadPartANode()
        ' Part B runs after Part A. Both pick the filing party from the same AttorneyFor value, so
        ' the addresses and employers land on the same person.
        Me.LoadPartBNode()
        MyBase.LoadPartCNode()
        MyBase.LoadPartDNode()
        MyBase.LoadPartENode()
        MyBase.LoadPartFNode()
        MyBase.LoadPartGNode()
        ' The confidential litigant sheet loads after Parts A and B. Anything it assigns to the
        ' plaintiff or defendant objects, such as phone numbers, overwrites what those parts
        ' stored.
        Me.LoadConfLitigantSheet()
        MyBase.LoadInsuranceCertification()
        Me.LoadPriorPendingActionSummary()
        Me.LoadEmploymentBenefitsSummary()
        Me.LoadCommissionSummary()
        ' The worksheets load near the end, after all party, part and summary data is in place.
        ' The timer data comes last of all.
        MyBase.LoadWorksheets()
        Me.LoadCISOtherTemplatesData()
        MyBase.LoadTimerData()

    End Sub

#End Region

#Region " Attorney Node Procedures "

    ''' <summary>
    ''' Returns silently if valdalor, cis or attorneyInfo is missing. Past that point, every
    ''' attribute read through GetNamedItem must exist, or the load throws.
    ''' </summary>
    Protected Overrides Sub LoadAttorneyNode()

        Dim AttorneyNode As Xml.XmlNode
        Dim ValdaLorNode, CisNode As Xml.XmlNode
        Dim PlaintiffNode, DefendantNode As Xml.XmlNode

        ' Each loader walks from the document root through valdalor and cis on its own. No loader
        ' depends on a node that another loader found.
        ValdaLorNode = xmlDoc.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then Exit Sub

        CisNode = ValdaLorNode.SelectSingleNode("cis")

        If CisNode Is Nothing Then Exit Sub

        AttorneyNode = CisNode.SelectSingleNode("attorneyInfo")

        If AttorneyNode Is Nothing Then Exit Sub

        PlaintiffNode = AttorneyNode.SelectSingleNode("plaintiff")
        ' The element name is spelled "defendent" in this format and must match exactly.
        DefendantNode = AttorneyNode.SelectSingleNode("defendent")

        With CaseManager_.GroupAttorney
            ' CInt turns the attribute text into the party code. For example, "2" gives 2, and
            ' Parts A and B then treat the defendant as the filing party. Text that is not numeric
            ' throws InvalidCastException.
            .AttorneyFor = CInt(AttorneyNode.Attributes.GetNamedItem("attfor").Value)
            ' ImportVer300 uses PlaintiffIs to decide which party gets the exported
            ' distribution percent.
            .PlaintiffIs = CInt(AttorneyNode.Attributes.GetNamedItem("plaintiff_is").Value)
            ' The docket number is stored as the raw attribute text, with no conversion.
            .DocketNo = AttorneyNode.Attributes.GetNamedItem("docketNo").Value

            ' Both the plaintiff and defendent child elements are required here. Their nodes are
            ' not checked for Nothing, so if either is missing, its first attribute read throws
            ' NullReferenceException.
            With CaseManager_.PlaintiffInfoBO
                ' FirstName goes to Name1 and LastName goes to Name2. MiddleInitial takes the
                ' whole MiddleName value as it stands.
                .Name1 = PlaintiffNode.Attributes.GetNamedItem("FirstName").Value
                .MiddleInitial = PlaintiffNode.Attributes.GetNamedItem("MiddleName").Value
                .Name2 = PlaintiffNode.Attributes.GetNamedItem("LastName").Value
            End With
            With CaseManager_.DefendantInfoBO
                .Name1 = DefendantNode.Attributes.GetNamedItem("FirstName").Value
                .MiddleInitial = DefendantNode.Attributes.GetNamedItem("MiddleName").Value
                .Name2 = DefendantNode.Attributes.GetNamedItem("LastName").Value
            End With

        End With

        With CaseManager_.AttorneyInfoBO
            ' The attorneys attribute becomes the attorney's Name1.
            .Name1 = AttorneyNode.Attributes.GetNamedItem("attorneys").Value

            ' Only one street line is read from this format, from address1. The city, state and
            ' zip attributes must also exist.
            .Address.Address1 = AttorneyNode.Attributes.GetNamedItem("address1").Value
            .Address.City = AttorneyNode.Attributes.GetNamedItem("city").Value
            .Address.State = AttorneyNode.Attributes.GetNamedItem("state").Value
            .Address.Zip = AttorneyNode.Attributes.GetNamedItem("zip").Value

            ' The phone number comes from the teleFax attribute. The fax number has its own
            ' Fax attribute.
            .Phone = GetFormattedPhoneString(GetAttributeValue(AttorneyNode, "teleFax"))
            .Fax = GetFormattedPhoneString(GetAttributeValue(AttorneyNode, "Fax"))

            ' county must be an integer string, because CInt throws otherwise.
            .CaseCounty = CInt(AttorneyNode.Attributes.GetNamedItem("county").Value)
        End With

    End Sub

#End Region

#Region " Part A Node Procedures "

    ''' <summary>
    ''' Returns silently if part_a is missing. When dates or issuesInDispute is absent, the
    ''' matching properties keep their current values.
    ''' </summary>
    Protected Overrides Sub LoadPartANode()

        Dim ValdaLorNode, CisNode, PartANode, DatesNode As Xml.XmlNode
        Dim IssuesInDisputeNode, OtherPartyAddressNode As Xml.XmlNode
        Dim YourAddressNode, ChildRenNode, ChildRenNode1 As Xml.XmlNode

        ValdaLorNode = xmlDoc.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then Exit Sub

        CisNode = ValdaLorNode.SelectSingleNode("cis")

        If CisNode Is Nothing Then Exit Sub

        PartANode = CisNode.SelectSingleNode("part_a")

        If PartANode Is Nothing Then Exit Sub

        ' Each child element of part_a is optional. Every one is fetched here and checked for
        ' Nothing before use, so a missing section simply leaves the matching properties
        ' untouched.
        DatesNode = PartANode.SelectSingleNode("dates")
        IssuesInDisputeNode = PartANode.SelectSingleNode("issuesInDispute")
        YourAddressNode = PartANode.SelectSingleNode("yourAddress")
        OtherPartyAddressNode = PartANode.SelectSingleNode("otherPartyAddress")
        ChildRenNode = PartANode.SelectSingleNode("childrenThisRelationShip")
        ChildRenNode1 = PartANode.SelectSingleNode("childrenOtherRelationShip")

        ' The notes attribute is required whenever part_a exists.
        CaseManager_.PartA.Notes = PartANode.Attributes.GetNamedItem("notes").Value

        If Not DatesNode Is Nothing Then

            With CaseManager_.PartA.Dates
                ' Once dates exists, all six of these attributes must be present. Each value is
                ' assigned straight from the attribute text.
                .SettlementDate = DatesNode.Attributes.GetNamedItem("statementDate").Value
                .DivorceDate = DatesNode.Attributes.GetNamedItem("divorceDate").Value
                .MarriageDate = DatesNode.Attributes.GetNamedItem("marriageDate").Value
                .ComplaintDate = DatesNode.Attributes.GetNamedItem("seperationDate").Value
                .SeparationDate = DatesNode.Attributes.GetNamedItem("complaintDate").Value
                .PriorStatementDates = DatesNode.Attributes.GetNamedItem("priorDate").Value
            End With

        End If

        If Not IssuesInDisputeNode Is Nothing Then

            With CaseManager_.PartA.IssuesInDispute
                ' CBool accepts "True" or "False" in any case, and numeric strings, where "0"
                ' gives False and any other number gives True. Any other text throws
                ' InvalidCastException, so a malformed flag stops the load.
                .CauseOfAction = CBool(IssuesInDisputeNode.Attributes.GetNamedItem("causeOfAction").Value)
                .Custody = CBool(IssuesInDisputeNode.Attributes.GetNamedItem("custody").Value)
                .ParentingTime = CBool(IssuesInDisputeNode.Attributes.GetNamedItem("parentingTime").Value)
                .Alimony = CBool(IssuesInDisputeNode.Attributes.GetNamedItem("alimony").Value)
                .ChildSupport = CBool(IssuesInDisputeNode.Attributes.GetNamedItem("childSupport").Value)
                .EquitableDistribution = CBool(IssuesInDisputeNode.Attributes.GetNamedItem("equableDistribution").Value)
                .CounselFees = CBool(IssuesInDisputeNode.Attributes.GetNamedItem("counselFees").Value)
                .Other = CBool(IssuesInDisputeNode.Attributes.GetNamedItem("other").Value)
                .OtherDesc = IssuesInDisputeNode.Attributes.GetNamedItem("otherDesc").Value

            End With

        End If

        ' This call sits outside the Nothing check above. When issuesInDispute is absent, it
        ' receives Nothing as its node.
        LoadYesNo(CaseManager_.PartA.IssuesInDispute.AgreementExists, IssuesInDisputeNode, "agreement_exists")

        ' Both nodes start as Nothing. If AttorneyFor matches neither case below, the
        ' LoadPartyAddress calls further down are skipped.
        Dim PlaintiffAddressNode As Xml.XmlNode = Nothing
        Dim DefendantAddressNode As Xml.XmlNode = Nothing

        ' The "your" address and birthDate belong to the filing party: the plaintiff for
        ' AttorneyFor 1 or 3, the defendant for 2 or 4. Any other value loads no addresses or
        ' birth dates.
        Select Case CaseManager_.GroupAttorney.AttorneyFor
            ' Example: with attfor "3", yourAddress goes to the plaintiff and otherPartyAddress to
            ' the defendant. birthDate is then the plaintiff's and otherBirthDate is the
            ' defendant's.
            Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                PlaintiffAddressNode = YourAddressNode
                DefendantAddressNode = OtherPartyAddressNode
                If Not DatesNode Is Nothing Then
                    CaseManager_.PlaintiffInfoBO.BirthDate = DatesNode.Attributes.GetNamedItem("birthDate").Value
                    CaseManager_.DefendantInfoBO.BirthDate = DatesNode.Attributes.GetNamedItem("otherBirthDate").Value
                End If
            ' This is the mirror image of the case above. The file's "your" data is the
            ' defendant's, so the other-party address and birth date go to the plaintiff.
            Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                PlaintiffAddressNode = OtherPartyAddressNode
                DefendantAddressNode = YourAddressNode
                If Not DatesNode Is Nothing Then
                    CaseManager_.PlaintiffInfoBO.BirthDate = DatesNode.Attributes.GetNamedItem("otherBirthDate").Value
                    CaseManager_.DefendantInfoBO.BirthDate = DatesNode.Attributes.GetNamedItem("birthDate").Value
                End If
        End Select

        ' The address node can also be Nothing because the yourAddress or otherPartyAddress
        ' element itself was absent, not only because AttorneyFor was unmatched.
        If Not PlaintiffAddressNode Is Nothing Then
            LoadPartyAddress(CaseManager_.PlaintiffInfoBO, PlaintiffAddressNode)
        End If
        If Not DefendantAddressNode Is Nothing Then
            LoadPartyAddress(CaseManager_.DefendantInfoBO, DefendantAddressNode)
        End If

        ' Both child lists go into the same collection and are told apart by ChildParty.This
        ' or ChildParty.Other.
        If Not ChildRenNode Is Nothing Then
            ' This-relationship children are loaded before other-relationship children. Both calls
            ' pass the same collection, and only the ChildParty argument tells the two groups
            ' apart.
            LoadChildren(CaseManager_.PartA.Children, ChildRenNode, ElbeZa.CIS.Common.ChildParty.This)
        End If
        If Not ChildRenNode1 Is Nothing Then
            LoadChildren(CaseManager_.PartA.Children, ChildRenNode1, ElbeZa.CIS.Common.ChildParty.Other)
        End If

    End Sub

#End Region

#Region " Part B Node Procedures "

    ''' <summary>
    ''' Employer details are stored only for the filing party, chosen by AttorneyFor as in Part
    ''' A.
    ''' </summary>
    Protected Overrides Sub LoadPartBNode()

        Dim ValdaLorNode, CisNode, PartBNode, B1Node As Xml.XmlNode
        Dim Employer1Node, Employer2Node, InsuranceTypesNode As Xml.XmlNode

        ValdaLorNode = xmlDoc.SelectSingleNode("/valdalor")
        If ValdaLorNode Is Nothing Then Exit Sub

        CisNode = ValdaLorNode.SelectSingleNode("cis")
        If CisNode Is Nothing Then Exit Sub

        PartBNode = CisNode.SelectSingleNode("part_b")
        If PartBNode Is Nothing Then Exit Sub

        ' These three attributes are required whenever part_b exists.
        CaseManager_.PartB.InsAvailDesc = PartBNode.Attributes.GetNamedItem("insuranceAvailable_desc").Value
        CaseManager_.PartB.InsObtainedDesc = PartBNode.Attributes.GetNamedItem("insuranceThrough_desc").Value
        CaseManager_.PartB.Notes = PartBNode.Attributes.GetNamedItem("notes").Value

        B1Node = PartBNode.SelectSingleNode("b1")
        InsuranceTypesNode = PartBNode.SelectSingleNode("insuranceTypes")
        ' Employers are read only when b1 exists. The employer1 and employer2 nodes themselves are
        ' not checked, so either can reach LoadPartyEmpInfo as Nothing.
        If Not B1Node Is Nothing Then

            Employer1Node = B1Node.SelectSingleNode("employer1")
            Employer2Node = B1Node.SelectSingleNode("employer2")
            ' The non-filing party's employers are never written from this file. An AttorneyFor
            ' outside the four cases stores neither employer.
            Select Case CaseManager_.GroupAttorney.AttorneyFor
                Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                    LoadPartyEmpInfo(CaseManager_.PlaintiffInfoBO.Employer1, Employer1Node)
                    ' The Employer1 loaded here can have its Phone replaced later by
                    ' LoadAdditionalInfo, which writes the employment info phone to the same
                    ' filing party.
                    LoadPartyEmpInfo(CaseManager_.PlaintiffInfoBO.Employer2, Employer2Node)
                Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                    LoadPartyEmpInfo(CaseManager_.DefendantInfoBO.Employer1, Employer1Node)
                    LoadPartyEmpInfo(CaseManager_.DefendantInfoBO.Employer2, Employer2Node)
            End Select
        End If

        ' These three flags are attributes of part_b itself. The five that follow are read from
        ' insuranceTypes, which is passed even when that element is absent.
        LoadYesNo(CaseManager_.PartB.InsObtained, PartBNode, "insuranceThrough")
        LoadYesNo(CaseManager_.PartB.InsAvailable, PartBNode, "insuranceAvailable")
        LoadYesNo(CaseManager_.PartB.LitigantFiled, PartBNode, "litigantFiled")

        LoadYesNo(CaseManager_.PartB.Medical, InsuranceTypesNode, "medical")
        LoadYesNo(CaseManager_.PartB.Dental, InsuranceTypesNode, "dental")
        LoadYesNo(CaseManager_.PartB.PrescriptionDrug, InsuranceTypesNode, "prescription_drug")
        LoadYesNo(CaseManager_.PartB.Life, InsuranceTypesNode, "life")
        LoadYesNo(CaseManager_.PartB.Disability, InsuranceTypesNode, "disability")


    End Sub

#End Region

#Region " Litigant Profile Procedures "

    ''' <summary>
    ''' SSN, phone and mother's name go onto the filing party chosen by AttorneyFor. The
    ''' physical details are stored on the profile whatever AttorneyFor is.
    ''' </summary>
    Protected Overrides Sub LoadLitigantProfile(ByVal node As System.Xml.XmlNode)
        ' The caller may pass Nothing when the profile section is missing. In that case nothing on
        ' the profile or the parties changes.
        If node Is Nothing Then Exit Sub

        Dim caseInfoNode, litigantInfoNode As Xml.XmlNode
        Dim attorneyInfoNode, mothersInfoNode As Xml.XmlNode

        With CaseManager_.ConfidentialLitigantSheet.LitigantProfile

            ' Once the node exists, the notes attribute is required, or the load throws.
            .Notes = node.Attributes.GetNamedItem("notes").Value
            caseInfoNode = node.SelectSingleNode("caseinfo")
            litigantInfoNode = node.SelectSingleNode("litigantInfo")
            attorneyInfoNode = If(caseInfoNode Is Nothing, Nothing, caseInfoNode.SelectSingleNode("attorneyInfo"))
            ' The If operator evaluates only the branch it picks. mothersInfoNode is therefore
            ' Nothing, without an exception, when litigantInfo or its litigant_mothersInfo child
            ' is absent.
            mothersInfoNode = If(litigantInfoNode Is Nothing, Nothing, litigantInfoNode.SelectSingleNode("litigant_mothersInfo"))

            If Not caseInfoNode Is Nothing Then
                ' The cs attribute is required whenever caseinfo exists.
                .CaseInfo.CS = caseInfoNode.Attributes.GetNamedItem("cs").Value

                LoadYesNo(.CaseInfo.DomesticViolence, caseInfoNode, "domesticViolence")

            End If

            If Not litigantInfoNode Is Nothing Then

                Select Case CaseManager_.GroupAttorney.AttorneyFor
                    Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                        ' The SSN and phone go through the formatting helpers before being stored.
                        ' Values already loaded for this party are overwritten.
                        CaseManager_.PlaintiffInfoBO.SSN = GetFormattedSSNString(GetAttributeValue(litigantInfoNode, "ssn"))
                        CaseManager_.PlaintiffInfoBO.Phone = GetFormattedPhoneString(GetAttributeValue(litigantInfoNode, "phone"))
                        ' mothersInfoNode is read here without a check. When litigantInfo exists
                        ' and AttorneyFor is 1 to 4, the litigant_mothersInfo element must be
                        ' present, or this line throws NullReferenceException.
                        CaseManager_.PlaintiffInfoBO.MaidenName = mothersInfoNode.Attributes.GetNamedItem("name").Value

                    Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                        CaseManager_.DefendantInfoBO.SSN = GetFormattedSSNString(GetAttributeValue(litigantInfoNode, "ssn"))
                        CaseManager_.DefendantInfoBO.Phone = GetFormattedPhoneString(GetAttributeValue(litigantInfoNode, "phone"))
                        CaseManager_.DefendantInfoBO.MaidenName = mothersInfoNode.Attributes.GetNamedItem("name").Value
                End Select

                ' All six physical-detail attributes must exist whenever litigantInfo exists. They
                ' are stored as raw text.
                .LitigantInfo.PlaceOfBirth = litigantInfoNode.Attributes.GetNamedItem("placeOfBirth").Value
                .LitigantInfo.Race = litigantInfoNode.Attributes.GetNamedItem("race").Value
                .LitigantInfo.Height = litigantInfoNode.Attributes.GetNamedItem("height").Value
                .LitigantInfo.Weight = litigantInfoNode.Attributes.GetNamedItem("weight").Value
                .LitigantInfo.EyeColor = litigantInfoNode.Attributes.GetNamedItem("eyecolor").Value
                .LitigantInfo.HairColor = litigantInfoNode.Attributes.GetNamedItem("haircolor").Value

            End If

        End With


    End Sub

#End Region

#Region " Additional Info Procedures "
    ''' <summary>
    ''' The employer phone replaces any Employer1.Phone already loaded for the filing party. For
    ''' an AttorneyFor outside 1 to 4, it is not stored.
    ''' </summary>
    Protected Overrides Sub LoadAdditionalInfo(ByVal node As System.Xml.XmlNode)

        ' A missing additional-info section leaves the existing values unchanged.
        If node Is Nothing Then Exit Sub

        Dim employmentInfoNode, dependantHealthInfoNode, drivingInfoNode As Xml.XmlNode
        Dim employerNode As Xml.XmlNode


        With CaseManager_.ConfidentialLitigantSheet.AdditionalInfo

            .Notes = node.Attributes.GetNamedItem("notes").Value
            employmentInfoNode = node.SelectSingleNode("employmentinfo")
            dependantHealthInfoNode = node.SelectSingleNode("dependant_health_info")
            drivingInfoNode = node.SelectSingleNode("drivingInfo")
            ' employerNode is Nothing whenever employmentinfo is absent, because the If operator
            ' skips the SelectSingleNode call in that case.
            employerNode = If(employmentInfoNode Is Nothing, Nothing, employmentInfoNode.SelectSingleNode("employer_info"))

            If Not employmentInfoNode Is Nothing Then
                ' All four license attributes are required once employmentinfo exists.
                .EmploymentInfo.License1 = employmentInfoNode.Attributes.GetNamedItem("license1").Value
                .EmploymentInfo.License2 = employmentInfoNode.Attributes.GetNamedItem("license2").Value
                .EmploymentInfo.License3 = employmentInfoNode.Attributes.GetNamedItem("license3").Value
                .EmploymentInfo.License4 = employmentInfoNode.Attributes.GetNamedItem("license4").Value

                Select Case CaseManager_.GroupAttorney.AttorneyFor
                    Case GroupAttorneyParty.Plaintiff, GroupAttorneyParty.Petitioner
                        CaseManager_.PlaintiffInfoBO.Employer1.Phone = _
                             GetFormattedPhoneString(GetAttributeValue(employmentInfoNode, "phone"))
                    Case GroupAttorneyParty.Defendant, GroupAttorneyParty.Respondent
                        CaseManager_.DefendantInfoBO.Employer1.Phone = _
                             GetFormattedPhoneString(GetAttributeValue(employmentInfoNode, "phone"))
                End Select
            End If

            If Not dependantHealthInfoNode Is Nothing Then

                ' Each provider is located by its element name under dependant_health_info.
                ' LoadProviderInfo does the reading.
                LoadProviderInfo(.DependantHealthInfo.HealthCareProvider, dependantHealthInfoNode, "healthCareProvider")
                LoadProviderInfo(.DependantHealthInfo.DentalCareProvider, dependantHealthInfoNode, "dentalCareProvider")
                LoadProviderInfo(.DependantHealthInfo.PresDrugProvider, dependantHealthInfoNode, "presDrugProvider")

            End If

            If Not drivingInfoNode Is Nothing Then

                ' All five driving attributes are required once drivingInfo exists. CarYear is
                ' assigned from the attribute text without conversion.
                .DrivingInfo.LicenseNum = drivingInfoNode.Attributes.GetNamedItem("license_num").Value
                .DrivingInfo.LicensePlateNum = drivingInfoNode.Attributes.GetNamedItem("license_plate_num").Value
                .DrivingInfo.CarModel = drivingInfoNode.Attributes.GetNamedItem("car_model").Value
                .DrivingInfo.CarMake = drivingInfoNode.Attributes.GetNamedItem("car_make").Value
                .DrivingInfo.CarYear = drivingInfoNode.Attributes.GetNamedItem("car_year").Value

            End If

        End With

    End Sub
#End Region

#Region " GetDocumentRTFString "

    ''' <summary>
    ''' In this format the RTF text is stored directly in the DocRTF attribute. A missing
    ''' attribute throws.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As Xml.XmlNode) As String
        ' DocNode must not be Nothing. Value is already a String, so ToString returns the same
        ' text.
        Return DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString
    End Function

#End Region

#Region "Con Lit Child Note"

    ''' <summary>
    ''' Left empty, so no per-child additional information is read from this format.
    ''' </summary>
    Protected Overrides Sub LoadChildAdditionalInfo(ByVal Row As System.Data.DataRow, ByVal ChildNode As System.Xml.XmlNode)
    End Sub

#End Region

End Class
