' Copies a saved XML case file into the business objects reached from one CaseManager. LoadFile
' parses the file into the shared XmlDocument, then hands control to the subclass's Load, which
' calls the section loaders in its own order. Each section loader finds its element under
' /valdalor/cis and passes sub-elements to small shared helpers that copy amounts, yes/no pairs,
' addresses and calculation data onto nested properties. List sections add one DataRow per child
' element to a table-backed object, and most commit the batch with Update. Because LoadPartDNode
' and LoadAssetLiabilityRow read GroupAttorney.PlaintiffIs, LoadAttorneyNode must run before them;
' the same document is also edited in place by AppendOrReplaceNode and DeleteNode.
Imports System
Imports System.Data
Imports ElbeZa.CIS.Common
Imports System.Xml
Imports System.Windows.Forms

''' <summary>
''' Base for readers of a saved case file. LoadFile parses the file into xmlDoc_, and the
''' subclass's Load then decides which sections to read and in what order. Each section loader
''' walks /valdalor/cis and returns quietly when its element is absent. It writes straight into
''' the business objects reached from CaseManager_. An attribute read through
''' GetNamedItem(...).Value is required. When it is missing, GetNamedItem returns Nothing and
''' the read raises NullReferenceException, which ends the load and leaves the sections already
''' read filled in. Only attributes tested with Is Nothing first, or read through
''' GetAttributeValue, may be left out of the file. Every loop over ChildNodes expects element
''' children only, because a comment node's Attributes is Nothing.
''' </summary>
Public MustInherit Class BaseCISFile

    ''' <summary>
    ''' The single root every loader writes into. It is set once by the constructor and never
    ''' reassigned, so all sections read from one file land in the same case.
    ''' </summary>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' The one document shared by every loader and by the node-editing helpers. The constructor
    ''' creates it empty and LoadFile fills it, so a loader called before LoadFile finds no
    ''' /valdalor root and returns without changing anything.
    ''' </summary>
    Private xmlDoc_ As XmlDocument
    ''' <summary>
    ''' Digit count GetFormattedPhoneString both caps and requires. A phone string is formatted only
    ''' when exactly this many digits are collected from it; any other count yields an empty string.
    ''' </summary>
    Private Const MAX_PHONE_LENGTH As Integer = 10
    ''' <summary>
    ''' Digit count GetFormattedSSNString caps and requires. GetRawZipCodeString uses it as its cap
    ''' as well, but without requiring the full count.
    ''' </summary>
    Private Const MAX_SSN_LENGTH As Integer = 9

    ''' <summary>
    ''' Returns the live document rather than a copy, so a caller that edits it changes what later
    ''' loader calls and node-editing helpers see.
    ''' </summary>
    Public ReadOnly Property xmlDoc() As XmlDocument
        Get
            Return xmlDoc_
        End Get
    End Property

    ''' <summary>
    ''' Friend limits construction to this assembly. The document starts empty, which keeps every
    ''' loader a no-op until LoadFile has parsed a file.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager)
        CaseManager_ = CManager
        xmlDoc_ = New XmlDocument
    End Sub

    ''' <summary>
    ''' An empty file name skips both parsing and Load, leaving the document and every business
    ''' object as they were. A non-empty name must point to well-formed XML, because
    ''' XmlDocument.Load throws on a missing file or bad markup before any section is read.
    ''' </summary>
    Friend Sub LoadFile(ByVal FileName As String)
        If FileName.Length > 0 Then
            ' XmlDocument.Load discards whatever the document held before, so calling LoadFile
            ' twice leaves only the second file's content for Load to read.
            xmlDoc_.Load(FileName)
            ' Load runs only after a successful parse. Every section loader reads from the
            ' document populated on the previous line.
            Load()
        End If
    End Sub

    ''' <summary>
    ''' Rejects a file whose cis element names a state other than NJ. A file without /valdalor,
    ''' without cis, or without a CIS_STATE attribute passes without a check, so files that never
    ''' set the attribute still load.
    ''' </summary>
    Protected Sub LoadMainNode()
        Dim xmlNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")
        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode IsNot Nothing Then
            ' Indexing Attributes by name returns Nothing when the attribute is absent. That lets
            ' the test below accept files with no state recorded instead of failing on a missing
            ' attribute.
            Dim StateNode As XmlNode = xmlNode.Attributes("CIS_STATE")
            ' AndAlso short-circuits, so the attribute's Value is read only after StateNode is
            ' known to exist. Example: CIS_STATE="NJ" passes, and a file with no CIS_STATE also
            ' passes.
            If StateNode IsNot Nothing AndAlso xmlNode.Attributes.GetNamedItem("CIS_STATE").Value <> "NJ" Then
                ' The exception leaves through LoadFile. Sections the subclass's Load read before
                ' calling this check keep the values already written, and sections after it are
                ' not read.
                Throw New Exception("Selected file is not NJ CIS File.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts a copy of node, taken from any document, under the /valdalor root, replacing the
    ''' first element named strCompName when one exists. Nothing happens when node is Nothing.
    ''' </summary>
    Friend Sub AppendOrReplaceNode(ByVal node As XmlNode, ByVal strCompName As String)
        If node Is Nothing Then
            Return
        End If

        Dim ImportedNode As XmlNode
        Dim xmlValdaLorNode As XmlNode
        Dim existingNode As XmlNode

        With xmlDoc_
            ' ImportNode with deep set to True copies the whole subtree into this document. A node
            ' owned by another document cannot be appended directly, and the caller's original
            ' node is left unchanged.
            ImportedNode = .ImportNode(node, True)
            ' Indexing past the end of an XmlNodeList yields Nothing, so a document without
            ' valdalor falls through to creating it.
            xmlValdaLorNode = .GetElementsByTagName("valdalor")(0)
            If xmlValdaLorNode Is Nothing Then
                ' A fresh document has no root, so the new valdalor element becomes the document
                ' element. XmlDocument allows only one root, so AppendChild would throw if some
                ' other root element already existed.
                xmlValdaLorNode = .CreateElement("valdalor")
                .AppendChild(xmlValdaLorNode)
            End If
            ' GetElementsByTagName searches the whole document, not only valdalor's children, so
            ' the first strCompName element in document order is the one chosen.
            existingNode = .GetElementsByTagName(strCompName)(0)
            If existingNode Is Nothing Then
                ' When no element of that name exists, the copy is added as the last child of
                ' valdalor, after any sections already present.
                xmlValdaLorNode.AppendChild(ImportedNode)
            Else
                ' ReplaceChild requires existingNode to be a direct child of valdalor. If the
                ' first element with that name sits deeper in the tree, ReplaceChild throws
                ' instead of replacing it.
                xmlValdaLorNode.ReplaceChild(ImportedNode, existingNode)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Removes the node selected by the XPath NodeToBeRemoved, evaluated relative to the first
    ''' element named parentName. Nothing happens when either lookup finds nothing.
    ''' </summary>
    Friend Sub DeleteNode(ByVal parentName As String, ByVal NodeToBeRemoved As String)

        Dim xmlnode As XmlNode = xmlDoc_.GetElementsByTagName(parentName)(0)
        If Not xmlnode Is Nothing Then
            Dim xmlNode1 As XmlNode = xmlnode.SelectSingleNode(NodeToBeRemoved)
            If Not xmlNode1 Is Nothing Then
                ' RemoveChild needs a direct child. An XPath such as "a/b" that selects a deeper
                ' descendant makes it throw, so NodeToBeRemoved should name a child of the parent.
                xmlnode.RemoveChild(xmlNode1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' LoadFile calls this once after parsing. Each subclass decides which section loaders run and
    ''' in what order, and must call LoadAttorneyNode before LoadPartDNode and LoadPartENode,
    ''' because both read GroupAttorney.PlaintiffIs.
    ''' </summary>
    Friend MustOverride Sub Load()

#Region " PartA"

    ''' <summary>
    ''' Loads Data for Attorney Info Node : Plaintiff/Defendant
    ''' </summary>
    Protected Overridable Sub LoadAttorneyNode()
        Dim xmlNode As XmlNode
        Dim AttorneyNode As XmlNode
        ' The same three-step descent (valdalor, then cis, then the section element) opens nearly
        ' every section loader. Each step returns quietly, so a file missing any level leaves this
        ' section's objects unchanged.
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        AttorneyNode = xmlNode.SelectSingleNode("attorneyInfo")
        If AttorneyNode Is Nothing Then
            Return
        End If

        ' PlaintiffIs set in this block is what LoadPartDNode uses to map mother and father
        ' counts, and what LoadAssetLiabilityRow passes to the title conversion.
        With CaseManager_.GroupAttorney
            Dim PlaintiffNode As XmlNode = AttorneyNode.SelectSingleNode("plaintiff")
            Dim DefendantNode As XmlNode = AttorneyNode.SelectSingleNode("defendent")

            ' The three attributes are assigned in order, so a missing plaintiff_is or docketNo
            ' throws after the earlier assignments in this block have already taken effect.
            .AttorneyFor = AttorneyNode.Attributes.GetNamedItem("attfor").Value
            .PlaintiffIs = AttorneyNode.Attributes.GetNamedItem("plaintiff_is").Value
            .DocketNo = AttorneyNode.Attributes.GetNamedItem("docketNo").Value
        End With
    End Sub


    ''' <summary>
    ''' Reads part_a: the required notes attribute, then the optional dates and issuesInDispute
    ''' groups, the agreement yes/no flag, and two optional lists of children that differ only in
    ''' the relationship tag stored on each row.
    ''' </summary>
    Protected Overridable Sub LoadPartANode()
        Dim xmlNode As XmlNode
        Dim PartADatesNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")

        If xmlNode Is Nothing Then
            Return
        End If
        Dim PartANode As XmlNode = xmlNode.SelectSingleNode("part_a")
        If PartANode Is Nothing Then
            Return
        End If

        PartADatesNode = PartANode.SelectSingleNode("dates")
        Dim PartAIssuesInDisputeNode As XmlNode = PartANode.SelectSingleNode("issuesInDispute")
        Dim PartAChildrenThisRelationshipNode As XmlNode = PartANode.SelectSingleNode("childrenThisRelationShip")
        Dim PartAChildrenOtherRelationshipNode As XmlNode = PartANode.SelectSingleNode("childrenOtherRelationShip")

        ' notes is read before any sub-element, so a part_a element without it fails even when
        ' every sub-element is well formed.
        CaseManager_.PartA.Notes = PartANode.Attributes.GetNamedItem("notes").Value

        ' The dates group is optional. When it is present, all six date attributes must exist.
        If Not PartADatesNode Is Nothing Then
            With CaseManager_.PartA.Dates
                .SettlementDate = PartADatesNode.Attributes.GetNamedItem("statementDate").Value
                .DivorceDate = PartADatesNode.Attributes.GetNamedItem("divorceDate").Value
                .MarriageDate = PartADatesNode.Attributes.GetNamedItem("marriageDate").Value
                .ComplaintDate = PartADatesNode.Attributes.GetNamedItem("seperationDate").Value
                .SeparationDate = PartADatesNode.Attributes.GetNamedItem("complaintDate").Value
                .PriorStatementDates = PartADatesNode.Attributes.GetNamedItem("priorDate").Value
            End With
        End If

        If Not PartAIssuesInDisputeNode Is Nothing Then

            ' Every issues-in-dispute attribute is required once the element exists, including
            ' other and otherDesc.
            With CaseManager_.PartA.IssuesInDispute
                .CauseOfAction = PartAIssuesInDisputeNode.Attributes.GetNamedItem("causeOfAction").Value
                .Custody = PartAIssuesInDisputeNode.Attributes.GetNamedItem("custody").Value
                .ParentingTime = PartAIssuesInDisputeNode.Attributes.GetNamedItem("parentingTime").Value
                .Alimony = PartAIssuesInDisputeNode.Attributes.GetNamedItem("alimony").Value
                .ChildSupport = PartAIssuesInDisputeNode.Attributes.GetNamedItem("childSupport").Value
                .EquitableDistribution = PartAIssuesInDisputeNode.Attributes.GetNamedItem("equableDistribution").Value
                .CounselFees = PartAIssuesInDisputeNode.Attributes.GetNamedItem("counselFees").Value
                .Other = PartAIssuesInDisputeNode.Attributes.GetNamedItem("other").Value
                .OtherDesc = PartAIssuesInDisputeNode.Attributes.GetNamedItem("otherDesc").Value
            End With
        End If
        ' LoadYesNo sits outside the If because it checks for a Nothing parent itself. When
        ' issuesInDispute is missing, AgreementExists keeps its previous values.
        LoadYesNo(CaseManager_.PartA.IssuesInDispute.AgreementExists, PartAIssuesInDisputeNode, "agreement_exists")
        If Not PartAChildrenThisRelationshipNode Is Nothing Then
            ' Both relationship lists go into the same CaseChildren object and are told apart only
            ' by the ChildParty value written into each row. Each call commits its own batch with
            ' Update.
            LoadChildren(CaseManager_.PartA.Children, PartAChildrenThisRelationshipNode, Common.ChildParty.ThisRelationship)
        End If

        If Not PartAChildrenOtherRelationshipNode Is Nothing Then
            LoadChildren(CaseManager_.PartA.Children, PartAChildrenOtherRelationshipNode, Common.ChildParty.OtherRelationShip)
        End If
    End Sub

    ''' <summary>
    ''' Adds one row per child element of GroupChildrenNode and commits the batch with Update at the
    ''' end. Existing rows are not cleared first, unlike the unearned-income, asset, timer and
    ''' end-note loaders.
    ''' </summary>
    Friend Sub LoadChildren(ByVal childrenBO As CaseChildren, _
        ByVal GroupChildrenNode As XmlNode, ByVal party As Common.ChildParty)
        If GroupChildrenNode Is Nothing Then Exit Sub

        ' The count is taken once before the loop. An element with no children adds no rows, but
        ' Update still runs.
        Dim ChildrenCount As Integer = GroupChildrenNode.ChildNodes.Count
        For i As Int64 = 0 To ChildrenCount - 1
            Dim row As DataRow

            With childrenBO

                ' The row is created before any attribute is read. A missing required attribute
                ' stops the loop with that row only partly filled, and Update below is not
                ' reached.
                row = .AddNew(party)
                Dim xmlCurrentNode As XmlNode = GroupChildrenNode.ChildNodes(i)
                ' PartyID comes from the argument, not from the file, so a child's relationship is
                ' decided only by which element it sits under.
                row("PartyID") = party
                row("FName") = xmlCurrentNode.Attributes.GetNamedItem("childFirstName").Value
                row("MidInitials") = xmlCurrentNode.Attributes.GetNamedItem("childMidInitial").Value
                row("LName") = xmlCurrentNode.Attributes.GetNamedItem("childLastName").Value
                row("ResideWith") = xmlCurrentNode.Attributes.GetNamedItem("guardian").Value
                ' dob is optional. When it is absent, the DOB column keeps whatever value AddNew
                ' gave the new row.
                If (Not xmlCurrentNode.Attributes.GetNamedItem("dob") Is Nothing) Then
                    row("DOB") = xmlCurrentNode.Attributes.GetNamedItem("dob").Value
                End If
                row("Address1") = xmlCurrentNode.Attributes.GetNamedItem("address1").Value
                row("City") = xmlCurrentNode.Attributes.GetNamedItem("city").Value
                row("State") = xmlCurrentNode.Attributes.GetNamedItem("state").Value
                row("Zip") = xmlCurrentNode.Attributes.GetNamedItem("zip").Value
                row("Sex") = xmlCurrentNode.Attributes.GetNamedItem("Sex").Value
                row("Race") = xmlCurrentNode.Attributes.GetNamedItem("Race").Value
                row("PlaceOfBirth") = xmlCurrentNode.Attributes.GetNamedItem("PlaceOfBirth").Value
                ' SSN is optional because GetAttributeValue returns an empty string for a missing
                ' attribute, and the formatter passes empty input straight back. Example: "123 45
                ' 6789" becomes "123-45-6789", while "123-45-678" has eight digits and comes back
                ' empty.
                row("SSN") = GetFormattedSSNString(GetAttributeValue(xmlCurrentNode, "SSN"))
                ' The subclass hook runs after the common columns are filled. An override can
                ' therefore add form-specific columns or overwrite any common one.
                LoadChildAdditionalInfo(row, xmlCurrentNode)

            End With


        Next
        ' Update runs once, after every row of this list has been added.
        childrenBO.Update()
    End Sub

    ''' <summary>
    ''' Called once per child with the row already holding the common columns. A subclass that
    ''' stores overnight counts can delegate to Load2800ChildrenInfo; one with no extra data can
    ''' leave the override empty.
    ''' </summary>
    Protected MustOverride Sub LoadChildAdditionalInfo(ByVal Row As DataRow, ByVal ChildNode As XmlNode)

    ''' <summary>
    ''' Copies three overnight counts for one child. All three attributes are required, so a file
    ''' without them fails at its first child.
    ''' </summary>
    Protected Sub Load2800ChildrenInfo(ByVal Row As DataRow, ByVal ChildNode As XmlNode)
        Row("OverrnightsTotal") = ChildNode.Attributes.GetNamedItem("OverrnightsTotal").Value
        Row("OverrnightsCP") = ChildNode.Attributes.GetNamedItem("OverrnightsCP").Value
        Row("OverrnightsNCP") = ChildNode.Attributes.GetNamedItem("OverrnightsNCP").Value
    End Sub

    ''' <summary>
    ''' Reads part_b: three required text attributes, three yes/no flags directly under part_b, and
    ''' five more under insuranceTypes.
    ''' </summary>
    Protected Overridable Sub LoadPartBNode()
        Dim xmlNode As XmlNode
        Dim PartBInsuranceTypeNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        Dim PartBNode As XmlNode = xmlNode.SelectSingleNode("part_b")

        If PartBNode Is Nothing Then
            Return
        End If

        CaseManager_.PartB.InsAvailDesc = PartBNode.Attributes.GetNamedItem("insuranceAvailable_desc").Value

        CaseManager_.PartB.InsObtainedDesc = PartBNode.Attributes.GetNamedItem("insuranceThrough_desc").Value

        CaseManager_.PartB.Notes = PartBNode.Attributes.GetNamedItem("notes").Value


        ' insuranceTypes may be missing. The five LoadYesNo calls that receive it then return at
        ' once and leave those flags unchanged.
        PartBInsuranceTypeNode = PartBNode.SelectSingleNode("insuranceTypes")

        ' The yes/no pairs read here are child elements of part_b, separate from the _desc text
        ' attributes read above.
        LoadYesNo(CaseManager_.PartB.InsObtained, PartBNode, "insuranceThrough")

        LoadYesNo(CaseManager_.PartB.InsAvailable, PartBNode, "insuranceAvailable")

        LoadYesNo(CaseManager_.PartB.LitigantFiled, PartBNode, "litigantFiled")

        LoadYesNo(CaseManager_.PartB.Medical, PartBInsuranceTypeNode, "medical")


        LoadYesNo(CaseManager_.PartB.Dental, PartBInsuranceTypeNode, "dental")

        LoadYesNo(CaseManager_.PartB.PrescriptionDrug, PartBInsuranceTypeNode, "prescription_drug")

        LoadYesNo(CaseManager_.PartB.Life, PartBInsuranceTypeNode, "life")

        LoadYesNo(CaseManager_.PartB.Disability, PartBInsuranceTypeNode, "disability")

    End Sub

    ''' <summary>
    ''' Fills a name and street address from the attributes name, street, city, state and zip. A
    ''' Nothing node leaves PartyBO unchanged, but once a node is given, all five attributes are
    ''' required.
    ''' </summary>
    Friend Sub LoadPartyInfo(ByVal PartyBO As PartyInfo, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With PartyBO
            .Name = node.Attributes.GetNamedItem("name").Value
            .Address.Address1 = node.Attributes.GetNamedItem("street").Value
            .Address.City = node.Attributes.GetNamedItem("city").Value
            .Address.State = node.Attributes.GetNamedItem("state").Value
            .Address.Zip = node.Attributes.GetNamedItem("zip").Value
        End With
    End Sub

    ''' <summary>
    ''' Reads the same five attributes as the PartyInfo overload, but writes the name to Name1 of a
    ''' PartyBase.
    ''' </summary>
    Friend Sub LoadPartyEmpInfo(ByVal PartyBO As PartyBase, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With PartyBO
            .Name1 = node.Attributes.GetNamedItem("name").Value
            .Address.Address1 = node.Attributes.GetNamedItem("street").Value
            .Address.City = node.Attributes.GetNamedItem("city").Value
            .Address.State = node.Attributes.GetNamedItem("state").Value
            .Address.Zip = node.Attributes.GetNamedItem("zip").Value
        End With
    End Sub

    ''' <summary>
    ''' Address only: no name is read, so the party's existing name is kept. This overload reads the
    ''' street attribute, unlike the XmlNode-first overload below, which reads address1 and
    ''' address2.
    ''' </summary>
    Friend Sub LoadPartyAddress(ByVal PartyBO As CaseInfoParty, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With PartyBO
            .Address.Address1 = node.Attributes.GetNamedItem("street").Value
            .Address.City = node.Attributes.GetNamedItem("city").Value
            .Address.State = node.Attributes.GetNamedItem("state").Value
            .Address.Zip = node.Attributes.GetNamedItem("zip").Value
        End With
    End Sub

    ''' <summary>
    ''' Reads part_c's required notes, then passes each of its five sub-elements to a dedicated
    ''' loader. Every one of those loaders accepts Nothing, so any sub-element may be absent.
    ''' </summary>
    Protected Overridable Sub LoadPartCNode()
        Dim xmlNode As XmlNode
        Dim PartCLYNode As XmlNode
        Dim PartCPEINode As XmlNode
        Dim PartC3Node As XmlNode
        Dim PartC4Node As XmlNode
        Dim PartC5Node As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        Dim PartCNode As XmlNode = xmlNode.SelectSingleNode("part_c")

        If PartCNode Is Nothing Then
            Return
        End If

        PartCLYNode = PartCNode.SelectSingleNode("lastYearIncome")
        PartCPEINode = PartCNode.SelectSingleNode("presentEarnedIncome")
        PartC3Node = PartCNode.SelectSingleNode("c3")
        PartC4Node = PartCNode.SelectSingleNode("grossUnEarnedIncome")
        PartC5Node = PartCNode.SelectSingleNode("c5")

        ' Each called loader writes a separate part of PartC and none reads what another writes,
        ' so their order affects only which one fails first on a bad file.
        With CaseManager_.PartC
            .Notes = PartCNode.Attributes.GetNamedItem("notes").Value
            LoadPartC1Node(PartCLYNode)
            LoadPartC2Node(PartCPEINode)
            LoadPartC3Node(PartC3Node)
            LoadUnEarnedIncome(PartC4Node)
            LoadPartC5Node(PartC5Node)
        End With
    End Sub

    ''' <summary>
    ''' Fills the lastYearIncome part: five required flags on the element itself, then W-2 and
    ''' tax-return data, the tax allocation group and three yours/joint/spouse totals taken from its
    ''' children.
    ''' </summary>
    Private Sub LoadPartC1Node(ByVal PartC1Node As XmlNode)
        With CaseManager_.PartC.PartC1
            If Not PartC1Node Is Nothing Then
                .Year = PartC1Node.Attributes.GetNamedItem("year").Value
                .FedTaxReturnFlag = PartC1Node.Attributes.GetNamedItem("fedTaxReturn").Value
                .StateTaxReturnFlag = PartC1Node.Attributes.GetNamedItem("stateTaxReturn").Value
                .W2ReturnFlag = PartC1Node.Attributes.GetNamedItem("w2").Value
                .OtherFlag = PartC1Node.Attributes.GetNamedItem("other").Value

                ' LoadIncomeTaxCalcInfo is Overridable, so a subclass can read a different W-2
                ' layout while the rest of this section stays shared.
                LoadIncomeTaxCalcInfo(.IncomeTaxCalc, PartC1Node)

                LoadTaxAllocationInfo(.TaxAllocation, PartC1Node)

                ' LoadYoursJointAndSpouseAmt does not check its parent for Nothing, but PartC1Node
                ' is known to be non-Nothing inside this block. A missing child element just
                ' leaves that total unchanged.
                LoadYoursJointAndSpouseAmt(.EarnedIncome, PartC1Node, "grossEarnedIncome")

                LoadYoursJointAndSpouseAmt(.UnEarnedIncome, PartC1Node, "unearnedIncome")

                LoadYoursJointAndSpouseAmt(.TotalIncome, PartC1Node, "totalIncome")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills the presentEarnedIncome part: bonus type, three comment texts and five withholding
    ''' flags, then weekly income and deduction pairs, and one pay-check breakdown for each side.
    ''' </summary>
    Private Sub LoadPartC2Node(ByVal PartC2Node As XmlNode)
        If Not PartC2Node Is Nothing Then
            With CaseManager_.PartC.PartC2
                ' CType turns the attribute text into the BonusType enum through its numeric
                ' value. Text that is not a number, such as a member name, throws
                ' InvalidCastException, so bonusFlag must hold the number.
                .BonusType = CType(PartC2Node.Attributes.GetNamedItem("bonusFlag").Value, Common.BonusType)
                .BonusComments = PartC2Node.Attributes.GetNamedItem("bonusComments").Value
                .NetIncomeComments = PartC2Node.Attributes.GetNamedItem("netIncomeComments").Value
                .DedComments = PartC2Node.Attributes.GetNamedItem("dedComments").Value
                .FederalFlag = PartC2Node.Attributes.GetNamedItem("fedral").Value
                .FicaFlag = PartC2Node.Attributes.GetNamedItem("fica").Value
                .StateFlag = PartC2Node.Attributes.GetNamedItem("state").Value
                .SUIFlag = PartC2Node.Attributes.GetNamedItem("sui").Value
                .OtherFlag = PartC2Node.Attributes.GetNamedItem("other").Value

                ' LoadYoursAndSpouseAmt calls SelectSingleNode on its parent without a Nothing
                ' check. That is safe here because PartC2Node was tested above.
                LoadYoursAndSpouseAmt(.Income, PartC2Node, "WeeklyIncome")
                LoadYoursAndSpouseAmt(.Deductions, PartC2Node, "WeeklyDeduction")
                ' The two calls differ only in the child element name and each fills its own
                ' IncomeCalculations object. Either element may be missing, which leaves that side
                ' unchanged.
                LoadIncomeCalc(.YourIncomeCalc, PartC2Node, "yourIncomeCalc")
                LoadIncomeCalc(.SpouseIncomeCalc, PartC2Node, "otherPartyIncomeCalc")
            End With
        End If
    End Sub


    Private Sub LoadPartC3Node(ByVal PartC3Node As XmlNode)
        Dim PartC3DeductionsNode As XmlNode
        Dim PartC3OtherDeductionsNode As XmlNode
        If Not PartC3Node Is Nothing Then

            With CaseManager_.PartC.PartC3
                PartC3DeductionsNode = PartC3Node.SelectSingleNode("taxDeductions")
                PartC3OtherDeductionsNode = PartC3Node.SelectSingleNode("otherDeductions")

                ' The five attributes on c3 itself are required whenever c3 exists, even if both
                ' deduction groups are missing.
                .FromDate = PartC3Node.Attributes.GetNamedItem("from").Value
                .ToDate = PartC3Node.Attributes.GetNamedItem("to").Value
                .NetYTDComments = PartC3Node.Attributes.GetNamedItem("netytd_comments").Value
                .NumOfDependents = PartC3Node.Attributes.GetNamedItem("noOfDependents").Value
                .NumOfWeeks = PartC3Node.Attributes.GetNamedItem("num_of_weeks").Value

                LoadCISAmount(.GrossEarnedIncome, PartC3Node, "grossEarnedIncome")

                ' Each deduction letter maps to a lowercase child element with the same letter. A
                ' missing letter leaves that deduction's previous values in place.
                LoadAmtTXTAndDesc(.TaxDeductions.A, PartC3DeductionsNode, "a")
                LoadAmtTXTAndDesc(.TaxDeductions.B, PartC3DeductionsNode, "b")
                LoadAmtTXTAndDesc(.TaxDeductions.C, PartC3DeductionsNode, "c")
                LoadAmtTXTAndDesc(.TaxDeductions.D, PartC3DeductionsNode, "d")
                LoadAmtTXTAndDesc(.TaxDeductions.E, PartC3DeductionsNode, "e")
                LoadAmtTXTAndDesc(.TaxDeductions.F, PartC3DeductionsNode, "f")
                LoadAmtTXTAndDesc(.TaxDeductions.G, PartC3DeductionsNode, "g")
                LoadAmtTXTAndDesc(.TaxDeductions.H, PartC3DeductionsNode, "h")
                LoadAmtTXTAndDesc(.TaxDeductions.I, PartC3DeductionsNode, "i")

                ' Other deductions also carry a mandatory flag. Their text description is read
                ' from a description attribute, while tax deductions above read amountDescription.
                LoadAmtTXTDescAndMandatory(.OtherDeductions.A, PartC3OtherDeductionsNode, "a")
                LoadAmtTXTDescAndMandatory(.OtherDeductions.B, PartC3OtherDeductionsNode, "b")
                LoadAmtTXTDescAndMandatory(.OtherDeductions.C, PartC3OtherDeductionsNode, "c")
                LoadAmtTXTDescAndMandatory(.OtherDeductions.D, PartC3OtherDeductionsNode, "d")
                LoadAmtTXTDescAndMandatory(.OtherDeductions.E, PartC3OtherDeductionsNode, "e")
                LoadAmtTXTDescAndMandatory(.OtherDeductions.F, PartC3OtherDeductionsNode, "f")
                LoadAmtTXTDescAndMandatory(.OtherDeductions.G, PartC3OtherDeductionsNode, "g")
                LoadAmtTXTDescAndMandatory(.OtherDeductions.H, PartC3OtherDeductionsNode, "h")
                LoadAmtTXTDescAndMandatory(.OtherDeductions.I, PartC3OtherDeductionsNode, "i")
                LoadAmtTXTDescAndMandatory(.OtherDeductions.J, PartC3OtherDeductionsNode, "j")
            End With


        End If
    End Sub

    ''' <summary>
    ''' Replaces the unearned-income table with one row per child element. The table is cleared,
    ''' rows are added, Update commits them, and FillMinReqdRows runs last, so it sees the rows just
    ''' loaded.
    ''' </summary>
    Private Sub LoadUnEarnedIncome(ByVal GrossUnEarnedNode As XmlNode)
        If Not GrossUnEarnedNode Is Nothing Then
            ' Clearing happens only when the element exists. A file without grossUnEarnedIncome
            ' keeps whatever rows the table already held.
            CaseManager_.PartC.UnEarnedIncome.ClearDataTable()
            Dim CountOfNodes As Integer = GrossUnEarnedNode.ChildNodes.Count
            For i As Int64 = 0 To CountOfNodes - 1
                Dim row As DataRow
                row = CaseManager_.PartC.UnEarnedIncome.AddNew()
                Dim node As XmlNode = GrossUnEarnedNode.ChildNodes(i)
                ' UnEarnedIncomeID is optional. Without it, the row keeps the ID value AddNew gave
                ' it.
                If Not node.Attributes.GetNamedItem("UnEarnedIncomeID") Is Nothing Then
                    row("UnEarnedIncomeID") = node.Attributes.GetNamedItem("UnEarnedIncomeID").Value
                End If

                ' Source, PaymentFrequency and Amount are required for every child. A missing one
                ' stops the loop before Update and FillMinReqdRows run.
                row("Source") = node.Attributes.GetNamedItem("Source").Value
                row("PaymentFrequency") = node.Attributes.GetNamedItem("PaymentFrequency").Value
                row("Amount") = node.Attributes.GetNamedItem("Amount").Value
            Next
            CaseManager_.PartC.UnEarnedIncome.Update()
            CaseManager_.PartC.UnEarnedIncome.FillMinReqdRows()
        End If
    End Sub

    ''' <summary>
    ''' Fills the numbered-question part. n1, n11 and n16 are read only as description attributes,
    ''' n2 is an amount, and n3 to n15 except n11 are yes/no answers with a description each.
    ''' </summary>
    Private Sub LoadPartC5Node(ByVal PartC5Node As XmlNode)
        If Not PartC5Node Is Nothing Then

            With CaseManager_.PartC.PartC5
                .N1Desc = PartC5Node.Attributes.GetNamedItem("n1_desc").Value
                ' XML attribute names are case-sensitive. This one is spelled with a capital D
                ' while its neighbours are lowercase, so the file must use exactly this spelling.
                .N11Desc = PartC5Node.Attributes.GetNamedItem("n11_Desc").Value
                .N16Desc = PartC5Node.Attributes.GetNamedItem("n16_desc").Value
                .Notes = PartC5Node.Attributes.GetNamedItem("notes").Value

                ' n2 is a child element with an optional amount and a required tbd attribute,
                ' unlike the n1, n11 and n16 descriptions read above as plain attributes.
                LoadCISAmount(.N2Amt, PartC5Node, "n2")

                ' Each yes/no question is optional, but once its element exists, yes, no and
                ' description are all required.
                LoadYesNoAndDesc(.N3, PartC5Node, "n3")

                LoadYesNoAndDesc(.N4, PartC5Node, "n4")

                LoadYesNoAndDesc(.N5, PartC5Node, "n5")

                LoadYesNoAndDesc(.N6, PartC5Node, "n6")

                LoadYesNoAndDesc(.N7, PartC5Node, "n7")

                LoadYesNoAndDesc(.N8, PartC5Node, "n8")

                LoadYesNoAndDesc(.N9, PartC5Node, "n9")

                LoadYesNoAndDesc(.N10, PartC5Node, "n10")

                LoadYesNoAndDesc(.N12, PartC5Node, "n12")

                LoadYesNoAndDesc(.N13, PartC5Node, "n13")

                LoadYesNoAndDesc(.N14, PartC5Node, "n14")

                LoadYesNoAndDesc(.N15, PartC5Node, "n15")
            End With

        End If
    End Sub

    ''' <summary>
    ''' Reads the w2 child of parentNode. Filing status and three other-tax descriptions come from
    ''' w2 itself; paired W-2 amounts come from w2_Info and refund and payment totals from
    ''' taxReturn. Without w2, IncomeTaxBO stays unchanged.
    ''' </summary>
    Protected Overridable Sub LoadIncomeTaxCalcInfo(ByVal IncomeTaxBO As Income_TaxCalc, ByVal parentNode As XmlNode)
        If parentNode Is Nothing Then Return
        Dim w2Node As XmlNode
        Dim w2InfoNode As XmlNode
        Dim taxRetNode As XmlNode
        w2Node = parentNode.SelectSingleNode("w2")

        ' Both the w2 element and its four attributes are needed before anything is written. A
        ' file with no w2 leaves every W-2 and tax-return value untouched.
        If w2Node Is Nothing Then Return
        w2InfoNode = w2Node.SelectSingleNode("w2_Info")

        taxRetNode = w2Node.SelectSingleNode("taxReturn")

        With IncomeTaxBO
            ' FilingStatus is stored on TaxReturn but read from w2's attribute, so it is loaded
            ' even when the taxReturn child is missing.
            .TaxReturn.FilingStatus = w2Node.Attributes.GetNamedItem("taxFillingStatus").Value
            ' The three other-tax descriptions go only to the filer's first W-2. SpouseW2_1
            ' receives amounts from this file but no descriptions.
            .YourW2_1.OtherTax1Desc = w2Node.Attributes.GetNamedItem("otherTaxDesc1").Value
            .YourW2_1.OtherTax2Desc = w2Node.Attributes.GetNamedItem("otherTaxDesc2").Value
            .YourW2_1.OtherTax3Desc = w2Node.Attributes.GetNamedItem("otherTaxDesc3").Value

            If Not w2InfoNode Is Nothing Then
                ' Each call fills the filer's and the spouse's copy of the same W-2 line, from the
                ' yours and spouse children of one element under w2_Info.
                LoadW2YoursAndSpouseAmt(.YourW2_1.Wages, .SpouseW2_1.Wages, w2InfoNode, "wages")
                LoadW2YoursAndSpouseAmt(.YourW2_1.FedIncTax, .SpouseW2_1.FedIncTax, w2InfoNode, "fedral_tax_withheld")
                LoadW2YoursAndSpouseAmt(.YourW2_1.SSTax, .SpouseW2_1.SSTax, w2InfoNode, "ss_tax_withheld")
                LoadW2YoursAndSpouseAmt(.YourW2_1.MedicareTax, .SpouseW2_1.MedicareTax, w2InfoNode, "medicare_tax_withheld")
                LoadW2YoursAndSpouseAmt(.YourW2_1.StateIncTax, .SpouseW2_1.StateIncTax, w2InfoNode, "state_tax_withheld")
                LoadW2YoursAndSpouseAmt(.YourW2_1.OtherTax1, .SpouseW2_1.OtherTax1, w2InfoNode, "otherTax1")
                LoadW2YoursAndSpouseAmt(.YourW2_1.OtherTax2, .SpouseW2_1.OtherTax2, w2InfoNode, "otherTax2")
                LoadW2YoursAndSpouseAmt(.YourW2_1.OtherTax3, .SpouseW2_1.OtherTax3, w2InfoNode, "otherTax3")

            End If

            If Not taxRetNode Is Nothing Then
                ' Each refund or payment element carries yours, joint and spouse children, and any
                ' of them may be missing.
                LoadYoursJointAndSpouseAmt(.TaxReturn.FedTaxRefund, taxRetNode, "FedRefund")
                LoadYoursJointAndSpouseAmt(.TaxReturn.StateTaxRefund, taxRetNode, "StateRefund")
                LoadYoursJointAndSpouseAmt(.TaxReturn.FedTaxPaid, taxRetNode, "FedPaid")
                LoadYoursJointAndSpouseAmt(.TaxReturn.StateTaxPaid, taxRetNode, "StatePaid")
            End If

        End With

    End Sub

    ''' <summary>
    ''' Fills one pay-check breakdown: pay period and check date as required attributes, then up to
    ''' three check amounts for each of nine tax and pay lines. A missing line element leaves that
    ''' line unchanged.
    ''' </summary>
    Private Sub LoadIncomeCalc(ByVal IncomeCalcBO As IncomeCalculations, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim IncNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If IncNode Is Nothing Then Exit Sub

        With IncomeCalcBO
            .CurrentPayPeriod = IncNode.Attributes.GetNamedItem("currentPayPeriod").Value
            .CheckDate = IncNode.Attributes.GetNamedItem("date").Value
            ' LoadChk1Chk2AndChk3Amt reads check1, check2 and check3 children, each holding an
            ' optional amount and a required tbd.
            LoadChk1Chk2AndChk3Amt(.GrossPay, IncNode, "grossPay")
            LoadChk1Chk2AndChk3Amt(.FedIncTaxes, IncNode, "federalTax")
            LoadChk1Chk2AndChk3Amt(.NJIncTaxes, IncNode, "njTax")
            LoadChk1Chk2AndChk3Amt(.OtherStIncTaxes, IncNode, "otherState")
            LoadChk1Chk2AndChk3Amt(.FICA, IncNode, "fica")
            LoadChk1Chk2AndChk3Amt(.Medicare, IncNode, "medicare")
            LoadChk1Chk2AndChk3Amt(.SUISDI, IncNode, "sui")
            LoadChk1Chk2AndChk3Amt(.OtherTax1, IncNode, "otherTax1")
            LoadChk1Chk2AndChk3Amt(.OtherTax2, IncNode, "otherTax2")

        End With
    End Sub


    ''' <summary>
    ''' Fills 25 yours/joint/spouse amounts from the TaxAllocation child. The file's element names
    ''' are shorter than the property names; for example OrdDiv feeds OrdinaryDiv and StInc feeds
    ''' StateIncTax.
    ''' </summary>
    Private Sub LoadTaxAllocationInfo(ByVal TaxAllocationBO As TaxAllocation, ByVal parentNode As XmlNode)
        If parentNode Is Nothing Then Exit Sub
        Dim TaxAllocationNode As XmlNode = parentNode.SelectSingleNode("TaxAllocation")

        If TaxAllocationNode Is Nothing Then Exit Sub

        With TaxAllocationBO
            ' Each allocation line is optional. A present line needs a tbd attribute on every
            ' yours, joint or spouse child it contains.
            LoadYoursJointAndSpouseAmt(.MedicareWages, TaxAllocationNode, "Medicare")
            LoadYoursJointAndSpouseAmt(.SelfEmpInc, TaxAllocationNode, "SelfEmpInc")
            LoadYoursJointAndSpouseAmt(.TaxableInt, TaxAllocationNode, "TaxableInt")
            LoadYoursJointAndSpouseAmt(.TaxExemptInt, TaxAllocationNode, "TaxExemptInt")
            LoadYoursJointAndSpouseAmt(.OrdinaryDiv, TaxAllocationNode, "OrdDiv")
            LoadYoursJointAndSpouseAmt(.QualifiedDiv, TaxAllocationNode, "QualDiv")
            LoadYoursJointAndSpouseAmt(.TaxableRefunds, TaxAllocationNode, "TaxableRefunds")
            LoadYoursJointAndSpouseAmt(.AlimonyRecd, TaxAllocationNode, "AlimonyRecd")
            LoadYoursJointAndSpouseAmt(.CapGainOrLoss, TaxAllocationNode, "CapGain")
            LoadYoursJointAndSpouseAmt(.OtherGainOrLoss, TaxAllocationNode, "OtherGain")
            LoadYoursJointAndSpouseAmt(.IRADistrib, TaxAllocationNode, "IRADistrib")
            LoadYoursJointAndSpouseAmt(.TaxableIRADistrib, TaxAllocationNode, "TaxIRADistrib")
            LoadYoursJointAndSpouseAmt(.Pensions, TaxAllocationNode, "Pensions")
            LoadYoursJointAndSpouseAmt(.TaxablePensions, TaxAllocationNode, "TaxPensions")
            LoadYoursJointAndSpouseAmt(.RentalIncome, TaxAllocationNode, "Rental")
            LoadYoursJointAndSpouseAmt(.FarmIncLoss, TaxAllocationNode, "FarmInc")
            LoadYoursJointAndSpouseAmt(.UnEmpComp, TaxAllocationNode, "UnEmp")
            LoadYoursJointAndSpouseAmt(.SSBenefits, TaxAllocationNode, "SSBenefits")
            LoadYoursJointAndSpouseAmt(.TaxableSSBenefits, TaxAllocationNode, "TaxSSBenefits")
            LoadYoursJointAndSpouseAmt(.OtherIncome, TaxAllocationNode, "OtherInc")
            LoadYoursJointAndSpouseAmt(.FedIncTax, TaxAllocationNode, "FedInc")
            LoadYoursJointAndSpouseAmt(.StateIncTax, TaxAllocationNode, "StInc")
            LoadYoursJointAndSpouseAmt(.SSDeduction, TaxAllocationNode, "SSDeductions")
            LoadYoursJointAndSpouseAmt(.MedicareDeduction, TaxAllocationNode, "MedDeductions")
            LoadYoursJointAndSpouseAmt(.OtherStWithdrawal, TaxAllocationNode, "OtherStWithdraw")
        End With
    End Sub

    ''' <summary>
    ''' Reads part_d: notes, children counts and three optional schedules. The father and mother
    ''' counts are mapped onto plaintiff and defendant through GroupAttorney.PlaintiffIs.
    ''' </summary>
    Protected Overridable Sub LoadPartDNode()
        Dim xmlNode As XmlNode
        Dim PartAScheduleANode As XmlNode
        Dim PartDScheduleBNode As XmlNode
        Dim PartDScheduleCNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If

        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        Dim PartDNode As XmlNode = xmlNode.SelectSingleNode("part_d")

        If PartDNode Is Nothing Then
            Return
        End If

        PartAScheduleANode = PartDNode.SelectSingleNode("scheduleA")
        PartDScheduleBNode = PartDNode.SelectSingleNode("scheduleB")
        PartDScheduleCNode = PartDNode.SelectSingleNode("scheduleC")

        With CaseManager_.PartD
            .Notes = PartDNode.Attributes.GetNamedItem("notes").Value
            ' Example: when PlaintiffIs is Plaintiff_Is_Father, childrenWithFather goes to
            ' ChildrenWithPlaintiff. Any other value, including one never set because
            ' LoadAttorneyNode has not run, sends childrenWithMother there instead.
            If CaseManager_.GroupAttorney.PlaintiffIs = Common.PlaintiffIs.Plaintiff_Is_Father Then
                .ChildrenWithPlaintiff = PartDNode.Attributes.GetNamedItem("childrenWithFather").Value
                .ChildrenWithDefendant = PartDNode.Attributes.GetNamedItem("childrenWithMother").Value
            Else
                .ChildrenWithPlaintiff = PartDNode.Attributes.GetNamedItem("childrenWithMother").Value
                .ChildrenWithDefendant = PartDNode.Attributes.GetNamedItem("childrenWithFather").Value

            End If

            ' The two children counts on part_d are read separately from the same-named attributes
            ' on scheduleC, which LoadPartDCNode stores on PartDC.
            .NumChildren_J = PartDNode.Attributes.GetNamedItem("num_of_children_joint").Value
            .NumChildren_C = PartDNode.Attributes.GetNamedItem("num_of_children_current").Value

            ' Each schedule loader accepts Nothing, so any of scheduleA, scheduleB or scheduleC
            ' may be missing without affecting the others.
            LoadPartDANode(PartAScheduleANode)
            LoadPartDBNode(PartDScheduleBNode)
            LoadPartDCNode(PartDScheduleCNode)
        End With 'CaseManager_.PartD
    End Sub

    ''' <summary>
    ''' Schedule A is split into tenant, home-owner and shared expense groups. Each group loader
    ''' returns quietly on a Nothing node, so a file may contain any subset.
    ''' </summary>
    Private Sub LoadPartDANode(ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub

        Dim TenantNode As XmlNode
        Dim HomeOwnerNode As XmlNode
        Dim TenantOrHomeOwnerNode As XmlNode
        TenantNode = node.SelectSingleNode("ifTenant")
        HomeOwnerNode = node.SelectSingleNode("ifHomeOwner")
        TenantOrHomeOwnerNode = node.SelectSingleNode("tenantOrHomeOwner")

        ' The three groups write to separate properties of PartDA, so the call order does not
        ' change the result.
        LoadTenantNode(TenantNode)
        LoadOwnerNode(HomeOwnerNode)
        LoadTenantOrOwnerNode(TenantOrHomeOwnerNode)
    End Sub

    ''' <summary>
    ''' Ten tenant expense lines, each with optional current and joint amounts and a required
    ''' comments attribute.
    ''' </summary>
    Private Sub LoadTenantNode(ByVal TenantNode As XmlNode)
        If Not TenantNode Is Nothing Then

            With CaseManager_.PartD.PartDA
                ' LoadCommentsCurAndJointAmt does not check its parent for Nothing; TenantNode was
                ' tested above.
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
        End If
    End Sub

    ''' <summary>
    ''' Nineteen home-owner lines. An absent line element leaves that line's values unchanged, and a
    ''' present one must carry a comments attribute.
    ''' </summary>
    Private Sub LoadOwnerNode(ByVal HomeOwnerNode As XmlNode)
        If Not HomeOwnerNode Is Nothing Then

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

        End If
    End Sub

    ''' <summary>
    ''' Twelve lines shared by tenants and home owners, read with the same per-line rules as the two
    ''' groups above.
    ''' </summary>
    Private Sub LoadTenantOrOwnerNode(ByVal node As XmlNode)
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
    ''' Only the transportation group is read from schedule B. vehicleCount is required once
    ''' transportation exists, and each of the eleven expense lines is optional.
    ''' </summary>
    Private Sub LoadPartDBNode(ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub

        Dim TransportationNode As XmlNode = node.SelectSingleNode("transportation")

        If Not TransportationNode Is Nothing Then
            With CaseManager_.PartD.PartDB.Transportation
                .NumVehicles = TransportationNode.Attributes.GetNamedItem("vehicleCount").Value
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
    ''' Schedule C's four attributes on the schedule element are read before the personal group is
    ''' looked up, so a schedule without them fails even when personal is absent.
    ''' </summary>
    Private Sub LoadPartDCNode(ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub

        Dim PersonalNode As XmlNode

        PersonalNode = node.SelectSingleNode("personal")

        CaseManager_.PartD.PartDC.Notes = node.Attributes.GetNamedItem("notes").Value
        CaseManager_.PartD.PartDC.OtherDesc = node.Attributes.GetNamedItem("otherDesc").Value
        CaseManager_.PartD.PartDC.NumChildren_J = node.Attributes.GetNamedItem("num_of_children_joint").Value
        CaseManager_.PartD.PartDC.NumChildren_C = node.Attributes.GetNamedItem("num_of_children_current").Value
        If Not PersonalNode Is Nothing Then

            With CaseManager_.PartD.PartDC.Personal

                ' The two calculation flags and the two debt-service values are required whenever
                ' personal exists.
                .CalcJoint = PersonalNode.Attributes.GetNamedItem("calc_joint_flag").Value
                .CalcCurrent = PersonalNode.Attributes.GetNamedItem("calc_current_flag").Value
                .DebtService_J = PersonalNode.Attributes.GetNamedItem("debt_service_j").Value
                .DebtService_C = PersonalNode.Attributes.GetNamedItem("debt_service_c").Value

                ' Each personal expense line is optional. In a present line the current and joint
                ' sub-elements may be missing, but the comments attribute must exist.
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
#End Region

    ''' <summary>
    ''' Part E is split into assets and liabilities, each handled by its own loader that accepts
    ''' Nothing.
    ''' </summary>
    Protected Overridable Sub LoadPartENode()
        Dim xmlNode As XmlNode
        Dim PartEAssetsNode As XmlNode
        Dim PartELiabilitiesNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If

        Dim PartENode As XmlNode = xmlNode.SelectSingleNode("part_e")

        If PartENode Is Nothing Then
            Return
        End If

        PartEAssetsNode = PartENode.SelectSingleNode("assets")
        PartELiabilitiesNode = PartENode.SelectSingleNode("liabilities")
        ' Assets load before liabilities; the two write to different tables, so the order only
        ' decides which one fails first on a bad file.
        LoadAssets(PartEAssetsNode)
        LoadLiabilities(PartELiabilitiesNode)

    End Sub

    ''' <summary>
    ''' Replaces the asset table with one row per child element, each filed under the group given by
    ''' its GroupID attribute. The table is cleared only when at least one child exists, so an empty
    ''' assets element keeps the earlier rows.
    ''' </summary>
    Private Sub LoadAssets(ByVal AssetNode As XmlNode)
        If AssetNode Is Nothing Then Exit Sub


        ' notes is required on the assets element even when it has no children.
        CaseManager_.PartE.AssetsNotes = AssetNode.Attributes.GetNamedItem("notes").Value

        With CaseManager_.PartE.Assets
            Dim CountOfNodes As Integer = AssetNode.ChildNodes.Count
            If CountOfNodes > 0 Then
                .ClearDataTable()
                Dim row As DataRow = Nothing
                Dim AssetDataView As DataView = Nothing
                Dim PartyType As Common.AssetGroup
                For i As Int64 = 0 To CountOfNodes - 1

                    Dim node As XmlNode = AssetNode.ChildNodes(i)
                    ' GroupID text is converted implicitly to the AssetGroup enum, so it must hold
                    ' the numeric enum value.
                    PartyType = node.Attributes.GetNamedItem("GroupID").Value
                    AssetDataView = .GetDataView(PartyType)
                    ' AddNew receives the group, so each row is placed under its own group within
                    ' the one table.
                    row = .AddNew(PartyType)
                    LoadAssetLiabilityRow(node, row)
                    ' Exempt is required, but an empty value means not exempt. Other text goes
                    ' through CBool, so "True", "False" or a number such as "0" are accepted and
                    ' any other text throws InvalidCastException.
                    If String.IsNullOrEmpty(node.Attributes.GetNamedItem("Exempt").Value) Then
                        row("Exempt") = False
                    Else
                        row("Exempt") = CBool(node.Attributes.GetNamedItem("Exempt").Value)
                    End If

                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads liabilities the same way LoadAssets reads assets, plus the includeassetexempt flag,
    ''' which is stored on PartE rather than on a row.
    ''' </summary>
    Private Sub LoadLiabilities(ByVal LiabilityNode As XmlNode)
        If LiabilityNode Is Nothing Then Exit Sub


        CaseManager_.PartE.LiabilitiesNotes = LiabilityNode.Attributes.GetNamedItem("notes").Value

        ' includeassetexempt is required on the liabilities element even when no rows follow.
        CaseManager_.PartE.IncludeAssetExempt = LiabilityNode.Attributes.GetNamedItem("includeassetexempt").Value

        With CaseManager_.PartE.Liabilities
            Dim CountOfNodes As Integer = LiabilityNode.ChildNodes.Count
            If CountOfNodes > 0 Then
                .ClearDataTable()
                Dim row As DataRow = Nothing
                Dim LiabilityDataView As DataView = Nothing
                Dim PartyType As Common.AssetGroup
                For i As Int64 = 0 To CountOfNodes - 1

                    Dim node As XmlNode = LiabilityNode.ChildNodes(i)
                    PartyType = node.Attributes.GetNamedItem("GroupID").Value
                    LiabilityDataView = .GetDataView(PartyType)
                    row = .AddNew(PartyType)
                    LoadAssetLiabilityRow(node, row)
                    ' The file's Exempt attribute feeds the NonMatrialExempt column for
                    ' liabilities, while assets store it in Exempt. Both treat an empty value as
                    ' False.
                    If String.IsNullOrEmpty(node.Attributes.GetNamedItem("Exempt").Value) Then
                        row("NonMatrialExempt") = False
                    Else
                        row("NonMatrialExempt") = CBool(node.Attributes.GetNamedItem("Exempt").Value)
                    End If
                Next
            End If


        End With

    End Sub

    ''' <summary>
    ''' Copies the fields shared by asset and liability rows. TitleID is translated from the
    ''' ALOldPartyType numbering to ALPartyType using the plaintiff's role, so LoadAttorneyNode must
    ''' run before Part E.
    ''' </summary>
    Private Sub LoadAssetLiabilityRow(ByVal node As XmlNode, ByVal row As DataRow)

        If node Is Nothing Then Exit Sub
        ' Throw without an argument rethrows the same exception with its stack trace intact, so
        ' callers see exactly what the failing attribute read raised.
        Try
            ' AssetLiabilityID is optional. Without it, the row keeps the ID AddNew gave it.
            If Not node.Attributes.GetNamedItem("AssetLiabilityID") Is Nothing Then
                row("AssetLiabilityID") = node.Attributes.GetNamedItem("AssetLiabilityID").Value
            End If
            row("Description") = node.Attributes.GetNamedItem("Description").Value
            row("Details") = node.Attributes.GetNamedItem("Details").Value
            row("EvalDate") = node.Attributes.GetNamedItem("EvalDate").Value
            ' An empty TitleID becomes NotSet without conversion. The attribute itself is still
            ' required, because its Value is read to test for emptiness.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("TitleID").Value) Then
                row("TitleID") = Common.ALPartyType.NotSet
            Else
                Dim oldTitleID As Common.ALOldPartyType
                Dim titleID As Common.ALPartyType
                oldTitleID = CType(node.Attributes.GetNamedItem("TitleID").Value, Common.ALOldPartyType)
                ' The conversion needs both the stored title and the plaintiff's role, because the
                ' same stored number can mean a different party depending on whether the plaintiff
                ' is the father or the mother.
                titleID = Common.ConverHWPartyTypeToPD( _
                    CType(CaseManager_.GroupAttorney.PlaintiffIs, Common.PlaintiffIs), _
                    oldTitleID)
                row("TitleID") = titleID
            End If
            ' StatusID uses ALPartyType.NotSet as its empty default, the same value TitleID uses,
            ' and otherwise is copied without conversion.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("StatusID").Value) Then
                row("StatusID") = Common.ALPartyType.NotSet
            Else
                row("StatusID") = node.Attributes.GetNamedItem("StatusID").Value
            End If
            ' Only non-empty amounts are copied. An empty CurrentValue or TotalOwed leaves that
            ' column as AddNew set it, but both attributes must still exist.
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("CurrentValue").Value) Then
                row("CurrentValue") = node.Attributes.GetNamedItem("CurrentValue").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("TotalOwed").Value) Then
                row("TotalOwed") = node.Attributes.GetNamedItem("TotalOwed").Value
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Part F holds a single required description attribute.
    ''' </summary>
    Protected Overridable Sub LoadPartFNode()
        Dim xmlNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        Dim PartFNode As XmlNode = xmlNode.SelectSingleNode("part_f")

        If PartFNode Is Nothing Then
            Return
        End If

        CaseManager_.PartF.Description = PartFNode.Attributes.GetNamedItem("description").Value

    End Sub

    ''' <summary>
    ''' Reads part_g: notes, a description and eleven checklist flags, all required once part_g
    ''' exists.
    ''' </summary>
    Protected Overridable Sub LoadPartGNode()
        Dim xmlNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        Dim PartGNode As XmlNode = xmlNode.SelectSingleNode("part_g")

        If PartGNode Is Nothing Then
            Return
        End If

        With CaseManager_.PartG
            .Notes = PartGNode.Attributes.GetNamedItem("notes").Value
            .Description = PartGNode.Attributes.GetNamedItem("description").Value
            .FedStTaxReturnsFlag = PartGNode.Attributes.GetNamedItem("fed_st_taxreturns").Value
            .W2StatementFlag = PartGNode.Attributes.GetNamedItem("w2_statement").Value
            .BonusFlag = PartGNode.Attributes.GetNamedItem("bonus_info").Value
            .RecentPayStubsFlag = PartGNode.Attributes.GetNamedItem("pay_stubs").Value
            .CorporateBenefitFlag = PartGNode.Attributes.GetNamedItem("corporate_benefit").Value
            .WageExecutionFlag = PartGNode.Attributes.GetNamedItem("wageExecution").Value
            .InsuranceCovFlag = PartGNode.Attributes.GetNamedItem("insurance_coverage").Value
            .FamilyActionsFlag = PartGNode.Attributes.GetNamedItem("family_actions").Value
            .PaymentScheduleFlag = PartGNode.Attributes.GetNamedItem("payment_schedule").Value
            .AgreementFlag = PartGNode.Attributes.GetNamedItem("agreement").Value
            .App9HFlag = PartGNode.Attributes.GetNamedItem("app_ix").Value

        End With

    End Sub

#Region " PartH "

    ''' <summary>
    ''' Reads the confidential_litigant_sheet: its required children-info notes, then the litigant
    ''' profile and the additional information, both optional.
    ''' </summary>
    Protected Overridable Sub LoadConfLitigantSheet()
        Dim xmlNode As XmlNode
        Dim PartHNode As XmlNode
        Dim LitigantProfileNode As XmlNode
        Dim AdditionalInfoNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        PartHNode = xmlNode.SelectSingleNode("confidential_litigant_sheet")

        If PartHNode Is Nothing Then
            Return
        End If

        CaseManager_.ConfidentialLitigantSheet.ChildrenInfoNotes = PartHNode.Attributes.GetNamedItem("childrenInfoNotes").Value

        LitigantProfileNode = PartHNode.SelectSingleNode("litigant_profile")
        AdditionalInfoNode = PartHNode.SelectSingleNode("additional_info")

        ' Both loaders are Overridable and accept Nothing, so a subclass can replace either
        ' without changing this entry point.
        LoadLitigantProfile(LitigantProfileNode)
        LoadAdditionalInfo(AdditionalInfoNode)

    End Sub

    ''' <summary>
    ''' notes is required on the profile element. The caseinfo and litigantInfo children are each
    ''' optional and are read independently.
    ''' </summary>
    Protected Overridable Sub LoadLitigantProfile(ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        Dim parentsInfoNode As XmlNode
        Dim LitigantInfoNode As XmlNode
        Dim caseInfoNode As XmlNode
        Dim litigantMothersInfoNode As XmlNode

        With CaseManager_.ConfidentialLitigantSheet.LitigantProfile
            .Notes = node.Attributes.GetNamedItem("notes").Value
            caseInfoNode = node.SelectSingleNode("caseinfo")
            LitigantInfoNode = node.SelectSingleNode("litigantInfo")
            If caseInfoNode IsNot Nothing Then parentsInfoNode = caseInfoNode.SelectSingleNode("attorneyInfo")
            If LitigantInfoNode IsNot Nothing Then litigantMothersInfoNode = LitigantInfoNode.SelectSingleNode("litigant_mothersInfo")

            If Not caseInfoNode Is Nothing Then
                ' cs is required once caseinfo exists. The domesticViolence yes/no pair is
                ' optional.
                .CaseInfo.CS = caseInfoNode.Attributes.GetNamedItem("cs").Value
                LoadYesNo(.CaseInfo.DomesticViolence, caseInfoNode, "domesticViolence")
            End If

            If Not LitigantInfoNode Is Nothing Then
                ' Six body and birthplace attributes are required once litigantInfo exists.
                ' birthDate alone is tested first.
                .LitigantInfo.PlaceOfBirth = LitigantInfoNode.Attributes.GetNamedItem("placeOfBirth").Value
                .LitigantInfo.Race = LitigantInfoNode.Attributes.GetNamedItem("race").Value
                .LitigantInfo.Height = LitigantInfoNode.Attributes.GetNamedItem("height").Value
                .LitigantInfo.Weight = LitigantInfoNode.Attributes.GetNamedItem("weight").Value
                .LitigantInfo.EyeColor = LitigantInfoNode.Attributes.GetNamedItem("eyecolor").Value
                .LitigantInfo.HairColor = LitigantInfoNode.Attributes.GetNamedItem("haircolor").Value
                ' Older files have no birthDate attribute.
                If Not LitigantInfoNode.Attributes.GetNamedItem("birthDate") Is Nothing Then .LitigantInfo.BirthDate = LitigantInfoNode.Attributes.GetNamedItem("birthDate").Value

            End If
        End With
    End Sub


    ''' <summary>
    ''' notes is required. The employmentinfo, dependant_health_info and drivingInfo children are
    ''' each optional and read independently.
    ''' </summary>
    Protected Overridable Sub LoadAdditionalInfo(ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        Dim DependantHealthInfoNode As XmlNode
        Dim DrivingInfoNode As XmlNode
        Dim employmentInfoNode As XmlNode
        Dim EmployerInfoNode As XmlNode

        With CaseManager_.ConfidentialLitigantSheet.AdditionalInfo
            .Notes = node.Attributes.GetNamedItem("notes").Value
            employmentInfoNode = node.SelectSingleNode("employmentinfo")
            DependantHealthInfoNode = node.SelectSingleNode("dependant_health_info")
            DrivingInfoNode = node.SelectSingleNode("drivingInfo")
            If employmentInfoNode IsNot Nothing Then EmployerInfoNode = employmentInfoNode.SelectSingleNode("employer_info")

            If Not employmentInfoNode Is Nothing Then
                ' All four license attributes are required once employmentinfo exists.
                .EmploymentInfo.License1 = employmentInfoNode.Attributes.GetNamedItem("license1").Value
                .EmploymentInfo.License2 = employmentInfoNode.Attributes.GetNamedItem("license2").Value
                .EmploymentInfo.License3 = employmentInfoNode.Attributes.GetNamedItem("license3").Value
                .EmploymentInfo.License4 = employmentInfoNode.Attributes.GetNamedItem("license4").Value
            End If

            If Not DependantHealthInfoNode Is Nothing Then
                ' Each of the three providers is an optional child element. A present one must
                ' carry name, policyNum and groupNum.
                LoadProviderInfo(.DependantHealthInfo.HealthCareProvider, DependantHealthInfoNode, "healthCareProvider")
                LoadProviderInfo(.DependantHealthInfo.DentalCareProvider, DependantHealthInfoNode, "dentalCareProvider")
                LoadProviderInfo(.DependantHealthInfo.PresDrugProvider, DependantHealthInfoNode, "presDrugProvider")
            End If

            If Not DrivingInfoNode Is Nothing Then

                ' All five driving attributes are required once drivingInfo exists.
                .DrivingInfo.LicenseNum = DrivingInfoNode.Attributes.GetNamedItem("license_num").Value
                .DrivingInfo.LicensePlateNum = DrivingInfoNode.Attributes.GetNamedItem("license_plate_num").Value
                .DrivingInfo.CarModel = DrivingInfoNode.Attributes.GetNamedItem("car_model").Value
                .DrivingInfo.CarMake = DrivingInfoNode.Attributes.GetNamedItem("car_make").Value
                .DrivingInfo.CarYear = DrivingInfoNode.Attributes.GetNamedItem("car_year").Value
            End If
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Reads Insurance_Certification by passing its insurance_coverage child to LoadInsCoverage,
    ''' which accepts Nothing.
    ''' </summary>
    Protected Overridable Sub LoadInsuranceCertification()
        Dim xmlNode As XmlNode
        Dim InsCertificationNode As XmlNode
        Dim InsCoverageNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If

        InsCertificationNode = xmlNode.SelectSingleNode("Insurance_Certification")

        If InsCertificationNode Is Nothing Then
            Return
        End If

        InsCoverageNode = InsCertificationNode.SelectSingleNode("insurance_coverage")

        LoadInsCoverage(InsCoverageNode)

    End Sub

    ''' <summary>
    ''' notes and comments are required on insurance_coverage. The four policy lists below are each
    ''' optional.
    ''' </summary>
    Private Sub LoadInsCoverage(ByVal InsCoverageNode As XmlNode)
        If InsCoverageNode Is Nothing Then Exit Sub

        With CaseManager_.InsuranceCertification.InsCoverage
            .Notes = InsCoverageNode.Attributes.GetNamedItem("notes").Value
            .Comments = InsCoverageNode.Attributes.GetNamedItem("comments").Value
        End With
        Dim HealthInsNode As XmlNode = InsCoverageNode.SelectSingleNode("healthInsuranceInfo")
        Dim LifeInsNode As XmlNode = InsCoverageNode.SelectSingleNode("lifeInsuranceInfo")
        Dim AutoInsNode As XmlNode = InsCoverageNode.SelectSingleNode("autoInsuranceInfo")
        Dim HomeInsNode As XmlNode = InsCoverageNode.SelectSingleNode("homeInsuranceInfo")

        ' Each list loader appends rows to its own table and commits with Update, so one list
        ' failing part-way does not undo lists already committed.
        LoadHealthInsNode(HealthInsNode)
        LoadLifeInsNode(LifeInsNode)
        LoadAutoInsNode(AutoInsNode)
        LoadHomeInsNode(HomeInsNode)
    End Sub

    ''' <summary>
    ''' Appends one row per child element with twenty required attributes, then commits the batch
    ''' with Update. Existing rows are not cleared first.
    ''' </summary>
    Private Sub LoadHealthInsNode(ByVal HealthInsNode As XmlNode)
        If Not HealthInsNode Is Nothing Then
            With CaseManager_.InsuranceCertification.InsCoverage

                Dim CountOfNodes As Integer = HealthInsNode.ChildNodes.Count
                For i As Int64 = 0 To CountOfNodes - 1
                    Dim row As DataRow
                    row = .HealthIns.AddNew
                    Dim node As XmlNode = HealthInsNode.ChildNodes(i)

                    row("InsuredName") = node.Attributes.GetNamedItem("InsuredName").Value
                    row("CompanyName") = node.Attributes.GetNamedItem("CompanyName").Value
                    row("IDNumber") = node.Attributes.GetNamedItem("IDNumber").Value
                    row("GroupNumber") = node.Attributes.GetNamedItem("GroupNumber").Value
                    row("Address1") = node.Attributes.GetNamedItem("Address1").Value
                    row("City") = node.Attributes.GetNamedItem("City").Value
                    row("State") = node.Attributes.GetNamedItem("State").Value
                    row("Zip") = node.Attributes.GetNamedItem("Zip").Value
                    row("Single") = node.Attributes.GetNamedItem("Single").Value
                    row("ParentChild") = node.Attributes.GetNamedItem("ParentChild").Value
                    row("Family") = node.Attributes.GetNamedItem("Family").Value
                    row("Optical") = node.Attributes.GetNamedItem("Optical").Value
                    row("Hospital") = node.Attributes.GetNamedItem("Hospital").Value
                    row("MajorMedical") = node.Attributes.GetNamedItem("MajorMedical").Value
                    row("Dental") = node.Attributes.GetNamedItem("Dental").Value
                    row("Drug") = node.Attributes.GetNamedItem("Drug").Value
                    row("Diagnostics") = node.Attributes.GetNamedItem("Diagnostics").Value
                    row("ThruEmployment") = node.Attributes.GetNamedItem("ThruEmployment").Value
                    row("ThruPersonal") = node.Attributes.GetNamedItem("ThruPersonal").Value
                    row("PersonalInsDesc") = node.Attributes.GetNamedItem("PersonalInsDesc").Value

                Next

                .HealthIns.Update()

            End With
        End If
    End Sub

    ''' <summary>
    ''' Appends one life-policy row per child element. FaceAmount is optional, and an empty value
    ''' leaves the column as AddNew set it.
    ''' </summary>
    Private Sub LoadLifeInsNode(ByVal LifeInsNode As XmlNode)
        ' FaceAmount is declared outside the loop but is assigned right before each use, so one
        ' policy's value never reaches the next row.
        Dim FaceAmount As String = ""

        If Not LifeInsNode Is Nothing Then

            With CaseManager_.InsuranceCertification.InsCoverage
                Dim CountOfNodes As Integer = LifeInsNode.ChildNodes.Count
                For i As Int64 = 0 To CountOfNodes - 1
                    Dim row As DataRow

                    row = .LifeIns.AddNew

                    Dim node As XmlNode = LifeInsNode.ChildNodes(i)
                    row("InsuredName") = node.Attributes.GetNamedItem("InsuredName").Value
                    row("CompanyName") = node.Attributes.GetNamedItem("CompanyName").Value
                    row("PolicyNumber") = node.Attributes.GetNamedItem("PolicyNumber").Value
                    row("Address1") = node.Attributes.GetNamedItem("Address1").Value
                    row("City") = node.Attributes.GetNamedItem("City").Value
                    row("State") = node.Attributes.GetNamedItem("State").Value
                    row("Zip") = node.Attributes.GetNamedItem("Zip").Value
                    row("Beneficiary") = node.Attributes.GetNamedItem("Beneficiary").Value
                    If (Not node.Attributes.GetNamedItem("FaceAmount") Is Nothing) Then
                        FaceAmount = node.Attributes.GetNamedItem("FaceAmount").Value
                        If Not String.IsNullOrEmpty(FaceAmount) Then row("FaceAmount") = FaceAmount
                    End If

                    row("PolicyOwner") = node.Attributes.GetNamedItem("PolicyOwner").Value
                    row("SecBeneficiary") = node.Attributes.GetNamedItem("SecBeneficiary").Value
                    row("PolicyTerm") = node.Attributes.GetNamedItem("PolicyTerm").Value
                Next

                .LifeIns.Update()

            End With
        End If
    End Sub

    ''' <summary>
    ''' Appends one auto-policy row per child element. PolicyExpDate is optional, and CoverageLimit
    ''' follows the three-way rule below.
    ''' </summary>
    Private Sub LoadAutoInsNode(ByVal AutoInsNode As XmlNode)
        Dim CoverageLimit As String = ""
        If Not AutoInsNode Is Nothing Then

            With CaseManager_.InsuranceCertification.InsCoverage
                Dim CountOfNodes As Integer = AutoInsNode.ChildNodes.Count
                For i As Int64 = 0 To CountOfNodes - 1
                    Dim row As DataRow

                    row = .AutoIns.AddNew

                    Dim node As XmlNode = AutoInsNode.ChildNodes(i)

                    row("CompanyName") = node.Attributes.GetNamedItem("CompanyName").Value
                    row("PolicyNumber") = node.Attributes.GetNamedItem("PolicyNumber").Value
                    If (Not node.Attributes.GetNamedItem("PolicyExpDate") Is Nothing) Then
                        row("PolicyExpDate") = node.Attributes.GetNamedItem("PolicyExpDate").Value
                    End If
                    row("Address1") = node.Attributes.GetNamedItem("Address1").Value
                    row("City") = node.Attributes.GetNamedItem("City").Value
                    row("State") = node.Attributes.GetNamedItem("State").Value
                    row("Zip") = node.Attributes.GetNamedItem("Zip").Value
                    row("VehicleMake") = node.Attributes.GetNamedItem("VehicleMake").Value
                    row("VehicleModel") = node.Attributes.GetNamedItem("VehicleModel").Value
                    row("VehicleYear") = node.Attributes.GetNamedItem("VehicleYear").Value
                    ' A missing CoverageLimit writes an empty string, a present but empty one
                    ' leaves the column as AddNew set it, and a non-empty one is copied. Example:
                    ' CoverageLimit="" leaves the column untouched, while no attribute at all sets
                    ' it to "".
                    If (Not node.Attributes.GetNamedItem("CoverageLimit") Is Nothing) Then
                        CoverageLimit = node.Attributes.GetNamedItem("CoverageLimit").Value
                        If Not String.IsNullOrEmpty(CoverageLimit) Then row("CoverageLimit") = CoverageLimit
                    Else
                        row("CoverageLimit") = ""
                    End If
                    row("UmbrellaCoverageFlag") = node.Attributes.GetNamedItem("UmbrellaCoverageFlag").Value
                    row("LawsuitThreshold") = node.Attributes.GetNamedItem("LawsuitThreshold").Value
                    row("Drivers") = node.Attributes.GetNamedItem("Drivers").Value
                    row("LienHolder") = node.Attributes.GetNamedItem("LienHolder").Value
                    row("LienHolderAdd1") = node.Attributes.GetNamedItem("LienHolderAdd1").Value
                    row("LienHolderCity") = node.Attributes.GetNamedItem("LienHolderCity").Value
                    row("LienHolderState") = node.Attributes.GetNamedItem("LienHolderState").Value
                    row("LienHoldeZip") = node.Attributes.GetNamedItem("LienHoldeZip").Value
                    row("UseOfVehicle") = node.Attributes.GetNamedItem("UseOfVehicle").Value
                Next

                .AutoIns.Update()

            End With

        End If

    End Sub

    ''' <summary>
    ''' Appends one home-policy row per child element. The four coverage limits are optional, and an
    ''' empty one leaves its column as AddNew set it.
    ''' </summary>
    Private Sub LoadHomeInsNode(ByVal HomeInsNode As XmlNode)
        Dim CoverageLimit As String = ""
        If Not HomeInsNode Is Nothing Then

            With CaseManager_.InsuranceCertification.InsCoverage
                Dim CountOfNodes As Integer = HomeInsNode.ChildNodes.Count
                For i As Int64 = 0 To CountOfNodes - 1
                    Dim row As DataRow

                    row = .HomeIns.AddNew
                    Dim node As XmlNode = HomeInsNode.ChildNodes(i)

                    row("CompanyName") = node.Attributes.GetNamedItem("CompanyName").Value
                    row("PolicyNumber") = node.Attributes.GetNamedItem("PolicyNumber").Value
                    If (Not node.Attributes.GetNamedItem("PolicyExpDate") Is Nothing) Then
                        row("PolicyExpDate") = node.Attributes.GetNamedItem("PolicyExpDate").Value
                    End If
                    row("Address1") = node.Attributes.GetNamedItem("Address1").Value
                    row("City") = node.Attributes.GetNamedItem("City").Value
                    row("State") = node.Attributes.GetNamedItem("State").Value
                    row("Zip") = node.Attributes.GetNamedItem("Zip").Value
                    row("CoveredResAdd1") = node.Attributes.GetNamedItem("CoveredResAdd1").Value
                    row("CoveredResCity") = node.Attributes.GetNamedItem("CoveredResCity").Value
                    row("CoveredResState") = node.Attributes.GetNamedItem("CoveredResState").Value
                    row("CoveredResZip") = node.Attributes.GetNamedItem("CoveredResZip").Value
                    ' CoverageLimit is reused for all four limits but is reassigned before each
                    ' test, so a value never carries over between limits or rows.
                    If Not node.Attributes.GetNamedItem("JewelryCovLimit") Is Nothing Then

                        CoverageLimit = node.Attributes.GetNamedItem("JewelryCovLimit").Value
                        If Not String.IsNullOrEmpty(CoverageLimit) Then row("JewelryCovLimit") = CoverageLimit
                    End If
                    If Not node.Attributes.GetNamedItem("ContentsCovLimit") Is Nothing Then
                        CoverageLimit = node.Attributes.GetNamedItem("ContentsCovLimit").Value
                        If Not String.IsNullOrEmpty(CoverageLimit) Then row("ContentsCovLimit") = CoverageLimit
                    End If
                    If Not node.Attributes.GetNamedItem("LiabilityCovLimit") Is Nothing Then
                        CoverageLimit = node.Attributes.GetNamedItem("LiabilityCovLimit").Value
                        If Not String.IsNullOrEmpty(CoverageLimit) Then row("LiabilityCovLimit") = CoverageLimit
                    End If
                    If Not node.Attributes.GetNamedItem("UmbrellaCoverage") Is Nothing Then
                        CoverageLimit = node.Attributes.GetNamedItem("UmbrellaCoverage").Value
                        If Not String.IsNullOrEmpty(CoverageLimit) Then row("UmbrellaCoverage") = CoverageLimit
                    End If
                    row("UmbrellaCoverageFlag") = node.Attributes.GetNamedItem("UmbrellaCoverageFlag").Value
                    row("Mortgagee") = node.Attributes.GetNamedItem("Mortgagee").Value
                    row("MortgageeAdd1") = node.Attributes.GetNamedItem("MortgageeAdd1").Value
                    row("MortgageeCity") = node.Attributes.GetNamedItem("MortgageeCity").Value
                    row("MortgageeState") = node.Attributes.GetNamedItem("MortgageeState").Value
                    row("MortgageeZip") = node.Attributes.GetNamedItem("MortgageeZip").Value
                    row("JewelryPolicy") = node.Attributes.GetNamedItem("JewelryPolicy").Value
                    row("FursPolicy") = node.Attributes.GetNamedItem("FursPolicy").Value
                    row("ArtWorkPolicy") = node.Attributes.GetNamedItem("ArtWorkPolicy").Value
                    row("OtherPolicy") = node.Attributes.GetNamedItem("OtherPolicy").Value

                Next
            End With

            ' Update runs after the With block rather than inside it; it commits the same table,
            ' so the effect is the same as in the other list loaders.
            CaseManager_.InsuranceCertification.InsCoverage.HomeIns.Update()

        End If

    End Sub


    ''' <summary>
    ''' Public, unlike most section loaders, so code outside the subclasses can reload this section
    ''' on its own.
    ''' </summary>
    Public Sub LoadPriorPendingActionSummary()
        Dim xmlNode As XmlNode
        Dim PriorPendActionsNode As XmlNode
        Dim PriorActionsNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")

        If xmlNode Is Nothing Then
            Return
        End If

        PriorPendActionsNode = xmlNode.SelectSingleNode("prior_pending_actions_summary")

        If PriorPendActionsNode Is Nothing Then
            Return
        End If

        PriorActionsNode = PriorPendActionsNode.SelectSingleNode("prior_pending_actions")

        With CaseManager_.PriorPendingActionsSummary
            ' comments and notes are required on the summary element, and they are read before the
            ' optional list of actions.
            .Comments = PriorPendActionsNode.Attributes.GetNamedItem("comments").Value
            .Notes = PriorPendActionsNode.Attributes.GetNamedItem("notes").Value
        End With

        LoadPriorActions(PriorActionsNode)
    End Sub

    ''' <summary>
    ''' Appends one row per action with four required attributes, then commits them with Update.
    ''' Existing rows are kept.
    ''' </summary>
    Private Sub LoadPriorActions(ByVal PriorActionsNode As XmlNode)
        If Not PriorActionsNode Is Nothing Then
            With CaseManager_.PriorPendingActionsSummary.PriorPendingActions
                Dim CountOfNodes As Integer = PriorActionsNode.ChildNodes.Count
                For i As Int64 = 0 To CountOfNodes - 1
                    Dim row As DataRow

                    row = .AddNew

                    Dim node As XmlNode = PriorActionsNode.ChildNodes(i)
                    row("docketNumber") = node.Attributes.GetNamedItem("docketNumber").Value
                    row("county") = node.Attributes.GetNamedItem("county").Value
                    row("State") = node.Attributes.GetNamedItem("State").Value
                    row("disposition") = node.Attributes.GetNamedItem("disposition").Value

                Next

                .Update()

            End With
        End If

    End Sub

    ''' <summary>
    ''' Reads the GI element's fourteen required attributes into GeneralInfoBO. Each attribute name
    ''' in the file differs in spelling or case from its property, so the strings must match the
    ''' file exactly.
    ''' </summary>
    Protected Overridable Sub LoadGINode()
        Dim xmlNode As XmlNode
        Dim GINode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")
        If ValdaLorNode Is Nothing Then
            Return
        End If

        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If

        GINode = xmlNode.SelectSingleNode("GI")
        If GINode Is Nothing Then
            Return
        End If

        With CaseManager_.GeneralInfoBO
            .MarriageCity = GINode.Attributes.GetNamedItem("MarriageCity").Value
            .MarriageZip = GINode.Attributes.GetNamedItem("MarriageZip").Value
            .MarriageCounty = GINode.Attributes.GetNamedItem("MarriageCounty").Value
            .MarriageState = GINode.Attributes.GetNamedItem("MarriageState").Value
            .MarriageType = GINode.Attributes.GetNamedItem("MARRIAGE_TYPE").Value
            .ResidenceOccupiedBy = GINode.Attributes.GetNamedItem("ResidenceOccupiedBy").Value
            .ReliefRequested = GINode.Attributes.GetNamedItem("damagerequested").Value
            .TrialdDate = GINode.Attributes.GetNamedItem("trialdate").Value
            .SettlementAgreementDate = GINode.Attributes.GetNamedItem("settlementagrmentdate").Value
            .CaseName = GINode.Attributes.GetNamedItem("InternalFileNo_CaseName").Value
            .InternalCaseName = GINode.Attributes.GetNamedItem("Interal_CaseNumber").Value
            .Notes = GINode.Attributes.GetNamedItem("notes").Value
            .MiscNotes = GINode.Attributes.GetNamedItem("MISCNOTES").Value
            .ChildrenInfoNotes = GINode.Attributes.GetNamedItem("children_info_notes").Value
        End With


    End Sub

    '''<summary>
    ''' Loads xmlPartyNode into OtherPartyInfo.
    '''</summary>
    Private Sub LoadOtherPartyInfo(ByVal Other_Party_BO As OtherParty, ByVal PartyNode As XmlNode)
        ' PartyNode must not be Nothing. LoadPartyInfo reads it without a check, and both callers
        ' test it first.
        LoadPartyInfo(Other_Party_BO, PartyNode)
        With Other_Party_BO
            .MiddleInitial = PartyNode.Attributes.GetNamedItem("mi").Value
            .Role = PartyNode.Attributes.GetNamedItem("role").Value
        End With
    End Sub


    ''' <summary>
    ''' Reads address1, address2, city, state and zip. This differs from the CaseInfoParty overload,
    ''' which reads street and has no second line; the argument order picks the overload.
    ''' </summary>
    Private Sub LoadPartyAddress(ByVal PartyNode As XmlNode, ByVal AddressBO As Address)
        If Not PartyNode Is Nothing Then
            With AddressBO
                .Address1 = PartyNode.Attributes.GetNamedItem("address1").Value
                .Address2 = PartyNode.Attributes.GetNamedItem("address2").Value
                .City = PartyNode.Attributes.GetNamedItem("city").Value
                .State = PartyNode.Attributes.GetNamedItem("state").Value
                .Zip = PartyNode.Attributes.GetNamedItem("zip").Value
            End With
        End If
    End Sub


    ''' <summary>
    ''' Fills the base contact fields shared by case, court, attorney and correspondent parties.
    ''' Every attribute is required and PartyNode must not be Nothing. The address comes from this
    ''' element's own attributes, not from a child element.
    ''' </summary>
    Private Sub LoadPartyInfo(ByVal Party_Base_BO As PartyBase, ByVal PartyNode As XmlNode)
        With Party_Base_BO
            .Name1 = PartyNode.Attributes.GetNamedItem("name1").Value
            .Name2 = PartyNode.Attributes.GetNamedItem("name2").Value
            LoadPartyAddress(PartyNode, .Address)
            .Phone = PartyNode.Attributes.GetNamedItem("phone").Value
            .Fax = PartyNode.Attributes.GetNamedItem("fax").Value
            .Cell = PartyNode.Attributes.GetNamedItem("cellnum").Value
            .Email = PartyNode.Attributes.GetNamedItem("email").Value
        End With
    End Sub
#Region "Prepare CaseInfo Plaintiff"
    ''' <summary>
    ''' Reads the PI element as the plaintiff: common party fields first, then the maiden-name pair.
    ''' </summary>
    Protected Overridable Sub LoadPlaintiffNode()
        Dim xmlNode As XmlNode
        Dim PlaintiffNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        PlaintiffNode = xmlNode.SelectSingleNode("PI")
        If PlaintiffNode Is Nothing Then
            Return
        End If
        ' LoadMainPartyInfo fills the common fields and both employers before the two maiden-name
        ' attributes are read.
        LoadMainPartyInfo(CaseManager_.PlaintiffInfoBO, PlaintiffNode)

        With CaseManager_.PlaintiffInfoBO
            .MaidenName = PlaintiffNode.Attributes.GetNamedItem("maidenname").Value
            .MaidenNameResume = PlaintiffNode.Attributes.GetNamedItem("Maiden_Name_Resume").Value
        End With
    End Sub

    ''' <summary>
    ''' Mirror of LoadPlaintiffNode for the DI element and DefendantInfoBO.
    ''' </summary>
    Protected Overridable Sub LoadDefendantNode()
        Dim xmlNode As XmlNode
        Dim DefendantNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        DefendantNode = xmlNode.SelectSingleNode("DI")
        If DefendantNode Is Nothing Then
            Return
        End If
        LoadMainPartyInfo(CaseManager_.DefendantInfoBO, DefendantNode)
        With CaseManager_.DefendantInfoBO
            .MaidenName = DefendantNode.Attributes.GetNamedItem("maidenname").Value
            .MaidenNameResume = DefendantNode.Attributes.GetNamedItem("Maiden_Name_Resume").Value
        End With
    End Sub

    ''' <summary>
    ''' Fills a case party from its element and the optional E1, E2 and birthAddress children. The
    ''' employers reuse LoadPartyInfo, so each employer element must carry the full contact
    ''' attribute set plus phone2.
    ''' </summary>
    Private Sub LoadMainPartyInfo(ByVal CaseInfo_Party_BO As CaseInfoParty, ByVal PartyNode As XmlNode)
        LoadPartyInfo(CaseInfo_Party_BO, PartyNode)
        With CaseInfo_Party_BO
            .MiddleInitial = PartyNode.Attributes.GetNamedItem("mi").Value
            .Phone2 = PartyNode.Attributes.GetNamedItem("phone2").Value
            .Notes = PartyNode.Attributes.GetNamedItem("notes").Value
            ' dob and ssn are stored as read, without the normalization GetFormattedSSNString
            ' applies to children's SSNs.
            .BirthDate = PartyNode.Attributes.GetNamedItem("dob").Value
            .Locality = PartyNode.Attributes.GetNamedItem("Locality").Value
            .County = PartyNode.Attributes.GetNamedItem("county").Value
            .SSN = PartyNode.Attributes.GetNamedItem("ssn").Value

        End With

        Dim EmployerNode1 As XmlNode = PartyNode.SelectSingleNode("E1")
        If Not EmployerNode1 Is Nothing Then
            ' Employer1 receives the same name, address, phone, fax, cell and email fields as the
            ' party itself, read from E1's attributes.
            LoadPartyInfo(CaseInfo_Party_BO.Employer1, EmployerNode1)
            With CaseInfo_Party_BO.Employer1

                .Phone2 = EmployerNode1.Attributes.GetNamedItem("phone2").Value

            End With
        End If
        Dim EmployerNode2 As XmlNode = PartyNode.SelectSingleNode("E2")
        If Not EmployerNode2 Is Nothing Then
            LoadPartyInfo(CaseInfo_Party_BO.Employer2, EmployerNode2)

            With CaseInfo_Party_BO.Employer2

                .Phone2 = EmployerNode2.Attributes.GetNamedItem("phone2").Value

            End With
        End If

        Dim BirthAddressNode As XmlNode = PartyNode.SelectSingleNode("birthAddress")
        If Not BirthAddressNode Is Nothing Then
            ' birthAddress uses the address1/address2 attribute names, not the street name read by
            ' the CaseInfoParty overload.
            LoadPartyAddress(BirthAddressNode, CaseInfo_Party_BO.BirthAddress)
        End If
    End Sub

#End Region

#Region "Prepare Court Info"
    ''' <summary>
    ''' Reads the court's county and notes, then the optional judge and clerk elements, both read
    ''' through LoadOtherPartyInfo.
    ''' </summary>
    Protected Overridable Sub LoadCourtNode()
        Dim xmlNode As XmlNode
        Dim CourtInfoNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")
        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        CourtInfoNode = xmlNode.SelectSingleNode("CourtInfo")
        If CourtInfoNode Is Nothing Then
            Return
        End If
        Dim JudgeInfoNode As XmlNode
        With CaseManager_.CourtInfoBO
            ' county and notes are required once CourtInfo exists, even if neither the judge nor
            ' the clerk is present.
            .County = CourtInfoNode.Attributes.GetNamedItem("county").Value
            .Notes = CourtInfoNode.Attributes.GetNamedItem("notes").Value
            JudgeInfoNode = CourtInfoNode.SelectSingleNode("JudgeInfo")
            ' JudgeInfo and ClerkInfo are read independently, so either may be absent.
            If JudgeInfoNode IsNot Nothing Then
                LoadOtherPartyInfo(.JudgeInfoBO, JudgeInfoNode)
            End If
            Dim ClerkInfoNode As XmlNode = CourtInfoNode.SelectSingleNode("ClerkInfo")
            ' Returning here ends only this method. The judge, if present, has already been
            ' loaded.
            If ClerkInfoNode Is Nothing Then
                Return
            End If
            LoadOtherPartyInfo(.ClerkInfoBO, ClerkInfoNode)
        End With
    End Sub
#End Region




    '''<summary>
    ''' Loads InternalAttornyInfo.
    '''</summary>
    Protected Overridable Sub LoadAINode(ByVal AttorneyBO As AttorneyInfo, ByVal AINodeName As String)
        Dim xmlNode As XmlNode
        Dim AINode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        ' AINodeName lets one routine read several attorney elements under cis; the caller decides
        ' which element fills which AttorneyInfo.
        AINode = xmlNode.SelectSingleNode(AINodeName)
        If AINode Is Nothing Then
            Return
        End If
        ' LoadPartyInfo fills the base contact fields first, then the attorney-specific attributes
        ' below are read from the same element.
        LoadPartyInfo(AttorneyBO, AINode)
        With AttorneyBO
            .CaseCounty = AINode.Attributes.GetNamedItem("CaseCounty").Value
            .AttCounty = AINode.Attributes.GetNamedItem("AttCounty").Value
            .WebSite = AINode.Attributes.GetNamedItem("WebSite").Value
            .Paralegal = AINode.Attributes.GetNamedItem("Paralegal").Value
            .FileNum = AINode.Attributes.GetNamedItem("FileNum").Value
            .CaseVenue = AINode.Attributes.GetNamedItem("CaseVenue").Value
            .CaseVenueCounty = AINode.Attributes.GetNamedItem("CaseVenueCounty").Value
            .Gender = AINode.Attributes.GetNamedItem("AttGender").Value
            .Notes = AINode.Attributes.GetNamedItem("notes").Value
            ' The case venue address is an optional child element that uses the address1/address2
            ' attribute names.
            Dim Addressnode As XmlNode = AINode.SelectSingleNode("CaseVenue_Address")
            If Not Addressnode Is Nothing Then
                LoadPartyAddress(Addressnode, .CaseVenueAddress)
            End If
        End With
    End Sub


    '''<summary>
    ''' Loads OtherName.
    '''</summary>
    Protected Overridable Sub LoadMiscParty(ByVal NodeName As String, ByVal MiscPartyBO As OtherParty)
        Dim xmlNode As XmlNode
        Dim OtherNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        ' NodeName is an XPath relative to cis. A missing element leaves MiscPartyBO unchanged.
        OtherNode = xmlNode.SelectSingleNode(NodeName)
        If OtherNode IsNot Nothing Then
            LoadOtherPartyInfo(MiscPartyBO, OtherNode)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as LoadMiscParty, but the element's notes attribute is read instead of mi and
    ''' role.
    ''' </summary>
    Protected Overridable Sub LoadCorrespondent(ByVal BO As Correspondent, ByVal NodeName As String)
        Dim xmlNode As XmlNode
        Dim OtherNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        OtherNode = xmlNode.SelectSingleNode(NodeName)
        If OtherNode Is Nothing Then
            Return
        End If
        ' BO is passed as the PartyBase overload's argument, so it needs the full contact
        ' attribute set before notes is read.
        LoadPartyInfo(BO, OtherNode)
        With BO
            .Notes = OtherNode.Attributes.GetNamedItem("notes").Value
        End With

    End Sub

#Region "Load Misc Fields"
    ''' <summary>
    ''' Reads the MiscTexts element's numbered fields, named fld followed by a number, plus notes.
    ''' All of them are required once the element exists.
    ''' </summary>
    Protected Overridable Sub LoadMiscTexts()
        Dim xmlNode As XmlNode
        Dim MiscTextsNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        MiscTextsNode = xmlNode.SelectSingleNode("MiscTexts")
        If MiscTextsNode IsNot Nothing Then
            With CaseManager_.MiscTexts
                ' "fld" & 1 concatenates to the attribute name fld1, and the following lines build
                ' the other names the same way.
                .Field1 = MiscTextsNode.Attributes.GetNamedItem("fld" & 1).Value
                .Field2 = MiscTextsNode.Attributes.GetNamedItem("fld" & 2).Value
                .Field3 = MiscTextsNode.Attributes.GetNamedItem("fld" & 3).Value
                .Field4 = MiscTextsNode.Attributes.GetNamedItem("fld" & 4).Value
                .Field5 = MiscTextsNode.Attributes.GetNamedItem("fld" & 5).Value
                .Field6 = MiscTextsNode.Attributes.GetNamedItem("fld" & 6).Value
                .Field7 = MiscTextsNode.Attributes.GetNamedItem("fld" & 7).Value
                .Field8 = MiscTextsNode.Attributes.GetNamedItem("fld" & 8).Value
                .Field9 = MiscTextsNode.Attributes.GetNamedItem("fld" & 9).Value
                .Field10 = MiscTextsNode.Attributes.GetNamedItem("fld" & MAX_PHONE_LENGTH).Value

                .Notes = MiscTextsNode.Attributes.GetNamedItem("notes").Value
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same numbered-field layout as LoadMiscTexts, read from MiscNumbers, without notes.
    ''' </summary>
    Protected Overridable Sub LoadMiscNumbers()
        Dim xmlNode As XmlNode

        Dim MiscNumbersNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        MiscNumbersNode = xmlNode.SelectSingleNode("MiscNumbers")
        If MiscNumbersNode IsNot Nothing Then
            With CaseManager_.MiscNumbers
                .Field1 = MiscNumbersNode.Attributes.GetNamedItem("fld" & 1).Value
                .Field2 = MiscNumbersNode.Attributes.GetNamedItem("fld" & 2).Value
                .Field3 = MiscNumbersNode.Attributes.GetNamedItem("fld" & 3).Value
                .Field4 = MiscNumbersNode.Attributes.GetNamedItem("fld" & 4).Value
                .Field5 = MiscNumbersNode.Attributes.GetNamedItem("fld" & 5).Value
                .Field6 = MiscNumbersNode.Attributes.GetNamedItem("fld" & 6).Value
                .Field7 = MiscNumbersNode.Attributes.GetNamedItem("fld" & 7).Value
                .Field8 = MiscNumbersNode.Attributes.GetNamedItem("fld" & 8).Value
                .Field9 = MiscNumbersNode.Attributes.GetNamedItem("fld" & 9).Value
                .Field10 = MiscNumbersNode.Attributes.GetNamedItem("fld" & MAX_PHONE_LENGTH).Value
            End With
        End If


    End Sub

    ''' <summary>
    ''' Same numbered-field layout again, read from MiscDates into the FieldNDate properties.
    ''' </summary>
    Protected Overridable Sub LoadMiscDates()
        Dim xmlNode As XmlNode

        Dim MiscDatesNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        MiscDatesNode = xmlNode.SelectSingleNode("MiscDates")
        If MiscDatesNode IsNot Nothing Then
            With CaseManager_.MiscDates
                .Field1Date = MiscDatesNode.Attributes.GetNamedItem("fld" & 1).Value
                .Field2Date = MiscDatesNode.Attributes.GetNamedItem("fld" & 2).Value
                .Field3Date = MiscDatesNode.Attributes.GetNamedItem("fld" & 3).Value
                .Field4Date = MiscDatesNode.Attributes.GetNamedItem("fld" & 4).Value
                .Field5Date = MiscDatesNode.Attributes.GetNamedItem("fld" & 5).Value
                .Field6Date = MiscDatesNode.Attributes.GetNamedItem("fld" & 6).Value
                .Field7Date = MiscDatesNode.Attributes.GetNamedItem("fld" & 7).Value
                .Field8Date = MiscDatesNode.Attributes.GetNamedItem("fld" & 8).Value
                .Field9Date = MiscDatesNode.Attributes.GetNamedItem("fld" & 9).Value
                .Field10Date = MiscDatesNode.Attributes.GetNamedItem("fld" & MAX_PHONE_LENGTH).Value
            End With
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Public, so it can be called outside the subclasses. All four attributes are required once
    ''' employment_benefits exists.
    ''' </summary>
    Public Sub LoadEmploymentBenefitsSummary()
        Dim xmlNode As XmlNode

        Dim EmploymentBenefitsNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If

        EmploymentBenefitsNode = xmlNode.SelectSingleNode("employment_benefits")
        If EmploymentBenefitsNode Is Nothing Then
            Return
        End If

        With CaseManager_.EmploymentBenefitsSummary
            .CorporateBenefits = EmploymentBenefitsNode.Attributes.GetNamedItem("corporate_benefit").Value
            .FringeBenefits = EmploymentBenefitsNode.Attributes.GetNamedItem("fringe_benefit").Value
            .Comments = EmploymentBenefitsNode.Attributes.GetNamedItem("comments").Value
            .Notes = EmploymentBenefitsNode.Attributes.GetNamedItem("notes").Value
        End With
    End Sub

    ''' <summary>
    ''' Public, like LoadEmploymentBenefitsSummary. All three attributes are required once
    ''' commission_summary exists.
    ''' </summary>
    Public Sub LoadCommissionSummary()
        Dim xmlNode As XmlNode
        Dim CommissionSummaryNode As XmlNode
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        CommissionSummaryNode = xmlNode.SelectSingleNode("commission_summary")
        If CommissionSummaryNode Is Nothing Then
            Return
        End If

        With CaseManager_.CommissionSummary
            .CommissionAndBonus = CommissionSummaryNode.Attributes.GetNamedItem("commision_bonus").Value
            .Comments = CommissionSummaryNode.Attributes.GetNamedItem("comments").Value
            .Notes = CommissionSummaryNode.Attributes.GetNamedItem("notes").Value
        End With
    End Sub


    ''' <summary>
    ''' Rebuilds the worksheet list. It is cleared once the worksheets element is found, then one
    ''' Worksheet is created per child, its header attributes are read and its sub-sections are
    ''' passed to the loaders below.
    ''' </summary>
    Protected Overridable Sub LoadWorksheets()
        Dim xmlNode As XmlNode

        Dim WorksheetCaseInfoNode As XmlNode
        Dim WorkSheetsNode As XmlNode
        Dim WorksheetsListCount As Integer
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        WorkSheetsNode = xmlNode.SelectSingleNode("childSupportWorksheets")
        If WorkSheetsNode Is Nothing Then
            Return
        End If

        Dim Worksheet_IncomeNode As XmlNode
        Dim Worksheet_CommonNode As XmlNode
        Dim WorksheetListNode As XmlNode

        WorksheetListNode = WorkSheetsNode.SelectSingleNode("worksheets")
        If WorksheetListNode Is Nothing Then
            Return
        End If
        Dim childSupportWorksheetListNode As XmlNode
        Dim WorkSheets As Worksheet
        Dim SoleNode As XmlNode
        Dim ShareNode As XmlNode

        Dim CommentsRebutalNode As XmlNode
        Dim CustodialNode As XmlNode
        Dim NonCustodialNode As XmlNode
        WorksheetsListCount = WorksheetListNode.ChildNodes.Count
        ' Clearing happens only after both childSupportWorksheets and worksheets are found, so a
        ' file without them keeps the existing list.
        CaseManager_.ChildSupportWorksheets.WorksheetsList.Clear()
        For i As Int64 = 0 To WorksheetsListCount - 1
            childSupportWorksheetListNode = WorksheetListNode.ChildNodes(i)

            If Not childSupportWorksheetListNode Is Nothing Then
                WorksheetCaseInfoNode = childSupportWorksheetListNode.SelectSingleNode("worksheetCaseInfo")
                Worksheet_IncomeNode = childSupportWorksheetListNode.SelectSingleNode("worksheetIncome")
                Worksheet_CommonNode = childSupportWorksheetListNode.SelectSingleNode("worksheet_common")
                SoleNode = childSupportWorksheetListNode.SelectSingleNode("sole_only")
                ShareNode = childSupportWorksheetListNode.SelectSingleNode("shared_only")

                CommentsRebutalNode = childSupportWorksheetListNode.SelectSingleNode("comments_rebuttals")
                CustodialNode = childSupportWorksheetListNode.SelectSingleNode("custodial")
                NonCustodialNode = childSupportWorksheetListNode.SelectSingleNode("non_custodial")

                WorkSheets = CaseManager_.ChildSupportWorksheets.WorksheetsList.AddNew()
                ' When AddNew returns Nothing, this child is skipped and the loop continues with
                ' the next worksheet.
                If Not WorkSheets Is Nothing Then
                    With WorkSheets

                        ' All eight header attributes are required on each worksheet element and
                        ' are read before any sub-section.
                        .WorksheetName = childSupportWorksheetListNode.Attributes.GetNamedItem("name").Value
                        .WorksheetID = childSupportWorksheetListNode.Attributes.GetNamedItem("worksheet_id").Value
                        .Notes = childSupportWorksheetListNode.Attributes.GetNamedItem("notes").Value
                        .ODDIncome_CP_Notes = childSupportWorksheetListNode.Attributes.GetNamedItem("oddincome_cp_notes").Value
                        .ODDIncome_NCP_Notes = childSupportWorksheetListNode.Attributes.GetNamedItem("oddincome_ncp_notes").Value
                        .PreparedBy = childSupportWorksheetListNode.Attributes.GetNamedItem("preparedBy").Value
                        .Title = childSupportWorksheetListNode.Attributes.GetNamedItem("title").Value
                        .SignDate = childSupportWorksheetListNode.Attributes.GetNamedItem("date").Value

                        ' Each sub-loader accepts a Nothing node, so any worksheet sub-element may
                        ' be missing.
                        LoadWorksheetCaseInfo(.CaseInfo, WorksheetCaseInfoNode)

                        LoadMainPartyData(.Custodial, CustodialNode)
                        LoadMainPartyData(.NonCustodial, NonCustodialNode)
                        ' group_data is read from the worksheet element itself here. The custodial
                        ' and non-custodial parties read their own group_data under
                        ' OtherDependant.
                        LoadGroupData(.CustNonCustGrp, childSupportWorksheetListNode, "group_data")
                        LoadSole(.Sole, SoleNode)
                        LoadShare(.Share, ShareNode)
                        LoadComments(.Comments, CommentsRebutalNode)
                    End With
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' The four attributes are required once worksheetCaseInfo exists. The two counts are optional
    ''' attributes, and the other-household income is an optional child element.
    ''' </summary>
    Private Sub LoadWorksheetCaseInfo(ByVal caseInfoBO As WorkSheetCaseInfo, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With caseInfoBO
            .AutomaticAdjust = node.Attributes.GetNamedItem("auto_adjust").Value
            .IsDefault = node.Attributes.GetNamedItem("Default").Value
            .CustodialParentIs = node.Attributes.GetNamedItem("Custodial_Parent_Is").Value
            .Notes = node.Attributes.GetNamedItem("notes").Value
            LoadCISNumericAmount(.NumOfOverNights_Total, node, "numOvernight_Total")
            LoadCISNumericAmount(.NumOfPPR_Persons, node, "num_ppr_Household")
            LoadCISCalcAmount(.NetIncomeOfOthers, node, "net_income_other_household_members")
        End With
    End Sub


    ''' <summary>
    ''' Reads the overnight counts from a named child element. All five attributes are required once
    ''' that element exists.
    ''' </summary>
    Private Sub LoadOvernightData(ByVal OvernightBO As OvernightCalculator, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim OvernightNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If OvernightNode Is Nothing Then Exit Sub
        With OvernightBO
            .WeeklyOvernights = OvernightNode.Attributes.GetNamedItem("weeklyOvernights").Value
            .BiWeeklyOvernights = OvernightNode.Attributes.GetNamedItem("biWeeklyOvernights").Value
            .MonthlyOvernights = OvernightNode.Attributes.GetNamedItem("monthlyOvernights").Value
            .AddAnnualOvernights = OvernightNode.Attributes.GetNamedItem("addAnnualOvernights").Value
            .Notes = OvernightNode.Attributes.GetNamedItem("notes").Value

        End With

    End Sub

    '''<summary>
    ''' Loads Worksheets, section "Main" and "Other".
    '''</summary>
    Protected Overridable Sub LoadMainPartyData(ByVal BO As MainParty, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        Dim OtherNode As XmlNode = node.SelectSingleNode("OtherDependant")
        Dim HCWithODDDNode As XmlNode = node.SelectSingleNode("HealthCareWithODD")

        ' Both counts are attributes of the party element itself. LoadCISNumericAmount skips an
        ' absent attribute and leaves the old value.
        LoadCISNumericAmount(BO.NumOfOverNights, node, "num_overnight")
        LoadCISNumericAmount(BO.NumOfChildrenInCCWithODD, node, "num_children_in_cc_With_ODD")
        LoadPartyInfo(BO, node)
        LoadPartyInfo(BO.OtherDependent, OtherNode)
        ' LoadFirstMidAndLastName and LoadGroupData return on a Nothing OtherNode, so a party
        ' without OtherDependant keeps those values.
        LoadFirstMidAndLastName(BO.OtherDependent.OtherParentName, OtherNode, "other_parent_name")
        LoadGroupData(BO.OtherDependent.Group, OtherNode, "group_data")
        LoadCISCalcAmount(BO.ChildCareCostWithODD, node, "ChildCareWithODD")
        LoadHealthCare(BO.HealthCareWithODD, HCWithODDDNode)
        ' The child element name ends with an underscore and must appear exactly so in the file.
        LoadOvernightData(BO.Overnight, node, "overnight_")

    End Sub

    ''' <summary>
    ''' Worksheet party data lives in a party_data child. It has three required attributes, an
    ''' optional allowance count and six optional groups.
    ''' </summary>
    Private Sub LoadPartyInfo(ByVal BO As Party, ByVal parentNode As XmlNode)
        If parentNode Is Nothing Then Exit Sub
        Dim partydataNode As XmlNode = parentNode.SelectSingleNode("party_data")
        If partydataNode Is Nothing Then Exit Sub
        Dim TaxableIncomeNode As XmlNode = partydataNode.SelectSingleNode("taxable_income")
        Dim NonTaxableIncNode As XmlNode = partydataNode.SelectSingleNode("non_taxable_income")
        Dim GoosTaxNode As XmlNode = partydataNode.SelectSingleNode("gross_taxable_adjustments")
        Dim AGINode As XmlNode = partydataNode.SelectSingleNode("adjusted_gross_income")
        Dim ChildCareNode As XmlNode = partydataNode.SelectSingleNode("child_care")

        Dim HCNode As XmlNode = partydataNode.SelectSingleNode("health_care")

        With BO
            .TaxMethod = partydataNode.Attributes.GetNamedItem("tax_method").Value
            .AutoCalcAllowence = partydataNode.Attributes.GetNamedItem("auto_calc").Value
            .MaritalFilingStatus = partydataNode.Attributes.GetNamedItem("marital_filing").Value
            LoadCISNumericAmount(.NumOfWitholdingAllowances, partydataNode, "num_of_witholding_allowances")
            LoadTaxableIncome(.TaxableIncome, TaxableIncomeNode)
            LoadNonTaxableIncome(.NonTaxableIncome, NonTaxableIncNode)
            LoadGrossTaxableAdjustments(.GrossTaxableAdjustment, GoosTaxNode)
            LoadAGIAdjustment(.AGIAdjustment, AGINode)
            ' Alimony received is a calculation element directly under party_data, unlike the
            ' other income groups, which have their own containers.
            LoadCISCalcAmount(.AlimonyRecd, partydataNode, "alimony_received")
            LoadChildCare(.ChildCareMain, ChildCareNode)
            LoadHealthCare(.HealthCareMain, HCNode)
        End With

    End Sub

    ''' <summary>
    ''' Reads two optional calculation elements for the adjustments group.
    ''' </summary>
    Private Sub LoadGrossTaxableAdjustments(ByVal BO As GrossTaxableAdjustments, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With BO
            LoadCISCalcAmount(.MandatoryRetContributions, node, "mandatory_ret_contributions")
            LoadCISCalcAmount(.AlimonyPaid, node, "alimony_paid")
        End With
    End Sub

    ''' <summary>
    ''' Reads three optional calculation elements for the AGI adjustments group.
    ''' </summary>
    Private Sub LoadAGIAdjustment(ByVal BO As AGIAdjustments, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With BO
            LoadCISCalcAmount(.IncometaxWithheld, node, "incometax_withheld")
            LoadCISCalcAmount(.PriorChildSupportOrders, node, "prior_child_support_orders")
            LoadCISCalcAmount(.MandatoryUnionDues, node, "mandatory_union_dues")
        End With
    End Sub

    ''' <summary>
    ''' Passes the fica, federalTax and njTax children to their loaders, and each is optional. The
    ''' nested Nothing checks match what those loaders already do.
    ''' </summary>
    Private Sub LoadTaxableIncome(ByVal TaxableIncomeBO As TaxableIncome, ByVal TaxableIncomeNode As XmlNode)
        If TaxableIncomeNode Is Nothing Then Exit Sub
        Dim FicaNode As XmlNode = TaxableIncomeNode.SelectSingleNode("fica")
        Dim FedNode As XmlNode = TaxableIncomeNode.SelectSingleNode("federalTax")
        Dim NJTaxNode As XmlNode = TaxableIncomeNode.SelectSingleNode("njTax")

        If Not FicaNode Is Nothing Then
            LoadFicaIncome(TaxableIncomeBO.FicaIncome, FicaNode)
        End If
        If Not FedNode Is Nothing Then
            LoadFedIncome(TaxableIncomeBO.FedIncome, FedNode)
        End If
        If Not NJTaxNode Is Nothing Then
            LoadStateIncome(TaxableIncomeBO.StateIncome, NJTaxNode)
        End If
    End Sub

    ''' <summary>
    ''' Five optional calculation elements, each read through LoadCISCalcAmount.
    ''' </summary>
    Private Sub LoadFicaIncome(ByVal FicaIncome As FicaIncome, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With FicaIncome
            LoadCISCalcAmount(.Salaries, node, "salaries")
            LoadCISCalcAmount(.Business, node, "business")
            LoadCISCalcAmount(.Overtime, node, "overtime_parttimepay")

            LoadCISCalcAmount(.Bonuses, node, "bonuses_royalties")
            LoadCISCalcAmount(.ImputedIncome, node, "imputed_income")
        End With
    End Sub

    ''' <summary>
    ''' Sixteen optional calculation elements, each read through LoadCISCalcAmount.
    ''' </summary>
    Private Sub LoadStateIncome(ByVal StateIncome As StateIncome, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With StateIncome
            LoadCISCalcAmount(.GainsFromProperty, node, "property_gains")
            LoadCISCalcAmount(.Interests, node, "interests_and_divedends")
            LoadCISCalcAmount(.Rents, node, "rents")
            LoadCISCalcAmount(.Annuities, node, "trust_annuities")
            LoadCISCalcAmount(.LifeInsurance, node, "life_ins_contracts")
            LoadCISCalcAmount(.RetirementPlan, node, "retirement_plan_distributions")
            LoadCISCalcAmount(.PersonalInjury, node, "personal_injury")
            LoadCISCalcAmount(.InterestInDecedentsTrust, node, "decedent_estate_interest")
            LoadCISCalcAmount(.DisabilityGrants, node, "disability_grants")

            LoadCISCalcAmount(.ProfitSharingPlans, node, "profit_sharing")
            LoadCISCalcAmount(.GamblingWinnings, node, "gambling_winnings")
            LoadCISCalcAmount(.TradeCapitalAssets, node, "capital_assets")
            LoadCISCalcAmount(.TaxCredits, node, "tax_credit_rebates")
            LoadCISCalcAmount(.UnreportedCashPayments, node, "cash_payment")
            LoadCISCalcAmount(.InKindBenefits, node, "in_kind_benefits")
            LoadCISCalcAmount(.AllOtherTaxableIncome, node, "all_other_income")

        End With

    End Sub

    ''' <summary>
    ''' Six optional calculation elements, each read through LoadCISCalcAmount.
    ''' </summary>
    Private Sub LoadFedIncome(ByVal FedIncome As FedIncome, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With FedIncome
            LoadCISCalcAmount(.SocialSecRetirement, node, "social_security_retirement")
            LoadCISCalcAmount(.SocialSecDisability, node, "social_security_disability")
            LoadCISCalcAmount(.RailroadBenefits, node, "railroad_ret_benefits")
            LoadCISCalcAmount(.UnEmploymentComp, node, "unemployment_comp")

            LoadCISCalcAmount(.WorkersComp, node, "workers_comp")
            LoadCISCalcAmount(.AllOtherNonTaxableIncome, node, "all_other_non_taxable_income")
        End With
    End Sub


    ''' <summary>
    ''' Sixteen optional calculation elements. Several element names repeat ones used under other
    ''' groups, but each is looked up only under this node.
    ''' </summary>
    Private Sub LoadNonTaxableIncome(ByVal NonTaxableIncome As NonTaxableIncome, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub

        With NonTaxableIncome
            LoadCISCalcAmount(.Accident_HealthInsProceeds, node, "accident_healthins_proceeds")
            LoadCISCalcAmount(.BlackLungBenefits, node, "black_lung_benefits")
            LoadCISCalcAmount(.ChildSupPayments, node, "child_support_payments")
            LoadCISCalcAmount(.FedEmpComp, node, "fed_emp_comp")
            LoadCISCalcAmount(.InterestOnObligation, node, "interest_on_obligation")
            LoadCISCalcAmount(.ScholarshipGrants, node, "scholarship_grants")
            LoadCISCalcAmount(.VeteransBenefits, node, "veterans_benefits")
            LoadCISCalcAmount(.WorkersBenefits, node, "workers_comp")
            LoadCISCalcAmount(.LifeInsProceeds, node, "life_ins_proceeds")
            LoadCISCalcAmount(.IncomeTaxCredits, node, "incometax_credits")
            LoadCISCalcAmount(.CasualtyInsurance, node, "casualty_insurance")
            LoadCISCalcAmount(.RetirementPlan, node, "retirement_plan_distributions")
            LoadCISCalcAmount(.PersonalInjury, node, "personal_injury")
            LoadCISCalcAmount(.DisabilityGrants, node, "disability_grants")
            LoadCISCalcAmount(.TaxfreeBondsEarnings, node, "taxfree_bonds_earnings")
            LoadCISCalcAmount(.AllOtherNonTaxableIncome, node, "all_other_non_taxable_income")
        End With
    End Sub


    'childSupportWorksheets
    Private Sub LoadComments(ByVal CommentsBO As CommentsAndRebuttal, ByVal node As XmlNode)
        ' child_support_guide_award is read as an attribute of this element, not as a child
        ' element. The other four attributes are required.
        If node Is Nothing Then Exit Sub

        With CommentsBO
            .ChildSupportOrderFlag = node.Attributes.GetNamedItem("child_support_order_flag").Value
            .ChildSupportGuideReason = node.Attributes.GetNamedItem("child_support_guide_reason").Value
            LoadCISNumericAmount(.ChildSupportGuideAward, node, "child_support_guide_award")
            .CourtApprovedExp = node.Attributes.GetNamedItem("court_approved_exp").Value
            .AutoInsertOver12NotesFlag = node.Attributes.GetNamedItem("child_support_auto_ins_over12_flag").Value

        End With

    End Sub

    ''' <summary>
    ''' num_children is an optional attribute count, while the five costs are optional child
    ''' elements with full calculation data.
    ''' </summary>
    Private Sub LoadChildCare(ByVal BO As ChildCare, ByVal node As XmlNode)

        If node Is Nothing Then Exit Sub

        With BO
            LoadCISNumericAmount(.NumOfChildrenInChildCare, node, "num_children")
            LoadCISCalcAmount(.MovingExpense, node, "moving_Expense")
            LoadCISCalcAmount(.IRAContributions, node, "ira_contributions")
            LoadCISCalcAmount(.Penalty, node, "penalty")
            LoadCISCalcAmount(.SelfEmpInsCost, node, "self_emp_health_ins_cost")
            LoadCISCalcAmount(.ChildCareCost, node, "child_care_cost")

        End With
    End Sub


    ''' <summary>
    ''' Four optional calculation elements, each read through LoadCISCalcAmount.
    ''' </summary>
    Private Sub LoadHealthCare(ByVal BO As HealthCare, ByVal node As XmlNode)

        If node Is Nothing Then Exit Sub

        With BO
            LoadCISCalcAmount(.ChildsShareInsPremium, node, "num_children")
            LoadCISCalcAmount(.UnreimbursedHealthCareExp, node, "gross_taxable")
            LoadCISCalcAmount(.CourtApprovedExp, node, "moving_Expense")
            LoadCISCalcAmount(.GovernmentBenefits, node, "self_employment_tax")

        End With
    End Sub

    ''' <summary>
    ''' Only the notes attribute is read, and it is required once sole_only exists.
    ''' </summary>
    Private Sub LoadSole(ByVal BO As Sole, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With BO
            .Notes = node.Attributes.GetNamedItem("notes").Value
        End With

    End Sub

    ''' <summary>
    ''' Only the notes attribute is read, and it is required once shared_only exists.
    ''' </summary>
    Private Sub LoadShare(ByVal BO As Share, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With BO
            .Notes = node.Attributes.GetNamedItem("notes").Value
        End With
    End Sub

    ''' <summary>
    ''' The two counts are optional attributes. non_taxable_desc is required once the group element
    ''' exists.
    ''' </summary>
    Private Sub LoadGroupData(ByVal BO As GrpParty, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim GrpPDataNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If GrpPDataNode Is Nothing Then Exit Sub


        With BO
            LoadCISNumericAmount(.NumOfChildren, GrpPDataNode, "num_children")
            LoadCISNumericAmount(.ChildrenOver12, GrpPDataNode, "numOfChildrenOver12")

            .NonIncomeDescription = GrpPDataNode.Attributes.GetNamedItem("non_taxable_desc").Value

        End With


    End Sub


    ''' <summary>
    ''' Unlike the other loaders, this looks directly under /valdalor, not under cis, and passes the
    ''' XmlNode itself to OtherTemplates.DataNode instead of reading attributes here.
    ''' </summary>
    Protected Overridable Sub LoadCISOtherTemplatesData()
        Dim CISOtherTemplatesNode As XmlNode = Nothing
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")
        If ValdaLorNode Is Nothing Then
            Return
        End If
        CISOtherTemplatesNode = ValdaLorNode.SelectSingleNode("CISOtherTemplates")
        If Not CISOtherTemplatesNode Is Nothing Then
            CaseManager_.OtherTemplates.DataNode = CISOtherTemplatesNode
        End If
    End Sub

    ''' <summary>
    ''' Replaces the timer log with one row per child element and commits them with Update. Date is
    ''' optional; TimeSpent, UserName and Description are required.
    ''' </summary>
    Protected Overridable Sub LoadTimerData()
        Dim xmlNode As XmlNode
        Dim TimerNode As XmlNode
        Dim TimerChildCount As Integer
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        TimerNode = xmlNode.SelectSingleNode("Timer_Log")
        If TimerNode Is Nothing Then
            Return
        End If
        ' Clearing happens only when Timer_Log exists, so a file without it keeps the existing
        ' log.
        CaseManager_.TimerBO.ClearDataTable()

        TimerChildCount = TimerNode.ChildNodes.Count
        For i As Int64 = 0 To TimerChildCount - 1

            Dim row As DataRow
            row = CaseManager_.TimerBO.AddNew()
            Dim node As XmlNode = TimerNode.ChildNodes(i)
            If Not node.Attributes.GetNamedItem("Date") Is Nothing Then
                row("Date") = node.Attributes.GetNamedItem("Date").Value
            End If
            row("TimeSpent") = node.Attributes.GetNamedItem("TimeSpent").Value
            row("UserName") = node.Attributes.GetNamedItem("UserName").Value
            row("Description") = node.Attributes.GetNamedItem("Description").Value
        Next
        CaseManager_.TimerBO.Update()
    End Sub

    ''' <summary>
    ''' Public. Clears the end-note table whenever endnotes exists, even with no children, then adds
    ''' one row per child with required LinkID and Note.
    ''' </summary>
    Public Sub LoadEndNotesNode()
        Dim xmlNode As XmlNode
        Dim EndNotesNode As XmlNode
        Dim ChildCount As Integer

        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")

        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        EndNotesNode = xmlNode.SelectSingleNode("endnotes")
        If EndNotesNode Is Nothing Then
            Return
        End If

        CaseManager_.EndNotes.ClearDataTable()

        ChildCount = EndNotesNode.ChildNodes.Count
        For i As Int64 = 0 To ChildCount - 1
            Dim row As DataRow
            row = CaseManager_.EndNotes.AddNew()
            Dim node As XmlNode = EndNotesNode.ChildNodes(i)
            row("LinkID") = node.Attributes.GetNamedItem("LinkID").Value
            row("Note") = node.Attributes.GetNamedItem("Note").Value
            If EndNotesNode.Attributes.GetNamedItem("print_endnotes") IsNot Nothing Then
                CaseManager_.EndNotes.PrintEndNotes = EndNotesNode.Attributes.GetNamedItem("print_endnotes").Value
            End If
        Next

    End Sub

    ''' <summary>
    ''' amount is optional and tbd is required once the child element exists. Example: an element
    ''' with only tbd updates TBD and keeps the previous Amount.
    ''' </summary>
    Protected Sub LoadCISAmount(ByVal AmtBO As CISAmount, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim AmtNode As XmlNode = parentNode.SelectSingleNode(childNodeName)

        If AmtNode Is Nothing Then Exit Sub

        With AmtBO
            If Not AmtNode.Attributes.GetNamedItem("amount") Is Nothing Then
                .Amount = AmtNode.Attributes.GetNamedItem("amount").Value
            End If
            .TBD = AmtNode.Attributes.GetNamedItem("tbd").Value
        End With
    End Sub

    ''' <summary>
    ''' Reads a full calculation amount. amount is optional; tbd, num_of_hours and notes are
    ''' required; the eight frequency values are optional attributes; YearToDate is an optional
    ''' child element.
    ''' </summary>
    Friend Sub LoadCISCalcAmount(ByVal CalcAmtBO As CISCalcAmount, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim CalcAmtNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If CalcAmtNode Is Nothing Then Exit Sub
        With CalcAmtBO
            If Not CalcAmtNode.Attributes.GetNamedItem("amount") Is Nothing Then
                .Amount = CalcAmtNode.Attributes.GetNamedItem("amount").Value
            End If
            .TBD = CalcAmtNode.Attributes.GetNamedItem("tbd").Value
            .NumOfHours = CalcAmtNode.Attributes.GetNamedItem("num_of_hours").Value
            .Notes = CalcAmtNode.Attributes.GetNamedItem("notes").Value
            ' Each frequency is an attribute of the same element, not a child, and an absent one
            ' keeps its old value.
            LoadCISNumericAmount(.Annually, CalcAmtNode, "annually")
            LoadCISNumericAmount(.SemiAnnually, CalcAmtNode, "semiAnnually")
            LoadCISNumericAmount(.Quarterly, CalcAmtNode, "quarterly")
            LoadCISNumericAmount(.Monthly, CalcAmtNode, "monthly")
            LoadCISNumericAmount(.SemiMonthly, CalcAmtNode, "semiMonthly")
            LoadCISNumericAmount(.BiWeekly, CalcAmtNode, "biWeekly")
            LoadCISNumericAmount(.Weekly, CalcAmtNode, "weekly")
            LoadCISNumericAmount(.Hourly, CalcAmtNode, "hourly")

            ' CalcAmtNode is already known to be non-Nothing, which LoadCISCalcYTDData relies on
            ' because it does not check its node.
            LoadCISCalcYTDData(.YearToDate, CalcAmtNode)
        End With
    End Sub

    ''' <summary>
    ''' Reads the optional YearToDate child. Five of its attributes are required and amount is
    ''' optional.
    ''' </summary>
    Private Sub LoadCISCalcYTDData(ByVal YTD As CISCalcAmount.YTD, ByVal CalcAmtNode As XmlNode)
        Dim YTDNode As XmlNode = CalcAmtNode.SelectSingleNode("YearToDate")
        If Not YTDNode Is Nothing Then

            With YTD
                .PayPeriod = YTDNode.Attributes.GetNamedItem("PayPeriod").Value
                .MostRecentDate = YTDNode.Attributes.GetNamedItem("MostRecentDate").Value
                If Not YTDNode.Attributes.GetNamedItem("amount") Is Nothing Then
                    .YearToDateAmt.Amount = YTDNode.Attributes.GetNamedItem("amount").Value
                End If
                .FromDate = YTDNode.Attributes.GetNamedItem("StmtFromDate").Value
                .Override = YTDNode.Attributes.GetNamedItem("Override").Value
                .NumOfWeeks = YTDNode.Attributes.GetNamedItem("NumOfWeeks").Value
            End With
        End If
    End Sub

    Private Sub LoadCISCalcWorksheetPair(ByVal BO As CISCalcWorksheetPairAmt, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO
            LoadCISCalcAmount(.CP, tmpNode, "custodial")
            LoadCISCalcAmount(.NCP, tmpNode, "non_custodial")
            LoadCISCalcAmount(.ODD_CP, tmpNode, "odd_custodial")
            LoadCISCalcAmount(.ODD_NCP, tmpNode, "odd_non_custodial")
        End With
    End Sub

    Private Sub LoadCISCalcWS_ODD_CP_ODD_NCP(ByVal BO As CISCalcWS_ODD_CPAndODD_NCP, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO
            LoadCISCalcCPAndNCP(.WS, tmpNode, "worksheet")
            LoadCISCalcCPAndNCP(.ODD_CP, tmpNode, "odd_custodial")
            LoadCISCalcCPAndNCP(.ODD_NCP, tmpNode, "odd_non_custodial")
        End With

    End Sub

    Private Sub LoadCISCalcCPAndNCP(ByVal BO As CISCalcCPAndNCP, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO
            LoadCISCalcAmount(.Custodial, tmpNode, "custodial")
            LoadCISCalcAmount(.NonCustodial, tmpNode, "non_custodial")
        End With

    End Sub

    'Load CISNumeric Amount
    Protected Sub LoadCISNumericAmount(ByVal NumericAmtBO As CISNumericAmount, ByVal node As XmlNode, ByVal childNodeName As String)
        ' Unlike the other amount helpers, childNodeName names an attribute of node, not a child
        ' element. An absent attribute leaves Amount unchanged.
        If node Is Nothing Then Exit Sub
        With NumericAmtBO
            If Not node.Attributes.GetNamedItem(childNodeName) Is Nothing Then
                .Amount = node.Attributes.GetNamedItem(childNodeName).Value
            End If
        End With
    End Sub

    Private Sub LoadNumericWS_ODD_CP_ODD_NCPAmt(ByVal BO As NumericWS_ODD_CPAndODD_NCP, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO
            LoadNumericCP_NCPAmt(.WS, tmpNode, "worksheet")
            LoadNumericCP_NCPAmt(.ODD_CP, tmpNode, "odd_custodial")
            LoadNumericCP_NCPAmt(.ODD_NCP, tmpNode, "odd_non_custodial")
        End With
    End Sub

    Private Sub LoadNumericCP_NCPAmt(ByVal BO As NumericCP_NCPAmt, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO
            If tmpNode.Attributes.GetNamedItem("custodial") IsNot Nothing Then
                .Custodial.Amount = tmpNode.Attributes.GetNamedItem("custodial").Value
            End If

            If tmpNode.Attributes.GetNamedItem("non_custodial") IsNot Nothing Then
                .NonCustodial.Amount = tmpNode.Attributes.GetNamedItem("non_custodial").Value
            End If
        End With
    End Sub

    ''' <summary>
    ''' TXT and amountDescription are required once the child exists. The amount is a nested element
    ''' named amount, read by LoadCISAmount.
    ''' </summary>
    Private Sub LoadAmtTXTAndDesc(ByVal AmtDescBO As AmtTXTAndDesc, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With AmtDescBO
            .TXT = tmpNode.Attributes.GetNamedItem("TXT").Value
            .Description = tmpNode.Attributes.GetNamedItem("amountDescription").Value
            LoadCISAmount(.Amount, tmpNode, "amount")
        End With
    End Sub

    ''' <summary>
    ''' description, TXT and mandatory are required once the child exists, and the amount is again
    ''' an optional nested element.
    ''' </summary>
    Private Sub LoadAmtTXTDescAndMandatory(ByVal ADMBO As AmtTXTDescAndMandatory, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With ADMBO
            .AmtTxtAndDesc.Description = tmpNode.Attributes.GetNamedItem("description").Value
            .AmtTxtAndDesc.TXT = tmpNode.Attributes.GetNamedItem("TXT").Value
            .Mandatory = tmpNode.Attributes.GetNamedItem("mandatory").Value
            LoadCISAmount(.AmtTxtAndDesc.Amount, tmpNode, "amount")
        End With

    End Sub

    ''' <summary>
    ''' parentNode must not be Nothing, because SelectSingleNode is called on it directly. Each
    ''' caller passes a node it has already tested.
    ''' </summary>
    Protected Sub LoadYoursJointAndSpouseAmt(ByVal YJSBO As YoursJointAndSpouseAmt, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub

        With YJSBO
            LoadCISAmount(.Yours, tmpNode, "yours")
            LoadCISAmount(.Joint, tmpNode, "joint")
            LoadCISAmount(.Spouse, tmpNode, "spouse")
        End With

    End Sub

    ''' <summary>
    ''' Same precondition as LoadYoursJointAndSpouseAmt, with no joint part.
    ''' </summary>
    Private Sub LoadYoursAndSpouseAmt(ByVal YSBO As YoursAndSpouseAmt, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub

        With YSBO
            LoadCISAmount(.Yours, tmpNode, "yours")
            LoadCISAmount(.Spouse, tmpNode, "spouse")
        End With
    End Sub

    ''' <summary>
    ''' Fills two separate CISAmount objects from one element's yours and spouse children.
    ''' parentNode must not be Nothing.
    ''' </summary>
    Protected Sub LoadW2YoursAndSpouseAmt(ByVal YourCISAmount As CISAmount, ByVal SpouseCISAmount As CISAmount, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub

        LoadCISAmount(YourCISAmount, tmpNode, "yours")

        LoadCISAmount(SpouseCISAmount, tmpNode, "spouse")

    End Sub

    ''' <summary>
    ''' parentNode must not be Nothing. comments is required even when both the current and joint
    ''' amount elements are missing.
    ''' </summary>
    Private Sub LoadCommentsCurAndJointAmt(ByVal BO As CommentsCurAndJointLifeStyle, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO

            LoadCISAmounttoCalculate(.Current, tmpNode, "currentLifeStyle")
            LoadCISAmounttoCalculate(.Joint, tmpNode, "jointLifestyle")
            .Comments = tmpNode.Attributes.GetNamedItem("comments").Value
        End With
    End Sub

    ''' <summary>
    ''' Only amount and tbd are read, even though the target is a CISCalcAmount. Its frequency
    ''' values and year-to-date data stay as they were.
    ''' </summary>
    Private Sub LoadCISAmounttoCalculate(ByVal AmtBO As CISCalcAmount, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub

        With AmtBO
            If Not tmpNode.Attributes.GetNamedItem("amount") Is Nothing Then
                .Amount = tmpNode.Attributes.GetNamedItem("amount").Value
            End If
            .TBD = tmpNode.Attributes.GetNamedItem("tbd").Value
        End With
    End Sub

    ''' <summary>
    ''' parentNode must not be Nothing. Each of the three checks is an optional child element.
    ''' </summary>
    Private Sub LoadChk1Chk2AndChk3Amt(ByVal BO As Chk1Chk2AndChk3, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO
            LoadCISAmount(.Check1, tmpNode, "check1")

            LoadCISAmount(.Check2, tmpNode, "check2")

            LoadCISAmount(.Check3, tmpNode, "check3")
        End With
    End Sub

    ''' <summary>
    ''' yes and no are separate attributes, both required once the child element exists, so a file
    ''' records each answer on its own.
    ''' </summary>
    Friend Sub LoadYesNo(ByVal YesNoBO As YesNo, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With YesNoBO
            .Yes = tmpNode.Attributes.GetNamedItem("yes").Value
            .No = tmpNode.Attributes.GetNamedItem("no").Value
        End With
    End Sub

    ''' <summary>
    ''' Same as LoadYesNo, plus a required description attribute.
    ''' </summary>
    Private Sub LoadYesNoAndDesc(ByVal YesNoDescBO As YesNoAndDesc, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With YesNoDescBO
            .YesNo.Yes = tmpNode.Attributes.GetNamedItem("yes").Value
            .YesNo.No = tmpNode.Attributes.GetNamedItem("no").Value
            .Description = tmpNode.Attributes.GetNamedItem("description").Value
        End With
    End Sub

    ''' <summary>
    ''' All three name attributes are required once the child element exists.
    ''' </summary>
    Private Sub LoadFirstMidAndLastName(ByVal BO As FirstMidAndLastName, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO
            BO.FirstName = tmpNode.Attributes.GetNamedItem("FirstName").Value
            BO.MiddleName = tmpNode.Attributes.GetNamedItem("MiddleName").Value
            BO.LastName = tmpNode.Attributes.GetNamedItem("LastName").Value
        End With
    End Sub

    Private Sub LoadAddress(ByVal BO As Address, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO
            BO.Address1 = tmpNode.Attributes.GetNamedItem("address1").Value
            BO.Address2 = tmpNode.Attributes.GetNamedItem("address2").Value
            BO.City = tmpNode.Attributes.GetNamedItem("city").Value
            BO.State = tmpNode.Attributes.GetNamedItem("state").Value
            BO.Zip = tmpNode.Attributes.GetNamedItem("zip").Value
        End With

    End Sub

    ''' <summary>
    ''' name, policyNum and groupNum are required once the provider element exists.
    ''' </summary>
    Friend Sub LoadProviderInfo(ByVal BO As ProviderInfo, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim tmpNode As XmlNode = parentNode.SelectSingleNode(childNodeName)
        If tmpNode Is Nothing Then Exit Sub
        With BO
            BO.Name = tmpNode.Attributes.GetNamedItem("name").Value
            BO.PolicyNum = tmpNode.Attributes.GetNamedItem("policyNum").Value
            BO.GroupNum = tmpNode.Attributes.GetNamedItem("groupNum").Value
        End With

    End Sub

    '''''''''''''''''''''' Document   ''''''''''''''''''''''''''''

    '''<summary>
    '''  Checks for DocumentList(Word File) Node in XmlDocument, if exists then loads each document
    '''</summary>
    Protected Overridable Sub LoadDocuments()
        Dim WordDocDataNode As XmlNode = Nothing
        Dim xmlNode As XmlNode = Nothing
        Dim WordDocControlDescListNode As XmlNode = Nothing
        Dim ValdaLorNode As XmlNode = xmlDoc_.SelectSingleNode("/valdalor")
        If ValdaLorNode Is Nothing Then
            Return
        End If
        xmlNode = ValdaLorNode.SelectSingleNode("cis")
        If xmlNode Is Nothing Then
            Return
        End If
        WordDocDataNode = xmlNode.SelectSingleNode("Documents")
        If WordDocDataNode Is Nothing Then 'if node is not there just return
            Return
        End If


        Dim WordDocumentNode As XmlNode = Nothing
        Dim WordDocumentBO As Document = Nothing
        Dim DocNodesCount As Integer = WordDocDataNode.ChildNodes.Count
        Dim strRTFString As String = ""
        For i As Integer = 0 To DocNodesCount - 1
            ' Each child is assumed to be an element carrying the four Doc attributes. Documents
            ' are appended, and the list is not cleared first.
            WordDocumentNode = WordDocDataNode.ChildNodes.Item(i)

            Dim NodeAttributes As XmlAttributeCollection = WordDocumentNode.Attributes
            ' The subclass extracts the document body before the Document object is built, so it
            ' receives the whole element, including any child content.
            strRTFString = Me.GetDocumentRTFString(WordDocumentNode)
            ' DocID must be text in GUID format. New Guid throws FormatException otherwise, which
            ' ends the loop after the earlier documents were already added.
            Dim guidid As New System.Guid(NodeAttributes.GetNamedItem("DocID").Value.ToString())
            WordDocumentBO = New Document(guidid, _
                                      NodeAttributes.GetNamedItem("DocName").Value.ToString(), _
                                      NodeAttributes.GetNamedItem("DocShowPath").Value.ToString(), _
                                      NodeAttributes.GetNamedItem("DocFullPath").Value.ToString(), _
                                      strRTFString)
            NodeAttributes = Nothing
            CaseManager_.Documents.AddDocument(WordDocumentBO)
        Next

    End Sub

    ''' <summary>
    ''' Returns the attribute text, or an empty string when the node or the attribute is missing, so
    ''' callers can treat optional attributes the same way. The declared type is Object, but the
    ''' value returned is always a String.
    ''' </summary>
    Friend Function GetAttributeValue(ByVal Node As XmlNode, ByVal AttName As String) As Object
        Dim AttString As String = ""

        Try

            If Not Node Is Nothing Then
                If Not Node.Attributes.GetNamedItem(AttName) Is Nothing Then

                    AttString = Node.Attributes.GetNamedItem(AttName).Value
                End If

            End If
        Catch ex As Exception
            Throw
        End Try

        Return AttString

    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Useful Functions (Utilities)
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    ''' <summary>
    '''  Returns string in correct phone number format
    '''</summary>
    Friend Function GetFormattedPhoneString(ByVal Value As String) As String
        'number of digits in the phone number, omitting any special characters
        Dim Digits As Integer
        ' Collects digits left to right, keeping the first ten. Example: "(212) 555-0100 ext 7"
        ' keeps 2125550100, drops the 7, and becomes "(212) 555-0100".
        Dim counter As Integer
        Dim strTmp As String = ""
        Dim StrChar(0) As Char
        ' Blank or whitespace-only input returns an empty string at once. Nothing would throw at
        ' Trim, so callers must pass a string.
        If Value.Trim.Length = 0 Then Return strTmp
        StrChar = Value.ToCharArray()
        Digits = 0
        counter = 0
        For counter = 0 To StrChar.Length - 1
            If IsNumeric(StrChar(counter)) And Digits < MAX_PHONE_LENGTH Then
                strTmp = strTmp & StrChar(counter)
                Digits = Digits + 1
            End If
        Next
        ' Fewer than ten digits gives an empty result rather than a partial number. Example:
        ' "555-0100" has seven digits and returns "".
        If strTmp.Length <> MAX_PHONE_LENGTH Then strTmp = ""
        If strTmp.Trim.Length > 0 Then
            Dim Phone As Long = CLng(strTmp)
            strTmp = Format(Phone, "(###) ###-####")
        End If
        Return strTmp
    End Function

    ''' <summary>
    ''' Keeps the first nine digits and formats them only when exactly nine were found. Example:
    ''' "012.34.5678" becomes "012-34-5678", because the 0 placeholders keep the leading zero that
    ''' CLng dropped.
    ''' </summary>
    Friend Function GetFormattedSSNString(ByVal Value As String) As String
        'number of digits in the SSN, omitting any special characters
        Dim Digits As Integer
        Dim counter As Integer
        Dim strTmp As String = ""
        Dim StrChar(0) As Char
        ' Blank input returns an empty string at once. GetAttributeValue never returns Nothing, so
        ' the call in LoadChildren is always safe at Trim.
        If Value.Trim.Length = 0 Then Return strTmp
        StrChar = Value.ToCharArray()
        Digits = 0
        counter = 0
        For counter = 0 To StrChar.Length - 1
            If IsNumeric(StrChar(counter)) And Digits < MAX_SSN_LENGTH Then
                strTmp = strTmp & StrChar(counter)
                Digits = Digits + 1
            End If
        Next
        If strTmp.Length <> MAX_SSN_LENGTH Then strTmp = ""
        If strTmp.Trim.Length > 0 Then
            Dim SSN As Long = CLng(strTmp)
            strTmp = Format(SSN, "000-00-0000")
        End If
        Return strTmp
    End Function

    ''' <summary>
    ''' Returns up to the first nine digits, with no length check and no formatting. Example:
    ''' "12345-6789" gives "123456789", and "1234" gives "1234".
    ''' </summary>
    Friend Function GetRawZipCodeString(ByVal Value As String)
        'number of digits in the zip code, omitting any special characters
        Dim Digits As Integer
        Dim counter As Integer
        Dim strTmp As String = ""
        Dim StrChar(0) As Char
        If Value.Trim.Length = 0 Then Return strTmp
        StrChar = Value.ToCharArray()
        Digits = 0
        counter = 0
        For counter = 0 To StrChar.Length - 1
            If IsNumeric(StrChar(counter)) And Digits < MAX_SSN_LENGTH Then
                strTmp = strTmp & StrChar(counter)
                Digits = Digits + 1
            End If
        Next
        Return strTmp
    End Function

    ''' <summary>
    ''' Each subclass decides how a Documents child element stores its body text. LoadDocuments
    ''' calls this once per element, before the DocID attribute is parsed.
    ''' </summary>
    Friend MustOverride Function GetDocumentRTFString(ByVal DocNode As XmlNode) As String

End Class
