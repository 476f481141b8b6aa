Imports System.Xml
Imports System.Text
Imports ElbeZa.HUD.BO.grpGFE

''' <summary>
''' Base for reading one saved file into the case held by CaseManager. Each loader starts from
''' the valdalor root and its HUD child. LoadMainNode, LoadLedger, LoadTaxProration,
''' LoadStateCharges, LoadV500StateCharges, Load1099s and LoadReleaseTrack stop quietly when HUD
''' is absent; the rest need it. Attributes are read with GetNamedItem(...).Value, so a missing
''' attribute throws NullReferenceException and leaves fields set before it in place.
''' </summary>
Public MustInherit Class BaseHudRefFile

    'This is an abstract class that defines basic function that most common for
    'importing RefX files with Hud info.
    Private CaseManager_ As CaseManager

    ''' <summary>
    ''' Holds the parsed file for the whole life of the reader. Every loader starts again from the
    ''' valdalor root instead of sharing a cursor, so loaders can run in any order and repeat
    ''' without affecting each other. No loader in this class changes the document, so repeated runs
    ''' see the same nodes.
    ''' </summary>
    Private xmlDoc_ As XmlDocument


    ''' <summary>
    ''' Only stores the case and parses the file. No data reaches the case until a subclass's Load
    ''' calls the loaders. Every loader writes through CaseManager_.PurchaseBO, so a Nothing manager
    ''' is not caught here but fails at the first loader that touches it.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager, ByVal FileName As String)
        CaseManager_ = CManager

        ' Each reader builds its own document, so two readers on different files never share
        ' nodes. Two readers on the same case manager still write into one PurchaseBO, and the
        ' later one wins on any field both set.
        xmlDoc_ = New XmlDocument()
        ' With no resolver, Load does not fetch external DTDs or entity references, so loading
        ' the file never touches other files or the network.
        xmlDoc_.XmlResolver = Nothing
        ' FileName must not be Nothing. An empty name leaves the document empty, and every
        ' loader then needs content placed in XmlDoc first, because each one starts from the
        ' valdalor root.
        If FileName.Length > 0 Then
            ' Load throws for a missing file or malformed XML, and that exception escapes the
            ' constructor.
            xmlDoc_.Load(FileName.Trim) 'can throw exceptions.
        End If

    End Sub

    ''' <summary>
    ''' Entry point. Each subclass chooses which loaders to run and in what order.
    ''' </summary>
    Friend MustOverride Sub Load()

    ''' <summary>
    ''' Called once per GFE row with that row's node and its already-parsed tolerance type.
    ''' </summary>
    Friend MustOverride Function GetToleranceCategory(ByVal GFERowNode As Xml.XmlNode, ByVal toleranceType As grpGFE.ToleranceType) As grpGFE.GfeTolCategoryType
    ''' <summary>
    ''' Called once per Documents child. The text it returns becomes the document body.
    ''' </summary>
    Friend MustOverride Function GetDocumentRTFString(ByVal DocNode As XmlNode) As String

    ''' <summary>
    ''' The same document loaded in the constructor, so subclasses can read nodes that the base
    ''' does not handle.
    ''' </summary>
    Protected ReadOnly Property XmlDoc() As XmlDocument
        Get
            Return xmlDoc_
        End Get
    End Property

    ''' <summary>
    ''' Subclasses read the same CaseManager the base loaders write into. Values a subclass sets and
    ''' values the base loaders set therefore land in one purchase object, and call order decides
    ''' which value is kept.
    ''' </summary>
    Protected ReadOnly Property Manager() As CaseManager
        Get
            Return CaseManager_
        End Get
    End Property

#Region "Load Into B.O Methods"

    ''' <summary>
    ''' Copies HUD's own attributes into the purchase object and the file version into the manager.
    ''' Only HUD is checked for Nothing. A missing valdalor root still throws at the next step,
    ''' because the HUD lookup is made on a Nothing parent.
    ''' </summary>
    Protected Overridable Sub LoadMainNode()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim DateString As String = ""


        ' A bare name in SelectSingleNode matches only a direct child of the context node. The
        ' document element must therefore be named exactly valdalor, because XPath names are
        ' case-sensitive. Every loader below repeats this lookup.
        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        ' When the root is missing, MainParentNode is Nothing and this call throws
        ' NullReferenceException. Only the HUD result is tested afterwards, so the quiet exit
        ' covers a missing HUD but not a missing root.
        HudNode = MainParentNode.SelectSingleNode("HUD")
        If Not (HudNode Is Nothing) Then
            ' The With target is PurchaseBO, but the next line writes the version to the manager
            ' itself. The version is the first value set, so a file that carries versionNumber but
            ' lacks a later attribute still records its version before the exception.
            With CaseManager_.PurchaseBO
                'If versionNumber Attrib does not exist throw Error. So we can control the rule for the old versions.
                CaseManager_.FileVersion = HudNode.Attributes.GetNamedItem("versionNumber").Value
                ' CBool throws on empty text, so UnlimitedCharAllowed must always carry a
                ' value.
                .UnlimitedCharAllowed = CBool(HudNode.Attributes.GetNamedItem("UnlimitedCharAllowed").Value)
                ' Among the loaders in this class, only this line sets Seller.TIN. LoadSellerGroup
                ' and LoadV400SellerGroupData fill names, address, TaxID2 and related fields but
                ' never TIN, so the seller's TIN always comes from HUD.
                .Seller.TIN = HudNode.Attributes.GetNamedItem("e_SellerTin").Value
                ' Lot and block each have a caption and a description, held in four separate HUD
                ' attributes. All four are plain text, stored as read with no trimming, and none
                ' of them is required to be non-blank.
                .PropertyLocation.LotCaption = HudNode.Attributes.GetNamedItem("g_lot_Caption").Value
                .PropertyLocation.LotDescription = HudNode.Attributes.GetNamedItem("g_lot").Value
                .PropertyLocation.BlockCaption = HudNode.Attributes.GetNamedItem("g_Block_Caption").Value
                .PropertyLocation.BlockDescription = HudNode.Attributes.GetNamedItem("g_Block").Value
                ' The agent's TIN comes from HUD, while LoadSettlementAgentGroup fills name,
                ' address and phone from the h node. The two loaders write separate fields, so
                ' either can run first without overwriting the other.
                .SettlementAgent.TIN = HudNode.Attributes.GetNamedItem("h_AgentTin").Value

                ' The attribute itself must exist even when the date is unknown, because
                ' GetNamedItem returns Nothing for a missing attribute and reading Value from it
                ' throws. Only the text may be blank, and a blank value skips the assignment.
                DateString = HudNode.Attributes.GetNamedItem("fundingDate").Value
                ' An empty or unparsable date leaves FundingDate at its current value instead
                ' of clearing it. Every date below follows this pattern. IsDate and CDate read
                ' the text in the current culture.
                If DateString.Trim.Length > 0 Then
                    ' IsDate guards CDate, so text that does not parse in the current culture is
                    ' dropped silently. Text with month first, for example, passes under a
                    ' month-first culture and fails under a day-first one when the day is above
                    ' 12, leaving FundingDate unchanged.
                    If IsDate(DateString) Then .SettlementAgent.FundingDate = CDate(DateString)
                End If

                ' The settlement date is read independently of the funding date. One can be
                ' replaced while the other keeps its previous value, and a file may leave either
                ' blank.
                DateString = HudNode.Attributes.GetNamedItem("i_settlementDate").Value
                If DateString.Trim.Length > 0 Then
                    If IsDate(DateString) Then .SettlementAgent.SettlementDate = CDate(DateString)
                End If

                ' The place of settlement is stored as four flat HUD attributes rather than a
                ' child node. It therefore does not go through LoadPartyAddress and has no second
                ' address line.
                .SettlementAgent.SettlementPlace.Address1 = HudNode.Attributes.GetNamedItem("placeOfSettlement").Value
                .SettlementAgent.SettlementPlace.City = HudNode.Attributes.GetNamedItem("placeOfSettlementCity").Value
                .SettlementAgent.SettlementPlace.State = HudNode.Attributes.GetNamedItem("placeOfSettlementState").Value
                .SettlementAgent.SettlementPlace.Zip = HudNode.Attributes.GetNamedItem("placeOfSettlementZip").Value


            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads the file, loan and case numbers and the creator from the b child. HUD is dereferenced
    ''' before the b check, so only a missing b returns quietly and a missing HUD throws.
    ''' </summary>
    Protected Overridable Sub LoadBGroup()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("b")
        If GroupNode Is Nothing Then Exit Sub

        ' The numeric suffixes in attribute names such as fileNo_6 are part of the stored names.
        ' GetNamedItem matches the whole name exactly and case-sensitively, so the suffix cannot
        ' be dropped.
        With CaseManager_.PurchaseBO.GroupB
            ' loanOption must be numeric text, because CType to an enum converts through the
            ' number.
            .LoanType = CType(GroupNode.Attributes.GetNamedItem("loanOption").Value, Constants.LoanType)
            .FileNum = GroupNode.Attributes.GetNamedItem("fileNo_6").Value
            .LoanNum = GroupNode.Attributes.GetNamedItem("loanNo_7").Value
            .MortInsCaseNum = GroupNode.Attributes.GetNamedItem("caseNo_8").Value
            .CreatedBy = GroupNode.Attributes.GetNamedItem("createdBy").Value
        End With

    End Sub

    ''' <summary>
    ''' Reads the b-node attributes named for V400. Nothing in this class calls it; a subclass's
    ''' Load decides when to run it in addition to LoadBGroup.
    ''' </summary>
    Protected Sub LoadV400BGroupData()
        Dim GroupNode As XmlNode
        Dim HudNode As XmlNode
        Dim MainParentNode As XmlNode
        Dim DateString As String = ""

        ' This reader reaches the document through XmlDoc and the case through Manager. Both
        ' return the same objects as the fields that LoadBGroup uses, so the two readers fill one
        ' GroupB from one b node.
        MainParentNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("b")
        If GroupNode Is Nothing Then Exit Sub


        With Manager.PurchaseBO.GroupB
            ' CInt accepts numeric text and rounds a fraction to the nearest even integer. "2.5"
            ' becomes 2 and "3.5" becomes 4, and non-numeric text throws InvalidCastException
            ' before StatusID changes.
            .StatusID = CInt(GroupNode.Attributes.GetNamedItem("Status").Value)
            .FileTitle = GroupNode.Attributes.GetNamedItem("FileTitle").Value
            .TransactionType = CInt(GroupNode.Attributes.GetNamedItem("transType").Value)
            .RepresentType = CInt(GroupNode.Attributes.GetNamedItem("RepresentType").Value)

            ' The contract and contract-closing dates are optional in value but not in presence.
            ' Each attribute must exist, and blank or unparsable text leaves the earlier date in
            ' place.
            DateString = GroupNode.Attributes.GetNamedItem("ContractDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .ContractDate = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("ContCloseDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .ContCloseDate = CDate(DateString)
            End If
            ' CDbl parses in the current culture and throws on empty text, so every amount
            ' attribute here must be present and non-blank.
            .TransactionAmount = CDbl(GroupNode.Attributes.GetNamedItem("TransAmt").Value)
            .InitialAmount = CDbl(GroupNode.Attributes.GetNamedItem("InitialAmt").Value)

            DateString = GroupNode.Attributes.GetNamedItem("InitialDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .InitialDate = CDate(DateString)
            End If

            ' The second deposit amount is read as a number even when no second deposit was made.
            ' The file must therefore carry a numeric value such as "0" rather than blank text.
            .SecondDepositAmount = CDbl(GroupNode.Attributes.GetNamedItem("SecDepositAmt").Value)

            DateString = GroupNode.Attributes.GetNamedItem("SecDepositDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .SecondDepositDate = CDate(DateString)
            End If
            ' TotalDeposit is stored as the file gives it. This reader does not add InitialAmount
            ' and SecondDepositAmount to get it, so it keeps whatever total the file holds.
            .TotalDeposit = CDbl(GroupNode.Attributes.GetNamedItem("TotDepAmt").Value)

            DateString = GroupNode.Attributes.GetNamedItem("MortContDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .MortContingDate = CDate(DateString)
            End If
            ' SellerConcession is a single number, and ConcessionPctFlag only records whether that
            ' number is a percentage. Nothing here converts between a percentage and an amount.
            .SellerConcession = CDbl(GroupNode.Attributes.GetNamedItem("SellerConcession").Value)
            ' CBool accepts "True" or "False" in any letter case, and numeric text as well. "0"
            ' gives False and any other number gives True, so "1" and "-1" both set the flag.
            .IsConcessionPercentage = CBool(GroupNode.Attributes.GetNamedItem("ConcessionPctFlag").Value)

            DateString = GroupNode.Attributes.GetNamedItem("InspectionDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .InspectionDate = CDate(DateString)
            End If

            ' The preparer and notary fields are free text, copied with any surrounding spaces.
            ' PrepairerInit feeds PrepairerInitials, so the member and attribute names differ.
            .DetailDescription = GroupNode.Attributes.GetNamedItem("DetailDesc").Value
            .PreparedBy = GroupNode.Attributes.GetNamedItem("PreparedBy").Value
            .PrepairerTitle = GroupNode.Attributes.GetNamedItem("PrepairerTitle").Value
            .PrepairerInitials = GroupNode.Attributes.GetNamedItem("PrepairerInit").Value
            .NotaryName = GroupNode.Attributes.GetNamedItem("NotaryName").Value
            .NotaryTitle = GroupNode.Attributes.GetNamedItem("NotaryTitle").Value

        End With
    End Sub

    ''' <summary>
    ''' Reads the b-node attributes named for V500. It is called from subclasses only and, like
    ''' the V400 reader, exits when b is absent.
    ''' </summary>
    Protected Sub LoadV500BGroupData()
        Dim GroupNode As XmlNode
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode

        MainParentNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("b")
        If GroupNode Is Nothing Then Exit Sub


        With Manager.PurchaseBO.GroupB
            ' The balance due at closing is read as one stored amount. This reader does not derive
            ' it from the deposit or transaction amounts that LoadV400BGroupData sets.
            .BalDueAtClosing = CDbl(GroupNode.Attributes.GetNamedItem("bal_due_at_closing").Value)
            ' The escrow agent and notes are plain text. Notes on b are separate from the Notes
            ' that LoadV500MiscTextsData reads from MiscTexts.
            .EscrowAgent = GroupNode.Attributes.GetNamedItem("escrow_agent").Value
            .Notes = GroupNode.Attributes.GetNamedItem("Notes").Value

        End With
    End Sub


    ''' <summary>
    ''' Reads the borrower from d in two steps. The shared party reader fills names and address, and
    ''' then each More child becomes one row in Borrower.More. TIN, marital and entity fields are
    ''' left to LoadV400BorrowerGroupData.
    ''' </summary>
    Protected Overridable Sub LoadBorrowerGroup()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        ' d holds the borrower. HUD must exist, because it is dereferenced here, while a missing d
        ' ends the method before any borrower field changes.
        GroupNode = HudNode.SelectSingleNode("d")
        If GroupNode Is Nothing Then Exit Sub

        ' Name and address are filled first through the shared party reader. The rest of the
        ' block handles only the More list.
        LoadPartyObject(GroupNode, CaseManager_.PurchaseBO.Borrower)

        With CaseManager_.PurchaseBO.Borrower

            Dim MoreNode As XmlNode
            Dim GroupMoreNode As XmlNode
            Dim MoreDataCount As Integer
            Dim MoreRow As DataRow
            Dim c As Long

            ' More is looked up only directly under d. Extra borrower entries placed anywhere else
            ' in the file are not read into the borrower's table.
            MoreNode = GroupNode.SelectSingleNode("More")
            If Not (MoreNode Is Nothing) Then
                MoreDataCount = MoreNode.ChildNodes.Count
                ' Every child of More is treated as one row whatever its element name. Each child
                ' must be an element, because an XML comment or text child has no attributes and
                ' the read below throws.
                For c = 0 To MoreDataCount - 1
                    ' NewRow builds a row from the table's schema but does not attach it. The row
                    ' joins the table only at Rows.Add, so a missing attribute on this child adds
                    ' no partial row, while rows added for earlier children stay.
                    MoreRow = .More.DataTable.NewRow()
                    GroupMoreNode = MoreNode.ChildNodes(CInt(c))

                    MoreRow("Name1") = GroupMoreNode.Attributes.GetNamedItem("Name1").Value
                    MoreRow("Name2") = GroupMoreNode.Attributes.GetNamedItem("Name2").Value
                    MoreRow("Address1") = GroupMoreNode.Attributes.GetNamedItem("Address1").Value
                    MoreRow("Address2") = GroupMoreNode.Attributes.GetNamedItem("Address2").Value
                    MoreRow("City") = GroupMoreNode.Attributes.GetNamedItem("City").Value
                    MoreRow("State") = GroupMoreNode.Attributes.GetNamedItem("State").Value
                    MoreRow("Zip") = GroupMoreNode.Attributes.GetNamedItem("Zip").Value
                    MoreRow("Sign1") = GroupMoreNode.Attributes.GetNamedItem("Sign1").Value
                    MoreRow("Sign2") = GroupMoreNode.Attributes.GetNamedItem("Sign2").Value

                    ' More rows are appended to the existing table and left in the Added
                    ' state. Unlike LoadMoreData, this method does not call AcceptChanges.
                    .More.DataTable.Rows.Add(MoreRow)
                Next
            End If
        End With

    End Sub

    ''' <summary>
    ''' The caller supplies the node, so this method does not check it for Nothing.
    ''' </summary>
    Protected Sub LoadV400BorrowerGroupData(ByVal BorrowerNode As XmlNode)
        ' BorrowerNode comes from the caller, and nothing here looks it up or checks it. A Nothing
        ' node throws at the first attribute read.
        Dim DateString As String = ""
        Dim BorrowerBO As BO.grpBorrower
        Const xmlCompTIN As String = "TIN"

        BorrowerBO = Manager.PurchaseBO.Borrower

        With BorrowerBO
            ' The borrower's TIN is set here and nowhere else in this class. The party reader used
            ' by LoadBorrowerGroup fills only names and address.
            .TIN = BorrowerNode.Attributes.GetNamedItem(xmlCompTIN).Value
            .TaxID2 = BorrowerNode.Attributes.GetNamedItem("TaxID2").Value
            ' TaxID2Type and MaritalStatus pass through CInt and must be numeric text.
            .TaxID2Type = CInt(BorrowerNode.Attributes.GetNamedItem("TaxID2Type").Value)
            .MaritalStatus = CInt(BorrowerNode.Attributes.GetNamedItem("MaritalStatus").Value)
            ' IsEntity and EntityType are stored independently of each other. A False flag does
            ' not clear the type text, and a True flag does not require it.
            .IsEntity = CBool(BorrowerNode.Attributes.GetNamedItem("IsPartyEntity").Value)
            .EntityType = BorrowerNode.Attributes.GetNamedItem("EntityType").Value
            .SignatoryName = BorrowerNode.Attributes.GetNamedItem("SignName").Value
            .SignatoryTitle = BorrowerNode.Attributes.GetNamedItem("SignTitle").Value
            .MaidenName = BorrowerNode.Attributes.GetNamedItem("MaidenName").Value
            .WitnessName = BorrowerNode.Attributes.GetNamedItem("WitnessName").Value
            .WitnessTitle = BorrowerNode.Attributes.GetNamedItem("WitnessTitle").Value

            ' MarriageDate must exist as an attribute even for an entity borrower. Only its text
            ' may be blank, which leaves the earlier date in place.
            DateString = BorrowerNode.Attributes.GetNamedItem("MarriageDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .MarriageDate = CDate(DateString)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Reads the seller from e the same way LoadBorrowerGroup reads d. Party fields come first,
    ''' then each More child is appended to Seller.More. HUD must exist, while a missing e returns
    ''' quietly.
    ''' </summary>
    Protected Overridable Sub LoadSellerGroup()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim MoreNode As XmlNode

        MainParentNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("e")
        If GroupNode Is Nothing Then Exit Sub

        ' The party reader writes Name1, Name2 and the address. The seller's TIN comes from HUD in
        ' LoadMainNode, and the V400 fields come from LoadV400SellerGroupData.
        LoadPartyObject(GroupNode, CaseManager_.PurchaseBO.Seller)

        With CaseManager_.PurchaseBO.Seller
            Dim GroupMoreNode As XmlNode
            Dim MoreDataCount As Integer
            Dim MoreRow As DataRow
            Dim c As Long

            MoreNode = GroupNode.SelectSingleNode("More")
            If MoreNode IsNot Nothing Then
                MoreDataCount = MoreNode.ChildNodes.Count
                For c = 0 To MoreDataCount - 1
                    MoreRow = .More.DataTable.NewRow()
                    GroupMoreNode = MoreNode.ChildNodes(CInt(c))
                    MoreRow("Name1") = GroupMoreNode.Attributes.GetNamedItem("Name1").Value
                    MoreRow("Name2") = GroupMoreNode.Attributes.GetNamedItem("Name2").Value
                    MoreRow("Address1") = GroupMoreNode.Attributes.GetNamedItem("Address1").Value
                    MoreRow("Address2") = GroupMoreNode.Attributes.GetNamedItem("Address2").Value
                    MoreRow("City") = GroupMoreNode.Attributes.GetNamedItem("City").Value
                    MoreRow("State") = GroupMoreNode.Attributes.GetNamedItem("State").Value
                    MoreRow("Zip") = GroupMoreNode.Attributes.GetNamedItem("Zip").Value
                    MoreRow("Sign1") = GroupMoreNode.Attributes.GetNamedItem("Sign1").Value
                    MoreRow("Sign2") = GroupMoreNode.Attributes.GetNamedItem("Sign2").Value

                    ' As in the borrower reader, rows are appended without AcceptChanges, so they
                    ' stay in the Added state and count as pending changes on Seller.More.
                    .More.DataTable.Rows.Add(MoreRow)
                Next
            End If
        End With

    End Sub

    ''' <summary>
    ''' Fills V400 seller fields from a caller-supplied node, then the forwarding address from
    ''' its F-prefixed attributes.
    ''' </summary>
    Protected Sub LoadV400SellerGroupData(ByVal SellerNode As XmlNode)
        Dim DateString As String = ""
        Dim SellerBO As grpSeller
        Dim AddressBO As Address

        ' The seller object is fetched once and used for both blocks. The forwarding address below
        ' therefore belongs to the same seller whose fields were just set.
        SellerBO = Manager.PurchaseBO.Seller

        With SellerBO
            ' No TIN is read here, unlike the borrower's V400 reader. The seller's TIN comes only
            ' from HUD's e_SellerTin.
            .TaxID2 = SellerNode.Attributes.GetNamedItem("TaxID2").Value
            .TaxID2Type = CInt(SellerNode.Attributes.GetNamedItem("TaxID2Type").Value)
            .MaritalStatus = CInt(SellerNode.Attributes.GetNamedItem("MaritalStatus").Value)
            .IsEntity = CBool(SellerNode.Attributes.GetNamedItem("IsPartyEntity").Value)
            .EntityType = SellerNode.Attributes.GetNamedItem("EntityType").Value
            .SignatoryName = SellerNode.Attributes.GetNamedItem("SignName").Value
            .SignatoryTitle = SellerNode.Attributes.GetNamedItem("SignTitle").Value
            .MaidenName = SellerNode.Attributes.GetNamedItem("MaidenName").Value
            .WitnessName = SellerNode.Attributes.GetNamedItem("WitnessName").Value
            .WitnessTitle = SellerNode.Attributes.GetNamedItem("WitnessTitle").Value

            DateString = SellerNode.Attributes.GetNamedItem("MarriageDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .MarriageDate = CDate(DateString)
            End If
        End With


        ' ForwardingAddress is filled field by field on the existing object rather than replaced.
        ' Any Address members not listed below keep their current values.
        AddressBO = SellerBO.ForwardingAddress
        With AddressBO
            ' The forwarding address uses F-prefixed names such as FAddress1 on the seller node
            ' itself. The party address, by contrast, is read from the lower-case address1 to zip.
            .Address1 = SellerNode.Attributes.GetNamedItem("FAddress1").Value
            .Address2 = SellerNode.Attributes.GetNamedItem("FAddress2").Value
            .City = SellerNode.Attributes.GetNamedItem("FCity").Value
            .State = SellerNode.Attributes.GetNamedItem("FState").Value
            .Zip = SellerNode.Attributes.GetNamedItem("FZip").Value

        End With

    End Sub

    ''' <summary>
    ''' Fills only the lender's names and address from f. Loan number, rate, term and amounts come
    ''' from LoadV400LenderGroupData, which a subclass calls with a node of its choosing.
    ''' </summary>
    Protected Overridable Sub LoadLenderGroup()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("f")
        ' There is no check here, because LoadPartyObject returns at once when f is missing.
        ' HUD itself must exist.
        LoadPartyObject(GroupNode, CaseManager_.PurchaseBO.Lender)

    End Sub

    ''' <summary>
    ''' Reads loan terms from a node the caller supplies. Nothing checks that node, so passing
    ''' Nothing throws at the first read and changes nothing.
    ''' </summary>
    Protected Sub LoadV400LenderGroupData(ByVal LenderNode As XmlNode)
        Dim LenderBO As grpLender


        LenderBO = Manager.PurchaseBO.Lender

        With LenderBO
            ' The loan number is kept as text, while rate, years, amount and monthly payment pass
            ' through CDbl. Each of those four must be numeric text in the current culture.
            .LoanNum = LenderNode.Attributes.GetNamedItem("loanNum").Value
            .MortIntRate = CDbl(LenderNode.Attributes.GetNamedItem("MortIntRate").Value)
            ' MortYears is a Double, so a fractional term such as "15.5" is kept as 15.5 and not
            ' rounded. MonthlyAmount is stored as given and not computed from amount, rate and
            ' years.
            .MortYears = CDbl(LenderNode.Attributes.GetNamedItem("MortYears").Value)
            .MortAmount = CDbl(LenderNode.Attributes.GetNamedItem("MortAmount").Value)
            .MonthlyAmount = CDbl(LenderNode.Attributes.GetNamedItem("MonthlyAmount").Value)
            .Phrase = LenderNode.Attributes.GetNamedItem("Phrase").Value
            .CaseDataName = LenderNode.Attributes.GetNamedItem("CaseDataName").Value
        End With

    End Sub

    ''' <summary>
    ''' The second lender gets name, address, contact details and loan terms from one node.
    ''' </summary>
    Protected Overridable Sub LoadCaseLender2()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        ' case_lender_2 is optional. Unlike the first lender, its loan terms are read in this same
        ' method from this same node, so a subclass does not need a separate V400 call for it.
        GroupNode = HudNode.SelectSingleNode("case_lender_2")
        If GroupNode Is Nothing Then Exit Sub


        ' The two party readers receive the same node and write separate fields: names and address
        ' first, then TinType, phone, fax and email. Their order matters only for which fields are
        ' already set when a later read throws.
        LoadPartyObject(GroupNode, CaseManager_.PurchaseBO.CaseLender2)
        LoadPartyAddInfo(GroupNode, Manager.PurchaseBO.CaseLender2)

        With CaseManager_.PurchaseBO.CaseLender2
            .LoanNum = GroupNode.Attributes.GetNamedItem("loanNum").Value
            .MortIntRate = CDbl(GroupNode.Attributes.GetNamedItem("MortIntRate").Value)
            .MortYears = CDbl(GroupNode.Attributes.GetNamedItem("MortYears").Value)
            .MortAmount = CDbl(GroupNode.Attributes.GetNamedItem("MortAmount").Value)
            .MonthlyAmount = CDbl(GroupNode.Attributes.GetNamedItem("MonthlyAmount").Value)
            .Phrase = GroupNode.Attributes.GetNamedItem("Phrase").Value
            .CaseDataName = GroupNode.Attributes.GetNamedItem("CaseDataName").Value
        End With

    End Sub

    ''' <summary>
    ''' Returns without changes when the node is Nothing, so callers can pass a SelectSingleNode
    ''' result straight in.
    ''' </summary>
    Protected Overridable Sub LoadPartyObject(ByVal PartyNode As XmlNode, ByVal PartyBO As BO.grpParty)
        ' The early return lets callers pass a possibly missing node straight through.
        ' LoadPartyAddress makes the same check, so the address step is safe to reach on its own
        ' from LoadPropertyGroup.
        If PartyNode Is Nothing Then Exit Sub

        With PartyBO
            .Name1 = PartyNode.Attributes.GetNamedItem("name1").Value
            .Name2 = PartyNode.Attributes.GetNamedItem("name2").Value
            ' The address is filled in place on PartyBO.Address after both names. A missing
            ' address attribute therefore leaves the new names set and the address partly updated.
            LoadPartyAddress(PartyNode, .Address)
        End With

    End Sub

    ''' <summary>
    ''' Shared by LoadPartyObject and LoadPropertyGroup. The names are all lower case, and
    ''' GetNamedItem matches case exactly, so an attribute spelled Address1 would not be found here.
    ''' </summary>
    Private Sub LoadPartyAddress(ByVal PartyNode As XmlNode, ByVal AddressBO As BO.Address)
        If PartyNode Is Nothing Then Exit Sub

        With AddressBO
            .Address1 = PartyNode.Attributes.GetNamedItem("address1").Value
            .Address2 = PartyNode.Attributes.GetNamedItem("address2").Value
            .City = PartyNode.Attributes.GetNamedItem("city").Value
            .State = PartyNode.Attributes.GetNamedItem("state").Value
            .Zip = PartyNode.Attributes.GetNamedItem("zip").Value
        End With

    End Sub

    ''' <summary>
    ''' Reads tax id type and contact details. TinType must be numeric text.
    ''' </summary>
    Protected Overridable Sub LoadPartyAddInfo(ByVal PartyNode As XmlNode, ByVal PartyBO As BO.grpParty)
        If PartyNode Is Nothing Then Exit Sub

        With PartyBO
            .TinType = CInt(PartyNode.Attributes.GetNamedItem("TinType").Value)
            ' Phone, fax and email are copied as text with no format check. An empty value is
            ' stored as an empty string, not skipped.
            .Phone = PartyNode.Attributes.GetNamedItem("phone").Value
            .Fax = PartyNode.Attributes.GetNamedItem("fax").Value
            .Email = PartyNode.Attributes.GetNamedItem("email").Value
        End With
    End Sub

    Protected Overridable Sub LoadPropertyGroup()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        ' g supplies only the street address of the property. Lot and block text come from HUD in
        ' LoadMainNode, so the property location is filled by two separate loaders.
        GroupNode = HudNode.SelectSingleNode("g")

        ' A missing g node leaves the property address unchanged, because LoadPartyAddress
        ' returns on Nothing.
        LoadPartyAddress(GroupNode, CaseManager_.PurchaseBO.PropertyLocation.Address)

    End Sub

    Protected Overridable Sub LoadSettlementAgentGroup()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("h")
        ' HUD must exist, because it is dereferenced before this check. Only a missing h returns
        ' without changes.
        If GroupNode Is Nothing Then Exit Sub

        LoadPartyObject(GroupNode, CaseManager_.PurchaseBO.SettlementAgent)

        With CaseManager_.PurchaseBO.SettlementAgent
            ' Phone is read here because this group does not go through LoadPartyAddInfo.
            .Phone = GroupNode.Attributes.GetNamedItem("phone").Value
        End With

    End Sub

    Protected Overridable Sub Load100Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim Line6Node As XmlNode
        Dim Line7Node As XmlNode
        Dim Line8Node As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n100")
        If GroupNode Is Nothing Then Exit Sub

        ' These three nodes are passed to LoadDateRangeDescAmt, which does not check for Nothing.
        ' n106, n107 and n108 must therefore exist whenever n100 does.
        Line6Node = GroupNode.SelectSingleNode("n106")
        Line7Node = GroupNode.SelectSingleNode("n107")
        Line8Node = GroupNode.SelectSingleNode("n108")

        With CaseManager_.PurchaseBO.Group100
            .Line1Amount = CDbl(GroupNode.Attributes.GetNamedItem("n101").Value)
            .Line2Amount = CDbl(GroupNode.Attributes.GetNamedItem("n102").Value)
            .Line102To402 = CBool(GroupNode.Attributes.GetNamedItem("n102Option").Value)
            ' LoadDescAmt looks up n104 under GroupNode by name. A missing n104 leaves Line4
            ' unchanged instead of failing, unlike the date-range lines below.
            LoadDescAmt(.Line4, GroupNode, "n104")
            LoadDescAmt(.Line5, GroupNode, "n105")
            LoadDateRangeDescAmt(.Line6, Line6Node)
            LoadDateRangeDescAmt(.Line7, Line7Node)
            LoadDateRangeDescAmt(.Line8, Line8Node)
            LoadDescAmt(.Line9, GroupNode, "n109")
            LoadDescAmt(.Line10, GroupNode, "n110")
            LoadDescAmt(.Line11, GroupNode, "n111")
            LoadDescAmt(.Line12, GroupNode, "n112")
        End With

    End Sub

    Protected Overridable Sub Load400Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim Line3Node As XmlNode
        Dim Line6Node As XmlNode
        Dim Line7Node As XmlNode
        Dim Line8Node As XmlNode
        Dim Line9Node As XmlNode
        Dim Line10Node As XmlNode
        Dim Line11Node As XmlNode
        Dim Line12Node As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n400")
        If GroupNode Is Nothing Then Exit Sub

        Line3Node = GroupNode.SelectSingleNode("n403")
        Line6Node = GroupNode.SelectSingleNode("n406")
        Line7Node = GroupNode.SelectSingleNode("n407")
        Line8Node = GroupNode.SelectSingleNode("n408")
        Line9Node = GroupNode.SelectSingleNode("n409")
        Line10Node = GroupNode.SelectSingleNode("n410")
        Line11Node = GroupNode.SelectSingleNode("n411")
        Line12Node = GroupNode.SelectSingleNode("n412")

        With CaseManager_.PurchaseBO.Group400
            .Line2Amount = CDbl(GroupNode.Attributes.GetNamedItem("n402").Value)
            .Line3.Amount = CDbl(Line3Node.Attributes.GetNamedItem("amount").Value)
            .Line3.Description = Line3Node.Attributes.GetNamedItem("description").Value
            LoadDescAmt(.Line4, GroupNode, "n404")
            LoadDescAmt(.Line5, GroupNode, "n405")
            LoadDateRangeDescAmt(.Line6, Line6Node)
            LoadDateRangeDescAmt(.Line7, Line7Node)
            LoadDateRangeDescAmt(.Line8, Line8Node)
            LoadDescAmt(.Line9, GroupNode, "n409")
            LoadDescAmt(.Line10, GroupNode, "n410")
            LoadDescAmt(.Line11, GroupNode, "n411")
            LoadDescAmt(.Line12, GroupNode, "n412")


        End With
    End Sub

    Protected Overridable Sub Load200Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim Line3Node As XmlNode
        Dim Line4Node As XmlNode
        Dim Line5Node As XmlNode
        Dim Line6Node As XmlNode
        Dim Line7Node As XmlNode
        Dim Line8Node As XmlNode
        Dim Line9Node As XmlNode
        Dim Line10Node As XmlNode
        Dim Line11Node As XmlNode
        Dim Line12Node As XmlNode

        Dim MoreNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n200")
        If GroupNode Is Nothing Then Exit Sub

        Line3Node = GroupNode.SelectSingleNode("n203")
        Line4Node = GroupNode.SelectSingleNode("n204")
        Line5Node = GroupNode.SelectSingleNode("n205")
        Line6Node = GroupNode.SelectSingleNode("n206")
        Line7Node = GroupNode.SelectSingleNode("n207")
        Line8Node = GroupNode.SelectSingleNode("n208")
        Line9Node = GroupNode.SelectSingleNode("n209")
        Line10Node = GroupNode.SelectSingleNode("n210")
        Line11Node = GroupNode.SelectSingleNode("n211")
        Line12Node = GroupNode.SelectSingleNode("n212")

        With CaseManager_.PurchaseBO.Group200
            .Line2Amount = CDbl(GroupNode.Attributes.GetNamedItem("n202").Value)
            ' n203 is read here as an attribute of n200, not from the n203 child node.
            .Line3Amount = CDbl(GroupNode.Attributes.GetNamedItem("n203").Value)
            .Line203To503 = CBool(GroupNode.Attributes.GetNamedItem("n203Option").Value)
            .AmountToSeller = CDbl(GroupNode.Attributes.GetNamedItem("nAmtTo501").Value)
            .Retained701Amount = CDbl(GroupNode.Attributes.GetNamedItem("nAmtTo701").Value)
            .Retained702Amount = CDbl(GroupNode.Attributes.GetNamedItem("nAmtTo702").Value)
            .Retained704Amount = CDbl(GroupNode.Attributes.GetNamedItem("nAmtTo704").Value)
            .AmountToTrust = CDbl(GroupNode.Attributes.GetNamedItem("nAmtToTrust").Value)

            .Line4.Amount = CDbl(Line4Node.Attributes.GetNamedItem("amount").Value)
            .Line4.Description = Line4Node.Attributes.GetNamedItem("description").Value
            .Line4Payee = Line4Node.Attributes.GetNamedItem("payor").Value
            .Line5.Amount = CDbl(Line5Node.Attributes.GetNamedItem("amount").Value)
            .Line5.Description = Line5Node.Attributes.GetNamedItem("description").Value
            .Line5Payee = Line5Node.Attributes.GetNamedItem("payor").Value
            .Line6.Amount = CDbl(Line6Node.Attributes.GetNamedItem("amount").Value)
            .Line6.Description = Line6Node.Attributes.GetNamedItem("description").Value
            .Line6Net = CBool(Line6Node.Attributes.GetNamedItem("net").Value)
            .Line7.Amount = CDbl(Line7Node.Attributes.GetNamedItem("amount").Value)
            .Line7.Description = Line7Node.Attributes.GetNamedItem("description").Value
            .Line7Net = CBool(Line7Node.Attributes.GetNamedItem("net").Value)
            .Line8.Amount = CDbl(Line8Node.Attributes.GetNamedItem("amount").Value)
            .Line8.Description = Line8Node.Attributes.GetNamedItem("description").Value
            .Line8Net = CBool(Line8Node.Attributes.GetNamedItem("net").Value)
            .Line9.Amount = CDbl(Line9Node.Attributes.GetNamedItem("amount").Value)
            .Line9.Description = Line9Node.Attributes.GetNamedItem("description").Value
            .Line9Net = CBool(Line9Node.Attributes.GetNamedItem("net").Value)
            LoadDateRangeDescAmt(.Line10, Line10Node)
            LoadDateRangeDescAmt(.Line11, Line11Node)
            LoadDateRangeDescAmt(.Line12, Line12Node)
            LoadDescAmt(.Line13, GroupNode, "n213")
            LoadDescAmt(.Line14, GroupNode, "n214")
            LoadDescAmt(.Line15, GroupNode, "n215")
            LoadDescAmt(.Line16, GroupNode, "n216")
            LoadDescAmt(.Line17, GroupNode, "n217")
            LoadDescAmt(.Line18, GroupNode, "n218")
            LoadDescAmt(.Line19, GroupNode, "n219")

            MoreNode = GroupNode.SelectSingleNode("More")
            ' More is optional, and rows from the file are appended to any already present.
            LoadMoreDescAmtNetData(.More, MoreNode)

        End With
    End Sub

    Protected Overridable Sub Load500Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim Line3Node As XmlNode
        Dim Line4Node As XmlNode
        Dim Line5Node As XmlNode
        Dim Line10Node As XmlNode
        Dim Line11Node As XmlNode
        Dim Line12Node As XmlNode

        Dim MoreNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n500")
        If GroupNode Is Nothing Then Exit Sub

        Line3Node = GroupNode.SelectSingleNode("n503")
        Line4Node = GroupNode.SelectSingleNode("n504")
        Line5Node = GroupNode.SelectSingleNode("n505")
        Line10Node = GroupNode.SelectSingleNode("n510")
        Line11Node = GroupNode.SelectSingleNode("n511")
        Line12Node = GroupNode.SelectSingleNode("n512")

        With CaseManager_.PurchaseBO.Group500
            .Line1Amount = CDbl(GroupNode.Attributes.GetNamedItem("n501").Value)
            .Line3Amount = CDbl(GroupNode.Attributes.GetNamedItem("n503").Value)
            .Line4.Amount = CDbl(Line4Node.Attributes.GetNamedItem("amount").Value)
            .Line4.Description = Line4Node.Attributes.GetNamedItem("description").Value
            .Line4Payee = Line4Node.Attributes.GetNamedItem("payor").Value
            .Line5.Amount = CDbl(Line5Node.Attributes.GetNamedItem("amount").Value)
            .Line5.Description = Line5Node.Attributes.GetNamedItem("description").Value
            .Line5Payee = Line5Node.Attributes.GetNamedItem("payor").Value
            LoadDescAmt(.Line6, GroupNode, "n506")
            LoadDescAmt(.Line7, GroupNode, "n507")
            LoadDescAmt(.Line8, GroupNode, "n508")
            LoadDescAmt(.Line9, GroupNode, "n509")
            LoadDateRangeDescAmt(.Line10, Line10Node)
            LoadDateRangeDescAmt(.Line11, Line11Node)
            LoadDateRangeDescAmt(.Line12, Line12Node)
            LoadDescAmt(.Line13, GroupNode, "n513")
            LoadDescAmt(.Line14, GroupNode, "n514")
            LoadDescAmt(.Line15, GroupNode, "n515")
            LoadDescAmt(.Line16, GroupNode, "n516")
            LoadDescAmt(.Line17, GroupNode, "n517")
            LoadDescAmt(.Line18, GroupNode, "n518")
            LoadDescAmt(.Line19, GroupNode, "n519")

            MoreNode = GroupNode.SelectSingleNode("More")
            ' More rows here carry description, net flag and one amount, the same shape as the 200
            ' group's extra lines, so both use LoadMoreDescAmtNetData.
            LoadMoreDescAmtNetData(.More, MoreNode)

        End With
    End Sub

    Protected Overridable Sub Load700Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim s700PriceNode As XmlNode
        Dim Line1Node As XmlNode
        Dim Line2Node As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n700")
        If GroupNode Is Nothing Then Exit Sub

        ' The calculate flag and total brokerage are attributes on n700. The price child node
        ' supplies sale price and rate.
        CaseManager_.PurchaseBO.Group700.AutoCalcBrokerFee = CBool(GroupNode.Attributes.GetNamedItem("calculate").Value)
        ' TotalBrokerage is taken from the file's s700Price attribute even when AutoCalcBrokerFee
        ' is True. This loader does not recompute it from SalePrice and Rate.
        CaseManager_.PurchaseBO.Group700.TotalBrokerage = CDbl(GroupNode.Attributes.GetNamedItem("s700Price").Value)

        s700PriceNode = GroupNode.SelectSingleNode("price")
        Line1Node = GroupNode.SelectSingleNode("n701")
        Line2Node = GroupNode.SelectSingleNode("n702")

        With CaseManager_.PurchaseBO.Group700

            ' The price, n701 and n702 child nodes must all exist.
            .SalePrice = CDbl(s700PriceNode.Attributes.GetNamedItem("amount").Value)
            .Rate = CDbl(s700PriceNode.Attributes.GetNamedItem("at").Value)

            .Line1.Amount = CDbl(Line1Node.Attributes.GetNamedItem("amount").Value)
            .Line1.Description = Line1Node.Attributes.GetNamedItem("description").Value
            .Line1Net = CBool(Line1Node.Attributes.GetNamedItem("net").Value)
            .Line2.Amount = CDbl(Line2Node.Attributes.GetNamedItem("amount").Value)
            .Line2.Description = Line2Node.Attributes.GetNamedItem("description").Value
            .Line2Net = CBool(Line2Node.Attributes.GetNamedItem("net").Value)
            LoadDescPayorNetBorrowerSellerNode(.Line3, GroupNode, "n703")
            LoadDescPayorNetBorrowerSellerNode(.Line4, GroupNode, "n704")

        End With

    End Sub

    Protected Overridable Sub Load800Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n800")
        If GroupNode Is Nothing Then Exit Sub

        ' The first two 800 lines are plain amounts on n800. Their children, if any, are not read.
        CaseManager_.PurchaseBO.Group800.Line1Amount = CDbl(GroupNode.Attributes.GetNamedItem("n801").Value)
        CaseManager_.PurchaseBO.Group800.Line2Amount = CDbl(GroupNode.Attributes.GetNamedItem("n802").Value)
        ' n803Option is read before the n803 line itself, which
        ' LoadDescPayorNetBorrowerSellerNode fills.
        CaseManager_.PurchaseBO.Group800.AutoCalcLine3 = CBool(GroupNode.Attributes.GetNamedItem("n803Option").Value)

        With CaseManager_.PurchaseBO.Group800
            ' Each of n803 to n811 is optional. When present it must carry description, payor,
            ' net, borrowerFund, sellerFund and include, because the default reads include.
            LoadDescPayorNetBorrowerSellerNode(.Line3, GroupNode, "n803")
            LoadDescPayorNetBorrowerSellerNode(.Line4, GroupNode, "n804")
            LoadDescPayorNetBorrowerSellerNode(.Line5, GroupNode, "n805")
            LoadDescPayorNetBorrowerSellerNode(.Line6, GroupNode, "n806")
            LoadDescPayorNetBorrowerSellerNode(.Line7, GroupNode, "n807")
            LoadDescPayorNetBorrowerSellerNode(.Line8, GroupNode, "n808")
            LoadDescPayorNetBorrowerSellerNode(.Line9, GroupNode, "n809")
            LoadDescPayorNetBorrowerSellerNode(.Line10, GroupNode, "n810")
            LoadDescPayorNetBorrowerSellerNode(.Line11, GroupNode, "n811")
        End With

    End Sub

    Protected Overridable Sub Load900Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim Line1Node As XmlNode
        Dim Line2Node As XmlNode
        Dim Line3Node As XmlNode
        Dim MoreNode As XmlNode
        Dim DateString As String = ""

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n900")
        If GroupNode Is Nothing Then Exit Sub

        ' n901IncludeBothDates is an attribute of n900, not of n901. It is read before the line
        ' nodes, so it is set even if a later line fails.
        CaseManager_.PurchaseBO.Group900.IncludeBothDates = CBool(GroupNode.Attributes.GetNamedItem("n901IncludeBothDates").Value)

        ' n901, n902 and n903 are read directly and must exist. n904 and n905 go through the
        ' shared reader and may be absent.
        Line1Node = GroupNode.SelectSingleNode("n901")
        Line2Node = GroupNode.SelectSingleNode("n902")
        Line3Node = GroupNode.SelectSingleNode("n903")

        With CaseManager_.PurchaseBO.Group900
            .Line1DatesRate.Amount = CDbl(Line1Node.Attributes.GetNamedItem("at").Value)

            DateString = Line1Node.Attributes.GetNamedItem("from").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Line1DatesRate.FromDate = CDate(DateString)
            End If

            DateString = Line1Node.Attributes.GetNamedItem("to").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Line1DatesRate.ToDate = CDate(DateString)
            End If

            .Line1BorrowerPayor.Net = CBool(Line1Node.Attributes.GetNamedItem("net").Value)
            .Line1BorrowerPayor.BorrowerAmt = CDbl(Line1Node.Attributes.GetNamedItem("borrowerFund").Value)
            .Line1BorrowerPayor.SellerAmt = CDbl(Line1Node.Attributes.GetNamedItem("sellerFund").Value)
            .Line2Months = CInt(Line2Node.Attributes.GetNamedItem("months").Value)
            ' False skips the include attribute, so n902 and n903 need not carry it.
            LoadDescPayorNetBorrowerSellerNode(.Line2, GroupNode, "n902", False)
            .Line3Months = CInt(Line3Node.Attributes.GetNamedItem("months").Value)
            LoadDescPayorNetBorrowerSellerNode(.Line3, GroupNode, "n903", False)
            LoadDescPayorNetBorrowerSellerNode(.Line4, GroupNode, "n904")
            LoadDescPayorNetBorrowerSellerNode(.Line5, GroupNode, "n905")

            MoreNode = GroupNode.SelectSingleNode("More")
            ' More rows here carry payor, net flag and separate borrower and seller amounts. That
            ' is the shape LoadMoreData expects, rather than the description-and-amount reader
            ' used by the 200 and 500 groups.
            LoadMoreData(.More, MoreNode)

        End With

    End Sub

    Protected Overridable Sub Load1000Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim Line1Node As XmlNode
        Dim Line2Node As XmlNode
        Dim Line3Node As XmlNode
        Dim Line4Node As XmlNode
        Dim Line5Node As XmlNode
        Dim Line6Node As XmlNode
        Dim Line7Node As XmlNode

        Dim MoreNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n1000")
        If GroupNode Is Nothing Then Exit Sub

        ' All seven nodes, n1001 to n1007, are read without a check and must exist whenever n1000
        ' does.
        Line1Node = GroupNode.SelectSingleNode("n1001")
        Line2Node = GroupNode.SelectSingleNode("n1002")
        Line3Node = GroupNode.SelectSingleNode("n1003")
        Line4Node = GroupNode.SelectSingleNode("n1004")
        Line5Node = GroupNode.SelectSingleNode("n1005")
        Line6Node = GroupNode.SelectSingleNode("n1006")
        Line7Node = GroupNode.SelectSingleNode("n1007")

        With CaseManager_.PurchaseBO.Group1000
            .Line1BorrowerAmount = CDbl(Line1Node.Attributes.GetNamedItem("borrowerFund").Value)
            .Line1SellerAmount = CDbl(Line1Node.Attributes.GetNamedItem("sellerFund").Value)
            .Line1Net = CBool(Line1Node.Attributes.GetNamedItem("net").Value)
            .Line2.Months = CInt(Line2Node.Attributes.GetNamedItem("months").Value)
            .Line2.Amount = CDbl(Line2Node.Attributes.GetNamedItem("amount").Value)
            .Line2.Rate = CDbl(Line2Node.Attributes.GetNamedItem("at").Value)
            .Line3.Months = CInt(Line3Node.Attributes.GetNamedItem("months").Value)
            .Line3.Amount = CDbl(Line3Node.Attributes.GetNamedItem("amount").Value)
            .Line3.Rate = CDbl(Line3Node.Attributes.GetNamedItem("at").Value)
            .Line4.Months = CInt(Line4Node.Attributes.GetNamedItem("months").Value)
            .Line4.Amount = CDbl(Line4Node.Attributes.GetNamedItem("amount").Value)
            .Line4.Rate = CDbl(Line4Node.Attributes.GetNamedItem("at").Value)
            .Line5.Months = CInt(Line5Node.Attributes.GetNamedItem("months").Value)
            .Line5.Amount = CDbl(Line5Node.Attributes.GetNamedItem("amount").Value)
            .Line5.Rate = CDbl(Line5Node.Attributes.GetNamedItem("at").Value)
            .Line5.Description = Line5Node.Attributes.GetNamedItem("description").Value
            .Line6.Months = CInt(Line6Node.Attributes.GetNamedItem("months").Value)
            .Line6.Amount = CDbl(Line6Node.Attributes.GetNamedItem("amount").Value)
            .Line6.Rate = CDbl(Line6Node.Attributes.GetNamedItem("at").Value)
            .Line6.Description = Line6Node.Attributes.GetNamedItem("description").Value
            .Line7Amount = CDbl(Line7Node.Attributes.GetNamedItem("amount").Value)

            MoreNode = GroupNode.SelectSingleNode("More")
            LoadMoreDescMthsRateAmtData(.More, MoreNode)
        End With

    End Sub

    Protected Overridable Sub Load1100Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim Line5Node As XmlNode
        Dim Line6Node As XmlNode
        Dim Line7Node As XmlNode
        Dim Line8Node As XmlNode
        Dim MoreNode As XmlNode


        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n1100")
        If GroupNode Is Nothing Then Exit Sub

        Line5Node = GroupNode.SelectSingleNode("n1105")
        Line6Node = GroupNode.SelectSingleNode("n1106")
        Line7Node = GroupNode.SelectSingleNode("n1107")
        Line8Node = GroupNode.SelectSingleNode("n1108")

        With CaseManager_.PurchaseBO.Group1100
            LoadDescPayorNetBorrowerSellerNode(.Line1, GroupNode, "n1101")
            LoadDescPayorNetBorrowerSellerNode(.Line2, GroupNode, "n1102")
            LoadDescPayorNetBorrowerSellerNode(.Line3, GroupNode, "n1103")
            LoadDescPayorNetBorrowerSellerNode(.Line4, GroupNode, "n1104")
            .Line5Amount = CDbl(Line5Node.Attributes.GetNamedItem("amount").Value)
            .Line6Amount = CDbl(Line6Node.Attributes.GetNamedItem("amount").Value)
            .Line7Amount = CDbl(Line7Node.Attributes.GetNamedItem("amount").Value)
            .Line8Amount = CDbl(Line8Node.Attributes.GetNamedItem("amount").Value)
            LoadDescPayorNetBorrowerSellerNode(.Line9, GroupNode, "n1109")
            LoadDescPayorNetBorrowerSellerNode(.Line10, GroupNode, "n1110")
            LoadDescPayorNetBorrowerSellerNode(.Line11, GroupNode, "n1111")
            LoadDescPayorNetBorrowerSellerNode(.Line12, GroupNode, "n1112")

            MoreNode = GroupNode.SelectSingleNode("More")
            ' Extra 1100 rows use LoadMoreData, so they carry payor, net flag and borrower and
            ' seller amounts like the payor-style lines.
            LoadMoreData(.More, MoreNode)
        End With

    End Sub

    Protected Overridable Sub Load1200Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim Line1Node As XmlNode
        Dim Line2Node As XmlNode
        Dim Line3Node As XmlNode
        Dim Line4Node As XmlNode
        Dim Line5Node As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n1200")
        If GroupNode Is Nothing Then Exit Sub

        Line1Node = GroupNode.SelectSingleNode("n1201")
        ' n1202, n1204 and n1205 are read directly and must exist. n1201 and n1203 go through the
        ' shared reader and may be absent.
        Line2Node = GroupNode.SelectSingleNode("n1202")
        Line3Node = GroupNode.SelectSingleNode("n1203")
        Line4Node = GroupNode.SelectSingleNode("n1204")
        Line5Node = GroupNode.SelectSingleNode("n1205")

        With CaseManager_.PurchaseBO.Group1200

            ' state must be numeric text for CInt.
            .CurrentState = CInt(GroupNode.Attributes.GetNamedItem("state").Value)

            LoadDescPayorNetBorrowerSellerNode(.Line1, GroupNode, "n1201")
            .Deed1202 = CDbl(Line2Node.Attributes.GetNamedItem("deed").Value)
            .Mortgage1202 = CDbl(Line2Node.Attributes.GetNamedItem("mortgage").Value)
            .Release1202 = CDbl(Line2Node.Attributes.GetNamedItem("release").Value)
            .Line2.Net = CBool(Line2Node.Attributes.GetNamedItem("net").Value)
            .Line2.BorrowerAmt = CDbl(Line2Node.Attributes.GetNamedItem("borrowerFund").Value)
            .Line2.SellerAmt = CDbl(Line2Node.Attributes.GetNamedItem("sellerFund").Value)
            LoadDescPayorNetBorrowerSellerNode(.Line3, GroupNode, "n1203")

            .Deed1204 = CDbl(Line4Node.Attributes.GetNamedItem("deed").Value)
            .Mortgage1204 = CDbl(Line4Node.Attributes.GetNamedItem("mortgage").Value)
            .Line4.Net = CBool(Line4Node.Attributes.GetNamedItem("net").Value)
            .Line4.BorrowerAmt = CDbl(Line4Node.Attributes.GetNamedItem("borrowerFund").Value)
            .Line4.SellerAmt = CDbl(Line4Node.Attributes.GetNamedItem("sellerFund").Value)

            .Deed1205 = CDbl(Line5Node.Attributes.GetNamedItem("deed").Value)
            .Mortgage1205 = CDbl(Line5Node.Attributes.GetNamedItem("mortgage").Value)
            .Line5.Net = CBool(Line5Node.Attributes.GetNamedItem("net").Value)
            .Line5.BorrowerAmt = CDbl(Line5Node.Attributes.GetNamedItem("borrowerFund").Value)
            .Line5.SellerAmt = CDbl(Line5Node.Attributes.GetNamedItem("sellerFund").Value)
        End With

    End Sub

    Protected Overridable Sub Load1300Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim Line1Node As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n1300")
        If GroupNode Is Nothing Then Exit Sub

        Line1Node = GroupNode.SelectSingleNode("n1301")

        With CaseManager_.PurchaseBO.Group1300
            ' n1301 is required and supplies the borrower amount only.
            .Line1BorrowerAmount = CDbl(Line1Node.Attributes.GetNamedItem("amount").Value)
            LoadDescPayorNetBorrowerSellerNode(.Line2, GroupNode, "n1302")
            LoadDescPayorNetBorrowerSellerNode(.Line3, GroupNode, "n1303")
            LoadDescPayorNetBorrowerSellerNode(.Line4, GroupNode, "n1304")
            LoadDescPayorNetBorrowerSellerNode(.Line5, GroupNode, "n1305")
        End With

    End Sub

    ''' <summary>
    ''' Reads certificate details from n1400. The group keeps its own copies of agent text, closing
    ''' date and party names, separate from the party objects filled elsewhere.
    ''' </summary>
    Protected Overridable Sub Load1400Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim SellersNode As XmlNode
        Dim BorrowersNode As XmlNode
        Dim DateString As String = ""
        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n1400")
        If GroupNode Is Nothing Then Exit Sub

        SellersNode = GroupNode.SelectSingleNode("sellers")
        BorrowersNode = GroupNode.SelectSingleNode("borrowers")

        With CaseManager_.PurchaseBO.Group1400
            ' sellers and borrowers are required children of n1400.
            .PrintCertficate = CBool(GroupNode.Attributes.GetNamedItem("PrintcertonCurPage").Value)
            ' settlementAgent is stored here as plain text. It is separate from the
            ' SettlementAgent party that LoadSettlementAgentGroup fills from h.
            .SettlementAgent = GroupNode.Attributes.GetNamedItem("settlementAgent").Value

            ' The file's settlementDate attribute feeds the group's ClosingDate. A blank or
            ' unparsable value leaves it unchanged.
            DateString = GroupNode.Attributes.GetNamedItem("settlementDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .ClosingDate = CDate(DateString)
            End If

            ' These names are copied from the file's borrowers and sellers children. They are not
            ' taken from the Borrower or Seller objects, so they can differ from them.
            .BorrowerName1 = BorrowersNode.Attributes.GetNamedItem("name1").Value
            .BorrowerName2 = BorrowersNode.Attributes.GetNamedItem("name2").Value
            .SellerName1 = SellersNode.Attributes.GetNamedItem("name1").Value
            .SellerName2 = SellersNode.Attributes.GetNamedItem("name2").Value


        End With

    End Sub

    ''' <summary>
    ''' Reads ledger transactions into LedgerBO. Each child of transactions becomes one row after
    ''' its type is checked, its amount made positive, and its payee and memo trimmed and cut to 40
    ''' characters. The cache is written once at the end.
    ''' </summary>
    Protected Overridable Sub LoadLedger()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim LedgerNode As XmlNode
        Dim TranHolder As XmlNode
        Dim TransCount As Integer
        Dim TransRow As DataRow
        Dim TransNode As XmlNode
        Dim c As Long

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        If HudNode Is Nothing Then Exit Sub

        LedgerNode = HudNode.SelectSingleNode("ledger")
        If LedgerNode Is Nothing Then Exit Sub

        TranHolder = LedgerNode.SelectSingleNode("transactions")
        If TranHolder Is Nothing Then Exit Sub

        ' The ledger is flagged as present once a transactions node exists, even when that
        ' node has no children. A file with an empty ledger still marks the ledger as
        ' existing.
        CaseManager_.PurchaseBO.SetLedgerExist = True
        CaseManager_.PurchaseBO.LedgerBO.VersionNumber = LedgerNode.Attributes.GetNamedItem("versionNumber").Value
        ' subAcctNum goes through GetAttribValue, so it may be absent and comes back as "".
        ' versionNumber on the line above is required and throws when missing.
        CaseManager_.PurchaseBO.LedgerBO.SubAccountNum = GetAttribValue(LedgerNode, "subAcctNum")

        ' Rows are appended to whatever the table already holds, since nothing here clears it. A
        ' second run on the same case therefore adds every transaction again.
        TransCount = TranHolder.ChildNodes.Count
        For c = 0 To TransCount - 1
            ' NewRow is detached until the Rows.Add below. A transaction that throws part way
            ' therefore adds no partial row, while rows from earlier transactions stay.
            TransRow = CaseManager_.PurchaseBO.LedgerBO.Transactions.DataTable.NewRow()
            TransNode = TranHolder.ChildNodes(CInt(c))

            ' transId is copied as text. This method does not check it for duplicates or format,
            ' and any such rule belongs to the table's columns.
            TransRow("transId") = TransNode.Attributes.GetNamedItem("transId").Value

            ' CType from String to an enum goes through the numeric value. The attribute must
            ' hold a number such as "1"; a member name throws InvalidCastException.
            Dim transType As Constants.TransType = CType(TransNode.Attributes.GetNamedItem("transType").Value, Constants.TransType)

            ' Only the two buyer-side transaction types are accepted. The Select re-assigns
            ' the same enum value instead of copying the text, so the row always holds a typed
            ' member.
            Select Case transType

                Case Constants.TransType.BuyerCredit

                    TransRow("transType") = Constants.TransType.BuyerCredit
                Case Constants.TransType.BuyerDebit

                    TransRow("transType") = Constants.TransType.BuyerDebit

                Case Else

                    ' Any other type stops the whole ledger load. Rows added before this point
                    ' stay in the DataTable, but the SaveToCacheWithoutValidate call after the
                    ' loop is never reached.
                    Throw New Exception("Invalid transaction type.")

            End Select

            ' The sign in the file is dropped because the direction of a ledger entry comes
            ' from transType alone. For example, an amount of "-250.75" is stored as 250.75
            ' whether the row is a BuyerCredit or a BuyerDebit.
            TransRow("amount") = Math.Abs(CDbl(TransNode.Attributes.GetNamedItem("amount").Value))

            'wire Flag
            If String.IsNullOrEmpty(TransNode.Attributes.GetNamedItem("wireFlag").Value) Then
                ' The wireFlag attribute must exist, because a missing one throws before
                ' IsNullOrEmpty is reached. Only an empty value maps to False. Any other text
                ' goes into the row unchanged, and the column converts it.
                TransRow("wireFlag") = False
            Else
                ' A non-empty value is handed to the column as text. A Boolean column would
                ' convert "True" or "False" and reject other text when it is assigned.
                TransRow("wireFlag") = TransNode.Attributes.GetNamedItem("wireFlag").Value
            End If


            'trasDate
            If String.IsNullOrEmpty(TransNode.Attributes.GetNamedItem("transDate").Value) = False Then
                ' transDate is copied as text and not parsed here. An empty value leaves the
                ' column at its default instead of storing an empty string.
                TransRow("transDate") = TransNode.Attributes.GetNamedItem("transDate").Value
            End If


            'refNum
            If String.IsNullOrEmpty(TransNode.Attributes.GetNamedItem("refNum").Value) = False Then
                ' refNum follows the same rule as the other optional text columns: an empty value
                ' leaves the column default, and any other value is stored as given.
                TransRow("refNum") = TransNode.Attributes.GetNamedItem("refNum").Value
            End If

            'Payee
            Dim value = TransNode.Attributes.GetNamedItem("payee").Value.Trim

            If String.IsNullOrEmpty(value) = False Then

                ' Payee is trimmed first and then capped at 40 characters. A 52-character
                ' payee keeps characters 0 to 39. An empty or all-blank payee leaves the
                ' column at its default.
                If value.Length > 40 Then

                    TransRow("payee") = value.Substring(0, 40)
                Else
                    TransRow("payee") = value

                End If
            End If

            'Memo
            value = TransNode.Attributes.GetNamedItem("memo").Value.Trim

            If String.IsNullOrEmpty(value) = False Then

                ' The memo follows the same rule as payee: it is trimmed and then cut to its
                ' first 40 characters.
                If value.Length > 40 Then

                    TransRow("memo") = value.Substring(0, 40)
                Else

                    TransRow("memo") = value
                End If
            End If

            'address1
            If String.IsNullOrEmpty(TransNode.Attributes.GetNamedItem("address1").Value) = False Then
                ' The address fields are copied untrimmed, unlike payee and memo, and have no
                ' length cap here.
                TransRow("address1") = TransNode.Attributes.GetNamedItem("address1").Value
            End If

            'address2
            If String.IsNullOrEmpty(TransNode.Attributes.GetNamedItem("address2").Value) = False Then
                TransRow("address2") = TransNode.Attributes.GetNamedItem("address2").Value
            End If

            'City
            If String.IsNullOrEmpty(TransNode.Attributes.GetNamedItem("city").Value) = False Then
                TransRow("city") = TransNode.Attributes.GetNamedItem("city").Value
            End If

            'State
            If String.IsNullOrEmpty(TransNode.Attributes.GetNamedItem("state").Value) = False Then
                ' The state attribute feeds the column named stateID, not state.
                TransRow("stateID") = TransNode.Attributes.GetNamedItem("state").Value
            End If

            'Zip
            If String.IsNullOrEmpty(TransNode.Attributes.GetNamedItem("zip").Value) = False Then
                TransRow("zip") = TransNode.Attributes.GetNamedItem("zip").Value
            End If

            ' The row is added only after every column has been set, so each added row is
            ' complete.
            CaseManager_.PurchaseBO.LedgerBO.Transactions.DataTable.Rows.Add(TransRow)

        Next c

        ' The cache is written once, after every row has been added. A file with zero
        ' transactions still writes an empty set.
        CaseManager_.PurchaseBO.LedgerBO.Transactions.SaveToCacheWithoutValidate()

    End Sub

    ''' <summary>
    ''' Returns "" when the attribute or its owner is missing, for attributes that may be
    ''' absent.
    ''' </summary>
    Protected Function GetAttribValue(ByVal MyNode As XmlNode, ByVal AttribName As String) As String
        ' The catch turns a missing attribute, a Nothing node or a node without attributes into
        ' "". Callers therefore cannot tell an absent attribute from an empty one.
        Dim returnValue As String = ""
        Try
            returnValue = MyNode.Attributes.GetNamedItem(AttribName).Value
        Catch ex As Exception
            'Exception can happen if current key does not exist - we can safely ignore this

        End Try

        Return returnValue

    End Function

    ''' <summary>
    ''' Loads the five tax components. Each child node is optional and is skipped when absent.
    ''' </summary>
    Protected Overridable Sub LoadTaxProration()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        If HudNode Is Nothing Then Exit Sub

        GroupNode = HudNode.SelectSingleNode("Tax_Proration")
        If GroupNode Is Nothing Then Exit Sub


        ' The five components share one reader and differ only by child name. A file may carry any
        ' subset of city, county, condo, school and sewer, and absent ones keep their values.
        LoadTaxProrationGroup(CaseManager_.PurchaseBO.TaxProration.CityTax, GroupNode, "city")
        LoadTaxProrationGroup(CaseManager_.PurchaseBO.TaxProration.CountyTax, GroupNode, "county")
        LoadTaxProrationGroup(CaseManager_.PurchaseBO.TaxProration.CondominiumTax, GroupNode, "condo")
        LoadTaxProrationGroup(CaseManager_.PurchaseBO.TaxProration.SchoolTax, GroupNode, "school")
        LoadTaxProrationGroup(CaseManager_.PurchaseBO.TaxProration.SewerTax, GroupNode, "sewer")

    End Sub

    Private Sub LoadTaxProrationGroup(ByVal TaxProGroupBO As BO.TaxProGrp, ByVal parentNode As XmlNode, ByVal compName As String)
        Dim TaxNode As XmlNode
        Dim DateString As String = ""

        With TaxProGroupBO
            ' The child is looked up under Tax_Proration by its lower-case name. A missing one
            ' returns before any field of that component changes.
            TaxNode = parentNode.SelectSingleNode(compName)
            If TaxNode Is Nothing Then
                Exit Sub
            End If

            ' ShowCopy, include and CopySummary must be non-empty, because CBool throws on
            ' empty text.
            .ShowCopy = CBool(TaxNode.Attributes.GetNamedItem("ShowCopy").Value)
            .Include = CBool(TaxNode.Attributes.GetNamedItem("include").Value)
            .CopySummary = CBool(TaxNode.Attributes.GetNamedItem("CopySummary").Value)
            .Payee = TaxNode.Attributes.GetNamedItem("payee").Value
            ' PeriodType and TaxDays must be numeric text. TaxDays is stored as given and is not
            ' computed from StartDate and ClosingDate here.
            .PeriodType = CInt(TaxNode.Attributes.GetNamedItem("PeriodType").Value)
            .TaxDays = CInt(TaxNode.Attributes.GetNamedItem("TaxDays").Value)
            ' The due amount and the seller's share are both stored as read. Nothing here derives
            ' the seller amount from TaxDays or the due amount.
            .DueTaxAmount = CDbl(TaxNode.Attributes.GetNamedItem("DueTaxAmount").Value)
            .SellerAmt = CDbl(TaxNode.Attributes.GetNamedItem("SellerAmt").Value)

            DateString = TaxNode.Attributes.GetNamedItem("StartDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .StartDate = CDate(DateString)
            End If

            DateString = TaxNode.Attributes.GetNamedItem("ClosingDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .ClosingDate = CDate(DateString)
            End If

        End With
    End Sub


    ''' <summary>
    ''' Replaces the GFE rows with one row per GFE child. For each row it reads the fixed
    ''' attributes, turns blank amounts into 0, asks the subclass for a category, and stores the row
    ''' through AddNew.
    ''' </summary>
    Protected Overridable Sub LoadGFE()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GFENode As XmlNode
        Dim GFERowNode As XmlNode
        Dim GFERowCount As Integer
        Dim GFEToleranceType As grpGFE.ToleranceType
        Dim GrpTag, RowTag, RowDescription, Reference, LineID, LineNum As String
        Dim GFEAmount, HUDAmount, POCAmount As Double
        Dim SortID As Integer = Nothing,
        i As Long,
        GFECategoryID As grpGFE.GfeTolCategoryType
        MainParentNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        ' GFE is optional but HUD is not. A missing HUD throws here before the GFE check.
        GFENode = HudNode.SelectSingleNode("GFE")
        If GFENode IsNot Nothing Then
            GFERowCount = GFENode.ChildNodes.Count

            ' This clear runs only when a GFE node is present. Without one, rows already in
            ' the table are kept.
            CaseManager_.PurchaseBO.GroupGFE.ClearDataTable()
            For i = 0 To GFERowCount - 1
                GFERowNode = GFENode.ChildNodes(CInt(i))
                With GFERowNode.Attributes
                    LineID = .GetNamedItem("LineID").Value.ToString
                    RowTag = .GetNamedItem("RowTag").Value.ToString
                    GrpTag = .GetNamedItem("GrpTag").Value.ToString
                    ' ToleranceID passes through CInt, so it must be numeric text. The number
                    ' is not range-checked against the enum.
                    GFEToleranceType = CType(CInt(.GetNamedItem("ToleranceID").Value), grpGFE.ToleranceType)
                    RowDescription = .GetNamedItem("Description").Value.ToString
                    Reference = .GetNamedItem("Reference").Value.ToString
                    LineNum = .GetNamedItem("LineNum").Value.ToString()

                    ' The four numbers are reset for every row. A blank attribute gives 0 for that
                    ' row and never the previous row's value: a row with HUDAmount "" following a
                    ' row with 125 stores 0.
                    GFEAmount = 0
                    POCAmount = 0
                    HUDAmount = 0
                    SortID = 0

                    ' The length check keeps empty text away from CDbl, which throws
                    ' InvalidCastException on it.
                    If .GetNamedItem("GFEAmount").Value.ToString.Trim.Length > 0 Then
                        GFEAmount = CDbl(.GetNamedItem("GFEAmount").Value)
                    End If

                    If .GetNamedItem("POCAmount").Value.ToString.Trim.Length > 0 Then
                        POCAmount = CDbl(.GetNamedItem("POCAmount").Value)
                    End If

                    If .GetNamedItem("HUDAmount").Value.ToString.Trim.Length > 0 Then
                        HUDAmount = CDbl(.GetNamedItem("HUDAmount").Value)

                    End If

                    If .GetNamedItem("SortID").Value.ToString.Trim.Length > 0 Then
                        ' SortID goes through CInt, so numeric text with a fraction is rounded,
                        ' for example "2.5" to 2.
                        SortID = CInt(.GetNamedItem("SortID").Value)
                    End If

                    ' The category comes from the format-specific override and receives the
                    ' raw row node, so it can read attributes this method ignores.
                    GFECategoryID = GetToleranceCategory(GFERowNode, GFEToleranceType)

                    ' AddNew receives both the tolerance type and the category chosen by the
                    ' override, so the subclass's decision is stored with each row.
                    CaseManager_.PurchaseBO.GroupGFE.AddNew(LineID, RowTag, GFEToleranceType, GFECategoryID,
                                  RowDescription, Reference, LineNum, GFEAmount, POCAmount, HUDAmount, SortID)


                End With
            Next
        End If

    End Sub

    ''' <summary>
    ''' Replaces the manual GFE rows with one row per ManualGFE child. The print option is set
    ''' first, then each row's tolerance, description, line number and two amounts are stored.
    ''' </summary>
    Protected Overridable Sub LoadManualGFE()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim ManualGFENode As XmlNode
        Dim GFERowCount As Integer
        Dim GFERowNode As XmlNode
        Dim Description, LineNum, LineID As String
        Dim GFEToleranceType As grpGFE.ToleranceType

        Dim GFEAmount As Double = Nothing,
        HUDAmount As Double = Nothing

        MainParentNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        ManualGFENode = HudNode.SelectSingleNode("ManualGFE")

        If ManualGFENode IsNot Nothing Then
            GFERowCount = ManualGFENode.ChildNodes.Count
            With CaseManager_.PurchaseBO.GroupManualGFE
                ' GfeNegPrintOpt is read before the table is cleared. A missing or non-numeric
                ' value throws and leaves the existing manual rows in place.
                .GfeHudNegPrintOption = CInt(ManualGFENode.Attributes.GetNamedItem("GfeNegPrintOpt").Value)
                ' Rows are replaced rather than appended, but only when a ManualGFE node
                ' exists. A file without the node keeps whatever rows were already loaded.
                .ClearDataTable()
            End With


            Dim i As Long

            For i = 0 To GFERowCount - 1
                GFERowNode = ManualGFENode.ChildNodes(CInt(i))
                With GFERowNode.Attributes
                    LineID = .GetNamedItem("LineID").Value.ToString
                    ' ToleranceID must be numeric text. It is read into the GFE enum first and
                    ' cast again to the manual enum when the row is added.
                    GFEToleranceType = CType(CInt(.GetNamedItem("ToleranceID").Value), grpGFE.ToleranceType)
                    Description = .GetNamedItem("Description").Value.ToString
                    LineNum = .GetNamedItem("LineNum").Value.ToString()
                    ' Both amounts are reset per row, so a blank GFEAmount or HUDAmount stores 0
                    ' rather than the previous row's figure.
                    GFEAmount = 0
                    HUDAmount = 0

                    If .GetNamedItem("GFEAmount").Value.ToString.Trim.Length > 0 Then
                        GFEAmount = CDbl(.GetNamedItem("GFEAmount").Value)
                    End If

                    If .GetNamedItem("HUDAmount").Value.ToString.Trim.Length > 0 Then
                        HUDAmount = CDbl(.GetNamedItem("HUDAmount").Value)
                    End If

                    ' The tolerance value is converted from grpGFE.ToleranceType to
                    ' grpManualGFE.ManualGfeTolType by its number alone. The two enums must
                    ' keep matching numeric values for a manual row to keep its meaning.
                    CaseManager_.PurchaseBO.GroupManualGFE.AddNew(LineID, CType(GFEToleranceType, grpManualGFE.ManualGfeTolType),
                                  Description, LineNum, GFEAmount, HUDAmount)

                End With
            Next
        End If


    End Sub

    ''' <summary>
    ''' All seven children, Amount through Escrow, must exist whenever LoanTerm is present.
    ''' </summary>
    Protected Overridable Sub LoadLoanTerm()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim LoanTermNode As XmlNode
        Dim DateString As String = ""
        Dim AmountNode, InterestNode, BlanceNode, PIMNode, PrePayNode, BalloonNode, EscrowNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        ' HUD must exist. LoanTerm itself is optional, and when it is absent the loan terms keep
        ' their values.
        LoanTermNode = HudNode.SelectSingleNode("LoanTerm")
        If LoanTermNode IsNot Nothing Then
            AmountNode = LoanTermNode.SelectSingleNode("Amount")
            InterestNode = LoanTermNode.SelectSingleNode("Interest")
            BlanceNode = LoanTermNode.SelectSingleNode("Balance")
            PIMNode = LoanTermNode.SelectSingleNode("PIM")
            PrePayNode = LoanTermNode.SelectSingleNode("PrePay")
            BalloonNode = LoanTermNode.SelectSingleNode("Balloon")
            EscrowNode = LoanTermNode.SelectSingleNode("Escrow")
            With CaseManager_.PurchaseBO.GroupLoanTerm
                ' The Amount child gives loan amount and monthly payment as numbers and three
                ' inclusion flags as Booleans.
                .Amount.InitLoanAmount = CDbl(AmountNode.Attributes.GetNamedItem("InitLoanAmt").Value)
                ' LoanTerm, InitIntRate and the interest percentage and period fields are kept
                ' as text and not converted.
                .Amount.LoanTerm = AmountNode.Attributes.GetNamedItem("LoanTerm").Value
                .Amount.InitInterestRate = AmountNode.Attributes.GetNamedItem("InitIntRate").Value
                .Amount.InitMonthPayment = CDbl(AmountNode.Attributes.GetNamedItem("InitMoPay").Value)
                .Amount.PrincipalIncluded = CBool(AmountNode.Attributes.GetNamedItem("PrincipalIncluded").Value)
                .Amount.InterestIncluded = CBool(AmountNode.Attributes.GetNamedItem("IntIncluded").Value)
                .Amount.MortgageInsIncluded = CBool(AmountNode.Attributes.GetNamedItem("MortInsIncluded").Value)
                .Interest.CanRise = CBool(InterestNode.Attributes.GetNamedItem("CanRise").Value)
                .Interest.MaximumRisePercentage = InterestNode.Attributes.GetNamedItem("MaximumRisePercentage").Value
                .Interest.InterestChangePeriod = InterestNode.Attributes.GetNamedItem("InterestChangePeriod").Value
                ' InterestPeriodType is the only integer in the Interest child and must be numeric
                ' text.
                .Interest.InterestPeriodType = CInt(InterestNode.Attributes.GetNamedItem("InterestPeriodType").Value)
                .Interest.InterestChangePercent = InterestNode.Attributes.GetNamedItem("InterestChangePercent").Value
                .Interest.DurationMaxIntPercentage = InterestNode.Attributes.GetNamedItem("DurationMaxIntPercentage").Value
                .Interest.DurationMinIntPercentage = InterestNode.Attributes.GetNamedItem("DurationMinIntPercentage").Value
                DateString = InterestNode.Attributes.GetNamedItem("FirstInterestChangeDate").Value
                If DateString.Trim.Length > 0 Then
                    If IsDate(DateString) Then .Interest.FirstInterestChangeDate = CDate(DateString)
                End If
                DateString = InterestNode.Attributes.GetNamedItem("InterestChangeAfterDate").Value
                If DateString.Trim.Length > 0 Then
                    If IsDate(DateString) Then .Interest.InterestChangeAfterDate = CDate(DateString)
                End If
                ' Balance, PIM and PrePay each hold a CanRise flag and a maximum amount. PIM also
                ' holds a date and a rise-to amount.
                .Balance.CanRise = CBool(BlanceNode.Attributes.GetNamedItem("CanRise").Value)
                .Balance.MaximumRiseAmount = CDbl(BlanceNode.Attributes.GetNamedItem("MaximumRiseAmount").Value)
                .PIM.CanRise = CBool(PIMNode.Attributes.GetNamedItem("CanRise").Value)
                .PIM.MaximumRiseAmount = CDbl(PIMNode.Attributes.GetNamedItem("MaximumRiseAmount").Value)
                DateString = PIMNode.Attributes.GetNamedItem("FirstPayChangeDate").Value
                If DateString.Trim.Length > 0 Then
                    If IsDate(DateString) Then .PIM.FirstPayChangeDate = CDate(DateString)
                End If
                .PIM.RiseToAmount = CDbl(PIMNode.Attributes.GetNamedItem("RiseToAmount").Value)
                .PrePay.CanRise = CBool(PrePayNode.Attributes.GetNamedItem("CanRise").Value)
                .PrePay.MaximumRiseAmount = CDbl(PrePayNode.Attributes.GetNamedItem("MaximumRiseAmount").Value)
                ' The balloon due date is read before DueDateExists. The flag is stored from the
                ' file and not derived from whether the date parsed.
                DateString = BalloonNode.Attributes.GetNamedItem("DueDate").Value
                If DateString.Trim.Length > 0 Then
                    If IsDate(DateString) Then .Balloon.DueDate = CDate(DateString)
                End If
                .Balloon.DueDateExists = CBool(BalloonNode.Attributes.GetNamedItem("DueDateExists").Value)
                .Balloon.PaymentAmount = CDbl(BalloonNode.Attributes.GetNamedItem("PaymentAmount").Value)
                .Balloon.PaymentExists = CBool(BalloonNode.Attributes.GetNamedItem("PaymentExists").Value)
                .Balloon.PaymentDuePeriod = BalloonNode.Attributes.GetNamedItem("PaymentDuePeriod").Value
                ' Escrow flags and descriptions are read in pairs. A description is stored even
                ' when its Included flag is False.
                .Escrow.PaymentExists = CBool(EscrowNode.Attributes.GetNamedItem("PaymentExists").Value)
                .Escrow.AdditionalPaymentAmount = CDbl(EscrowNode.Attributes.GetNamedItem("AdditionalPaymentAmount").Value)
                .Escrow.TotalMonthlyAmount = CDbl(EscrowNode.Attributes.GetNamedItem("TotalMonthlyAmount").Value)
                .Escrow.PropTaxIncluded = CBool(EscrowNode.Attributes.GetNamedItem("PropTaxIncluded").Value)
                .Escrow.HomeInsIncluded = CBool(EscrowNode.Attributes.GetNamedItem("HomeInsIncluded").Value)
                .Escrow.FloodInsIncluded = CBool(EscrowNode.Attributes.GetNamedItem("FloodInsIncluded").Value)
                .Escrow.Escrow1Included = CBool(EscrowNode.Attributes.GetNamedItem("Escrow1Included").Value)
                .Escrow.Escrow1Description = EscrowNode.Attributes.GetNamedItem("Escrow1Description").Value.ToString
                .Escrow.Escrow2Included = CBool(EscrowNode.Attributes.GetNamedItem("Escrow2Included").Value)
                .Escrow.Escrow2Description = EscrowNode.Attributes.GetNamedItem("Escrow2Description").Value.ToString
                .Escrow.Escrow3Included = CBool(EscrowNode.Attributes.GetNamedItem("Escrow3Included").Value)
                .Escrow.Escrow3Description = EscrowNode.Attributes.GetNamedItem("Escrow3Description").Value.ToString
            End With
        End If

    End Sub

    Protected Overridable Sub LoadSetOffs()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim SetOffsNode As XmlNode
        Dim ItemNode As XmlNode
        Dim ItemCount As Integer
        Dim LineID, Description As String
        Dim PayPartyID, ResponsiblePartyID As SetOffs.PartyID
        Dim Amount As Double
        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        SetOffsNode = HudNode.SelectSingleNode("SetOffs")


        If SetOffsNode IsNot Nothing Then
            ItemCount = SetOffsNode.ChildNodes.Count
            ' The table is cleared only after the SetOffs node is found. A file without SetOffs
            ' keeps the existing rows and does not rewrite the cache.
            CaseManager_.PurchaseBO.GroupSetOffs.ClearDataTable()
            Dim j As Long
            PayPartyID = SetOffs.PartyID.None
            ResponsiblePartyID = SetOffs.PartyID.None
            Dim partyIDStr As String = ""
            For j = 0 To ItemCount - 1
                ' Both party ids are reset for each row. A blank PayPartyID or
                ' ResponsiblePartyID therefore yields PartyID.None for that row and not the
                ' previous row's party.
                PayPartyID = SetOffs.PartyID.None
                ResponsiblePartyID = SetOffs.PartyID.None
                Amount = 0
                ItemNode = SetOffsNode.ChildNodes(CInt(j))
                Dim xmlAttribColl As XmlAttributeCollection = ItemNode.Attributes
                With xmlAttribColl
                    LineID = .GetNamedItem("LineID").Value.ToString()
                    Description = .GetNamedItem("Description").Value.ToString()
                    ' A blank Amount gives 0, because Amount is reset at the start of each row.
                    If .GetNamedItem("Amount").Value.ToString.Trim.Length > 0 Then
                        Amount = CDbl(.GetNamedItem("Amount").Value)
                    End If
                    partyIDStr = .GetNamedItem("PayPartyID").Value
                    If partyIDStr.Trim.Length > 0 Then
                        ' The party id must be numeric text, because CType to an enum converts
                        ' through the number.
                        PayPartyID = CType(partyIDStr, SetOffs.PartyID)
                    End If
                    partyIDStr = .GetNamedItem("ResponsiblePartyID").Value
                    If partyIDStr.Trim.Length > 0 Then
                        ResponsiblePartyID = CType(partyIDStr, SetOffs.PartyID)
                    End If

                    ' Each row is added with both party ids, which are None when their attributes
                    ' are blank.
                    CaseManager_.PurchaseBO.GroupSetOffs.AddNew(LineID, Description, Amount, PayPartyID, ResponsiblePartyID)

                End With
            Next
            ' SaveToCache runs only when a SetOffs node exists. The cache then holds exactly
            ' the rows read from this file.
            CaseManager_.PurchaseBO.GroupSetOffs.SaveToCache()
        End If


    End Sub

    Protected Overridable Sub LoadMiscItems()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim MiscItemsNode As XmlNode
        Dim ItemNode As XmlNode
        Dim ItemCount As Integer
        Dim LineID, Description As String
        Dim GroupID As MiscItems.GroupID
        Dim PayPartyID As MiscItems.ItemPartyID
        Dim Amount As Double
        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        MiscItemsNode = HudNode.SelectSingleNode("MiscItems")

        If MiscItemsNode IsNot Nothing Then

            ItemCount = MiscItemsNode.ChildNodes.Count
            ' As with set-offs, rows are replaced and the cache rewritten only when MiscItems
            ' exists.
            CaseManager_.PurchaseBO.GroupMiscItems.ClearDataTable()
            Dim g As Long

            For g = 0 To ItemCount - 1

                ItemNode = MiscItemsNode.ChildNodes(CInt(g))
                ' Amount is reset per row. GroupID and PayPartyID are not reset but are assigned
                ' on every row before use, so no value carries over.
                Amount = 0
                Dim xmlAttribColl As XmlAttributeCollection = ItemNode.Attributes
                With xmlAttribColl

                    LineID = .GetNamedItem("LineID").Value.ToString()
                    ' GrpLineNum and ItemForID must both be numeric text for these enum
                    ' conversions.
                    GroupID = CType(.GetNamedItem("GrpLineNum").Value, MiscItems.GroupID)
                    PayPartyID = CType(.GetNamedItem("ItemForID").Value, MiscItems.ItemPartyID)
                    Description = .GetNamedItem("Description").Value.ToString()
                    If .GetNamedItem("Amount").Value.ToString.Trim.Length > 0 Then
                        Amount = CDbl(.GetNamedItem("Amount").Value)

                    End If
                    ' Items are stored with their group and party ids as enum values.
                    CaseManager_.PurchaseBO.GroupMiscItems.AddNew(LineID, GroupID, PayPartyID, Description, Amount)

                End With
            Next
            ' The cache is written only after the table has been cleared and refilled from
            ' this file.
            CaseManager_.PurchaseBO.GroupMiscItems.SaveToCache()
        End If


    End Sub

    Protected Overridable Sub LoadStateCharges()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim StateChargesHolderNode As XmlNode
        Dim StateCharges1201 As XmlNode
        Dim Deed1201 As XmlNode
        Dim Mortgage1201 As XmlNode
        Dim Release1201 As XmlNode
        Dim SC1202NN As XmlNode
        Dim SC1203NN As XmlNode
        Dim SC1204NN As XmlNode
        Dim SC1205NN As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        If HudNode Is Nothing Then Exit Sub

        StateChargesHolderNode = HudNode.SelectSingleNode("StateCharges")
        If StateChargesHolderNode Is Nothing Then Exit Sub

        ' StateCharges1201 is optional. When it is absent, the record fee settings keep their
        ' values while the 1202 to 1205 blocks are still read.
        StateCharges1201 = StateChargesHolderNode.SelectSingleNode("StateCharges1201")
        If StateCharges1201 IsNot Nothing Then

            Deed1201 = StateCharges1201.SelectSingleNode("deed")
            Mortgage1201 = StateCharges1201.SelectSingleNode("mortgage")
            Release1201 = StateCharges1201.SelectSingleNode("release")


            ' The top-level record fee flags and amounts come from attributes of
            ' StateCharges1201 itself.
            CaseManager_.PurchaseBO.StateChargesMainCache.RecordFeeBO.AutoCalculate = CBool(StateCharges1201.Attributes.GetNamedItem("AutoCalcTax").Value)
            CaseManager_.PurchaseBO.StateChargesMainCache.RecordFeeBO.BlockedUIFlag = CBool(StateCharges1201.Attributes.GetNamedItem("UIFlag").Value)
            CaseManager_.PurchaseBO.StateChargesMainCache.RecordFeeBO.FixedAmtFlag = CBool(StateCharges1201.Attributes.GetNamedItem("ChkFixedAmt").Value)
            CaseManager_.PurchaseBO.StateChargesMainCache.RecordFeeBO.Payee = StateCharges1201.Attributes.GetNamedItem("payee").Value
            ' FixedAmt is stored alongside ChkFixedAmt. This loader reads both but does not choose
            ' between the fixed amount and the page-based lines.
            CaseManager_.PurchaseBO.StateChargesMainCache.RecordFeeBO.FixedAmount = CDbl(StateCharges1201.Attributes.GetNamedItem("FixedAmt").Value)


            ' The deed, mortgage and release children are required once StateCharges1201 is
            ' present, because LoadRecordFee does not check its node.
            LoadRecordFee(CaseManager_.PurchaseBO.StateChargesMainCache.RecordFeeBO.RecFeeLineDeed, Deed1201)
            LoadRecordFee(CaseManager_.PurchaseBO.StateChargesMainCache.RecordFeeBO.RecFeeLineMortgage, Mortgage1201)
            LoadRecordFee(CaseManager_.PurchaseBO.StateChargesMainCache.RecordFeeBO.RecFeeLineRelease, Release1201)

        End If

        SC1202NN = StateChargesHolderNode.SelectSingleNode("StateCharges1202")
        If SC1202NN IsNot Nothing Then

            ' The 1202 to 1205 blocks are each optional, and within each block every tier
            ' child may be absent.
            LoadOtherFee(CaseManager_.PurchaseBO.StateChargesMainCache.BO1202, SC1202NN)


        End If

        SC1203NN = StateChargesHolderNode.SelectSingleNode("StateCharges1203")
        If SC1203NN IsNot Nothing Then
            LoadOtherFee(CaseManager_.PurchaseBO.StateChargesMainCache.BO1203, SC1203NN)


        End If

        SC1204NN = StateChargesHolderNode.SelectSingleNode("StateCharges1204")
        If SC1204NN IsNot Nothing Then
            LoadOtherFee(CaseManager_.PurchaseBO.StateChargesMainCache.BO1204, SC1204NN)


        End If

        SC1205NN = StateChargesHolderNode.SelectSingleNode("StateCharges1205")
        If SC1205NN IsNot Nothing Then
            LoadOtherFee(CaseManager_.PurchaseBO.StateChargesMainCache.BO1205, SC1205NN)

        End If


    End Sub

    ''' <summary>
    ''' Reads the V500 sale and loan amount overrides and their edit flags. It returns quietly
    ''' when HUD or StateCharges is absent.
    ''' </summary>
    Protected Sub LoadV500StateCharges()
        Dim HudNode As XmlNode
        Dim MainParentNode As XmlNode
        Dim StateChargesNode As XmlNode

        MainParentNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        If HudNode Is Nothing Then Exit Sub

        StateChargesNode = HudNode.SelectSingleNode("StateCharges")
        If StateChargesNode Is Nothing Then Exit Sub

        With Manager.PurchaseBO.StateChargesMainCache

            ' These four attributes sit on StateCharges itself, not on any 1201 to 1205 child.
            ' They load even when every child is absent.
            .SaleAmt = CDbl(StateChargesNode.Attributes.GetNamedItem("scSaleAmt").Value)
            .LoanAmt = CDbl(StateChargesNode.Attributes.GetNamedItem("scLoanAmt").Value)
            .SaleAmtEditFlag = CBool(StateChargesNode.Attributes.GetNamedItem("scSaleAmtFlag").Value)
            .LoanAmtEditFlag = CBool(StateChargesNode.Attributes.GetNamedItem("scLoanAmtFlag").Value)


        End With

    End Sub

    ''' <summary>
    ''' The node must not be Nothing. Page counts pass through CInt and amounts through CDbl.
    ''' </summary>
    Private Sub LoadRecordFee(ByVal RecFeeBO As BO.RecordFeeLine, ByVal node As XmlNode)
        With RecFeeBO
            ' Each record fee line holds two page sets, each with a page count, a per-page amount
            ' and a fixed flag, plus a buyer share.
            .FirstNumOfPages = CInt(node.Attributes.GetNamedItem("Set1NumPages").Value)
            .FirstAmtPerPage = CDbl(node.Attributes.GetNamedItem("Set1PageAmt").Value)
            .FirstFixedFlag = CBool(node.Attributes.GetNamedItem("Set1Fixed").Value)
            .SecondNumOfPages = CInt(node.Attributes.GetNamedItem("Set2NumPages").Value)
            .SecondAmtPerPage = CDbl(node.Attributes.GetNamedItem("Set2PageAmt").Value)
            .SecondFixedFlag = CBool(node.Attributes.GetNamedItem("Set2Fixed").Value)
            ' BuyerPay is stored as a Double as given. This method checks no range on it.
            .BuyerPercentage = CDbl(node.Attributes.GetNamedItem("BuyerPay").Value)

        End With
    End Sub

    Private Sub LoadOtherFee(ByVal OtherFeeBO As BO.OtherFeeBase, ByVal node As XmlNode)
        With OtherFeeBO
            .AutoCalculate = CBool(node.Attributes.GetNamedItem("AutoCalcTax").Value)
            .BlockedUIFlag = CBool(node.Attributes.GetNamedItem("UIFlag").Value)
            .Payee = node.Attributes.GetNamedItem("payee").Value
            ' Tier1AmtLimitID must be numeric text.
            .Tier1AmtLimitTypeID = CInt(node.Attributes.GetNamedItem("Tier1AmtLimitID").Value)
            ' The seven tier lines are optional children, each holding a deed and a mortgage
            ' amount read through LoadOtherFeeLine.
            LoadOtherFeeLine(.Tier1UnitRate, node, "Tier1UnitRate")
            LoadOtherFeeLine(.Tier1UnitSize, node, "Tier1UnitSize")
            ' The child is named Tier1AmtLimit while the member is Tier1AmountLimit. Likewise
            ' MaxTax fills MaxAmount.
            LoadOtherFeeLine(.Tier1AmountLimit, node, "Tier1AmtLimit")
            LoadOtherFeeLine(.Tier2UnitRate, node, "Tier2UnitRate")
            LoadOtherFeeLine(.Tier2UnitSize, node, "Tier2UnitSize")
            LoadOtherFeeLine(.MaxAmount, node, "MaxTax")
            LoadOtherFeeLine(.BuyerPercentage, node, "BuyerPay")

        End With

    End Sub

    ''' <summary>
    ''' A missing child leaves that fee line at its current deed and mortgage amounts.
    ''' </summary>
    Private Sub LoadOtherFeeLine(ByVal OtherFeeLineBO As BO.OFeeLine, ByVal parentNode As XmlNode, ByVal compName As String)
        Dim GroupNode As XmlNode

        With OtherFeeLineBO
            GroupNode = parentNode.SelectSingleNode(compName)
            If GroupNode Is Nothing Then
                Exit Sub

            End If

            ' deed and mortgage must both exist on a child that is present. deed is set first, so
            ' a missing mortgage leaves the new deed next to the old mortgage.
            .Deed = CDbl(GroupNode.Attributes.GetNamedItem("deed").Value)
            .Mortgage = CDbl(GroupNode.Attributes.GetNamedItem("mortgage").Value)
        End With
    End Sub

    ''' <summary>
    ''' Reads the filer, transaction info and transferors. Filer and transaction_info are
    ''' optional; transferors is not.
    ''' </summary>
    Protected Overridable Sub Load1099s()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim _1099sHolderNode As XmlNode
        Dim FilerNode As XmlNode
        Dim TransInfoNode As XmlNode
        Dim TransferorsNode As XmlNode
        Dim tranferorCount As Integer
        Dim transferorNode As XmlNode
        Dim SellerBO As BO.Seller
        Dim AddressNode As XmlNode
        Dim c As Long
        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        If HudNode Is Nothing Then Exit Sub

        ' The 1099 holder node is form1099_1. When it is absent, the 1099 flags and lists are not
        ' touched.
        _1099sHolderNode = HudNode.SelectSingleNode("form1099_1")
        If _1099sHolderNode Is Nothing Then Exit Sub

        FilerNode = _1099sHolderNode.SelectSingleNode("Filer")
        TransInfoNode = _1099sHolderNode.SelectSingleNode("transaction_info")
        TransferorsNode = _1099sHolderNode.SelectSingleNode("transferors")

        ' These flags are set before any child is read. An imported 1099 section therefore
        ' always starts as not submitted.
        CaseManager_.PurchaseBO.Set1099sExist = True
        CaseManager_.PurchaseBO._1099sBO.Submitted1099 = False
        If FilerNode IsNot Nothing Then
            With CaseManager_.PurchaseBO._1099sBO.FilerBO
                .FedID = FilerNode.Attributes.GetNamedItem("filer_fedral_id").Value
                ' FedIDType must be numeric text for CInt.
                .FedIDType = CInt(FilerNode.Attributes.GetNamedItem("filer_fedral_id_type").Value)
                .ContactName = FilerNode.Attributes.GetNamedItem("filerContactName").Value
                .Title = FilerNode.Attributes.GetNamedItem("filerTitle").Value
                .Phone = FilerNode.Attributes.GetNamedItem("filer_phone").Value
                .Fax = FilerNode.Attributes.GetNamedItem("filerFax").Value
                .Email = FilerNode.Attributes.GetNamedItem("filerEMail").Value
                ' The filer Address child is optional. When it is absent, the filer's names and
                ' street address keep their values.
                AddressNode = FilerNode.SelectSingleNode("Address")
                If AddressNode IsNot Nothing Then
                    .Name1 = AddressNode.Attributes.GetNamedItem("name1").Value
                    .Name2 = AddressNode.Attributes.GetNamedItem("name2").Value
                    ' The street address comes from address1 only. No second address line is read
                    ' in this block.
                    .Address.StreetAddress = AddressNode.Attributes.GetNamedItem("address1").Value
                    .Address.City = AddressNode.Attributes.GetNamedItem("city").Value
                    .Address.State = AddressNode.Attributes.GetNamedItem("state").Value
                    .Address.Zip = AddressNode.Attributes.GetNamedItem("zip").Value
                End If
            End With

        End If
        If TransInfoNode IsNot Nothing Then
            With CaseManager_.PurchaseBO._1099sBO.TransInfo
                .FileNum = TransInfoNode.Attributes.GetNamedItem("fileNo_6").Value
                ' closing_date is assigned as text. It is neither parsed nor checked the way
                ' the other dates in this file are.
                .ClosingDate = TransInfoNode.Attributes.GetNamedItem("closing_date").Value
                .GrossProceed = CDbl(TransInfoNode.Attributes.GetNamedItem("gross_proceed").Value)
                .PropDescription = TransInfoNode.Attributes.GetNamedItem("propertyAddress").Value
                .Address.StreetAddress = TransInfoNode.Attributes.GetNamedItem("propertyStreet").Value
                .Address.City = TransInfoNode.Attributes.GetNamedItem("propertyCity").Value
                .Address.State = TransInfoNode.Attributes.GetNamedItem("propertyState").Value
                .Address.Zip = TransInfoNode.Attributes.GetNamedItem("propertyZip").Value
                .PropLot = TransInfoNode.Attributes.GetNamedItem("propertyLot").Value
                .PropBlock = TransInfoNode.Attributes.GetNamedItem("propertyBlock").Value
                .SellerPrePaidTaxCredit = CDbl(TransInfoNode.Attributes.GetNamedItem("sellersTaxCredit").Value)


            End With
        End If

        ' transferors is dereferenced without a check, so a form1099_1 node must contain it
        ' even when it has no transferors.
        tranferorCount = TransferorsNode.ChildNodes.Count
        For c = 0 To tranferorCount - 1
            transferorNode = TransferorsNode.ChildNodes(CInt(c))
            ' AddNew appends to SellersList, and this method does not clear the list first. A
            ' result of Nothing skips that transferor.
            SellerBO = CType(CaseManager_.PurchaseBO._1099sBO.SellersList.AddNew(), BO.Seller)
            If SellerBO IsNot Nothing Then
                With SellerBO
                    ' The confirmation number goes through UpdateConfirmationID rather than a
                    ' plain property assignment.
                    .UpdateConfirmationID(transferorNode.Attributes.GetNamedItem("confirmationNum").Value)
                    .TransID = transferorNode.Attributes.GetNamedItem("transferorGuid").Value
                    .Name1 = transferorNode.Attributes.GetNamedItem("name1").Value
                    .Name2 = transferorNode.Attributes.GetNamedItem("name2").Value
                    .Address.StreetAddress = transferorNode.Attributes.GetNamedItem("Address").Value
                    .Address.City = transferorNode.Attributes.GetNamedItem("city").Value
                    .Address.State = transferorNode.Attributes.GetNamedItem("state").Value
                    .Address.Zip = transferorNode.Attributes.GetNamedItem("zip").Value
                    .AccountNumber = transferorNode.Attributes.GetNamedItem("account_no").Value
                    ' GrossAllocation and GrossAllocationPct are both stored as read. Nothing here
                    ' derives one from the other or from GrossProceed.
                    .GrossAllocation = CDbl(transferorNode.Attributes.GetNamedItem("grossAllocation").Value)
                    .GrossAllocationPct = CDbl(transferorNode.Attributes.GetNamedItem("grossAllocationPct").Value)
                    .PropertyExchange = CBool(transferorNode.Attributes.GetNamedItem("exchangeOption").Value)
                    .ForeignAddress = CBool(transferorNode.Attributes.GetNamedItem("foreignAddrOption").Value)
                    ' submitType must be numeric text for CInt.
                    ._1099sSubmitionType = CInt(transferorNode.Attributes.GetNamedItem("submitType").Value)
                    .TaxID = transferorNode.Attributes.GetNamedItem("transferor_id").Value

                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the filer, order details and liens. Filer and ReleaseOrder are optional; Tracks is
    ''' not.
    ''' </summary>
    Protected Overridable Sub LoadReleaseTrack()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim ReleaseTrackHolderNode As XmlNode
        Dim ReleaseFilerNode As XmlNode
        Dim ReleaseOrderNode As XmlNode
        Dim TracksNode As XmlNode
        Dim TrackCount As Integer
        Dim TrackNode As XmlNode
        Dim TrackBO As BO.Track
        Dim c As Long
        Dim tempDate As Date
        Dim AddressNode As XmlNode
        Dim RTPartyNode As XmlNode
        Dim RTMorePartyNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        If HudNode Is Nothing Then Exit Sub

        ReleaseTrackHolderNode = HudNode.SelectSingleNode("ReleaseTrack")
        If ReleaseTrackHolderNode Is Nothing Then Exit Sub

        ReleaseFilerNode = ReleaseTrackHolderNode.SelectSingleNode("Filer")
        ReleaseOrderNode = ReleaseTrackHolderNode.SelectSingleNode("ReleaseOrder")
        ' Filer and ReleaseOrder are optional. Tracks is dereferenced later without a check.
        TracksNode = ReleaseTrackHolderNode.SelectSingleNode("Tracks")

        ' The release-track section is marked present and not submitted as soon as the holder
        ' node is found, before any child is read. A later exception leaves both flags set.
        CaseManager_.PurchaseBO.SetReleaseTrackExist = True
        CaseManager_.PurchaseBO.ReleaseTrackBO.SubmittedReleaseTrack = False

        If ReleaseFilerNode IsNot Nothing Then

            With CaseManager_.PurchaseBO.ReleaseTrackBO.FilerBO

                .Company = ReleaseFilerNode.Attributes.GetNamedItem("Company").Value
                .ContactName = ReleaseFilerNode.Attributes.GetNamedItem("filerContactName").Value
                .Phone = ReleaseFilerNode.Attributes.GetNamedItem("filer_phone").Value
                .Email = ReleaseFilerNode.Attributes.GetNamedItem("filerEMail").Value
                .FedID = ReleaseFilerNode.Attributes.GetNamedItem("filer_fedral_id").Value
                ' FedIDType must be numeric text for CInt.
                .FedIDType = CInt(ReleaseFilerNode.Attributes.GetNamedItem("filer_fedral_id_type").Value)
                AddressNode = ReleaseFilerNode.SelectSingleNode("Address")

                If AddressNode IsNot Nothing Then

                    .Address.StreetAddress = AddressNode.Attributes.GetNamedItem("address1").Value
                    .Address.City = AddressNode.Attributes.GetNamedItem("city").Value
                    .Address.State = AddressNode.Attributes.GetNamedItem("state").Value
                    .Address.Zip = AddressNode.Attributes.GetNamedItem("zip").Value

                End If

            End With
        End If

        If ReleaseOrderNode IsNot Nothing Then

            With CaseManager_.PurchaseBO.ReleaseTrackBO.OrderInfo

                .UpdateOrderConfirmationID(ReleaseOrderNode.Attributes.GetNamedItem("confirmationNum").Value)
                ' RTOrderType converts to the enum through its number, so it must be numeric text.
                .OrderType = CType(ReleaseOrderNode.Attributes.GetNamedItem("RTOrderType").Value, Constants.RTOrderType)
                .IncludeStatuaryFlag = CBool(ReleaseOrderNode.Attributes.GetNamedItem("IncludeStatuary").Value)
                .StatuaryLanguage = ReleaseOrderNode.Attributes.GetNamedItem("StatuaryLanguage").Value
                .StatuaryMandatoryFlag = CBool(ReleaseOrderNode.Attributes.GetNamedItem("StatuaryMandatoryFlag").Value)
                .ValdaLorPhone = ReleaseOrderNode.Attributes.GetNamedItem("ES_PHONE").Value
                .ValdaLorEmail = ReleaseOrderNode.Attributes.GetNamedItem("ES_EMAIL").Value
                .ValdaLorFax = ReleaseOrderNode.Attributes.GetNamedItem("ES_FAX").Value
                .VendorPhone = ReleaseOrderNode.Attributes.GetNamedItem("VENDOR_PHONE").Value
                .VendorEmail = ReleaseOrderNode.Attributes.GetNamedItem("VENDOR_EMAIL").Value
                .VendorFax = ReleaseOrderNode.Attributes.GetNamedItem("VENDOR_FAX").Value
                ' PerLienESCharge is one amount per lien, stored once on the order. Nothing here
                ' multiplies it by the number of tracks.
                .PerLienTrackChargeAmt = CDbl(ReleaseOrderNode.Attributes.GetNamedItem("PerLienESCharge").Value)
                'Invoice Payment Address
                AddressNode = ReleaseOrderNode.SelectSingleNode("InvPayAddress")
                ' InvPayAddress, ReleaseMailAddress, propertyAddress and SellerForwardAddress
                ' are all required under ReleaseOrder. The filer Address above, by contrast,
                ' is optional.
                .InvoicePaymentAddress.Address1 = AddressNode.Attributes.GetNamedItem("address1").Value
                .InvoicePaymentAddress.Address2 = AddressNode.Attributes.GetNamedItem("address2").Value
                .InvoicePaymentAddress.City = AddressNode.Attributes.GetNamedItem("city").Value
                .InvoicePaymentAddress.State = AddressNode.Attributes.GetNamedItem("state").Value
                .InvoicePaymentAddress.Zip = AddressNode.Attributes.GetNamedItem("zip").Value
                'Release Mailing Address
                AddressNode = ReleaseOrderNode.SelectSingleNode("ReleaseMailAddress")
                .ReleaseMailingAddress.Address1 = AddressNode.Attributes.GetNamedItem("address1").Value
                .ReleaseMailingAddress.Address2 = AddressNode.Attributes.GetNamedItem("address2").Value
                .ReleaseMailingAddress.City = AddressNode.Attributes.GetNamedItem("city").Value
                .ReleaseMailingAddress.State = AddressNode.Attributes.GetNamedItem("state").Value
                .ReleaseMailingAddress.Zip = AddressNode.Attributes.GetNamedItem("zip").Value
                'Property Address
                AddressNode = ReleaseOrderNode.SelectSingleNode("propertyAddress")
                .PropertyAddress.StreetAddress = AddressNode.Attributes.GetNamedItem("address1").Value
                .PropertyAddress.City = AddressNode.Attributes.GetNamedItem("city").Value
                .PropertyAddress.County = AddressNode.Attributes.GetNamedItem("county").Value
                .PropertyAddress.State = AddressNode.Attributes.GetNamedItem("state").Value
                .PropertyAddress.Zip = AddressNode.Attributes.GetNamedItem("zip").Value
                'Seller Forwarding Address
                AddressNode = ReleaseOrderNode.SelectSingleNode("SellerForwardAddress")
                .SellerForwardAddress.StreetAddress = AddressNode.Attributes.GetNamedItem("address1").Value
                .SellerForwardAddress.City = AddressNode.Attributes.GetNamedItem("city").Value
                .SellerForwardAddress.State = AddressNode.Attributes.GetNamedItem("state").Value
                .SellerForwardAddress.Zip = AddressNode.Attributes.GetNamedItem("zip").Value

                RTPartyNode = Nothing
                RTPartyNode = ReleaseOrderNode.SelectSingleNode("Borrower1")
                ' Borrower1, Borrower2, Seller1 and Seller2 must all be present, because
                ' LoadRTPartyBO does not check for Nothing.
                LoadRTPartyBO(RTPartyNode, .Buyer1)
                RTPartyNode = ReleaseOrderNode.SelectSingleNode("Borrower2")
                LoadRTPartyBO(RTPartyNode, .Buyer2)
                RTPartyNode = ReleaseOrderNode.SelectSingleNode("Seller1")
                LoadRTPartyBO(RTPartyNode, .Seller1)
                RTPartyNode = ReleaseOrderNode.SelectSingleNode("Seller2")
                LoadRTPartyBO(RTPartyNode, .Seller2)

                RTMorePartyNode = Nothing
                RTMorePartyNode = ReleaseOrderNode.SelectSingleNode("MoreBorrowers")
                ' MoreBorrowers and MoreSellers may be absent. LoadRTMoreParty then adds no
                ' rows.
                LoadRTMoreParty(RTMorePartyNode, .MoreBorrowers)
                RTMorePartyNode = ReleaseOrderNode.SelectSingleNode("MoreSellers")
                LoadRTMoreParty(RTMorePartyNode, .MoreSellers)


            End With
        End If

        ' Tracks is dereferenced without a check. Any file with a ReleaseTrack node must also
        ' carry a Tracks child, even if that child is empty.
        TrackCount = TracksNode.ChildNodes.Count
        TrackNode = Nothing
        TrackBO = Nothing
        ' tempDate starts at the short-date form of Date.MinValue, the same value each track's
        ' dates are compared against.
        tempDate = CDate(Date.MinValue.ToShortDateString())
        For c = 0 To TrackCount - 1
            TrackNode = TracksNode.ChildNodes.Item(CInt(c))
            ' AddNew appends to TracksList, and this method does not clear the list first. A
            ' result of Nothing skips that track.
            TrackBO = CType(CaseManager_.PurchaseBO.ReleaseTrackBO.TracksList.AddNew(), BO.Track)
            If TrackBO IsNot Nothing Then
                With TrackBO
                    .UpdateLienConfirmationID(TrackNode.Attributes.GetNamedItem("confirmationNum").Value)
                    .LienID = TrackNode.Attributes.GetNamedItem("LienGuid").Value
                    .LienHolder = TrackNode.Attributes.GetNamedItem("LienHolder").Value
                    'Lien Holder Address
                    AddressNode = TrackNode.SelectSingleNode("LienHolderAddress")
                    .LienHolderAddress.Address1 = AddressNode.Attributes.GetNamedItem("address1").Value
                    .LienHolderAddress.Address2 = AddressNode.Attributes.GetNamedItem("address2").Value
                    .LienHolderAddress.City = AddressNode.Attributes.GetNamedItem("city").Value
                    .LienHolderAddress.State = AddressNode.Attributes.GetNamedItem("state").Value
                    .LienHolderAddress.Zip = AddressNode.Attributes.GetNamedItem("zip").Value



                    ' LienDate must be present and parseable, because CDate has no empty-text
                    ' guard here. Date.MinValue in the file stands for no lien date.
                    tempDate = CDate(TrackNode.Attributes.GetNamedItem("LienDate").Value)
                    ' Only the short date text is kept, so any time part is dropped and the
                    ' format follows the current culture.
                    .LienDate = tempDate.ToShortDateString()

                    ' The check compares short date strings, so any time on the Date.MinValue
                    ' day counts as no date. The flag is only ever set to True here and is
                    ' never cleared.
                    If tempDate.ToShortDateString() <> Date.MinValue.ToShortDateString() Then
                        .LienDateExists = True
                    End If

                    .Volume = TrackNode.Attributes.GetNamedItem("Volume").Value
                    .Page = TrackNode.Attributes.GetNamedItem("Page").Value
                    .DocumentNum = TrackNode.Attributes.GetNamedItem("DocumentNum").Value
                    .AssignInfo = TrackNode.Attributes.GetNamedItem("AssignInfo").Value

                    ' PayoffDate follows the same MinValue rule as LienDate: it must parse,
                    ' and the MinValue day means no payoff date.
                    tempDate = CDate(TrackNode.Attributes.GetNamedItem("PayoffDate").Value)
                    .PayoffDate = tempDate.ToShortDateString()
                    If tempDate.ToShortDateString() <> Date.MinValue.ToShortDateString() Then
                        .PayoffDateExists = True
                    End If

                    .PayoffEntity = TrackNode.Attributes.GetNamedItem("PayoffEntity").Value
                    .PayoffAmt = CDbl(TrackNode.Attributes.GetNamedItem("PayoffAmt").Value)
                    .LoanNum = TrackNode.Attributes.GetNamedItem("loanNum").Value
                    .RecordingMoneyToValdaLor = CBool(TrackNode.Attributes.GetNamedItem("RecordingMoneyToES").Value)
                    .RecordingAmt = CDbl(TrackNode.Attributes.GetNamedItem("RecordingAmt").Value)
                    .OrgLienHolderSameAsCurrentFlag = CBool(TrackNode.Attributes.GetNamedItem("OrgLienHolderSameAsCurrent").Value)
                    ' FundToLenderType must be numeric text for CInt.
                    .FundToLenderViaID = CInt(TrackNode.Attributes.GetNamedItem("FundToLenderType").Value)
                    .AdditionalInfo = TrackNode.Attributes.GetNamedItem("AdditionalInfo").Value
                End With
            End If
        Next

    End Sub

    ''' <summary>
    ''' The node must not be Nothing, and FName and LName are both required.
    ''' </summary>
    Private Sub LoadRTPartyBO(ByVal RtPartyNode As XmlNode, ByVal RTPartyBO As BO.RTParty)
        With RTPartyBO
            .FirstName = RtPartyNode.Attributes.GetNamedItem("FName").Value
            .LastName = RtPartyNode.Attributes.GetNamedItem("LName").Value
        End With
    End Sub

    ''' <summary>
    ''' A missing node adds no rows. Rows are appended without AcceptChanges.
    ''' </summary>
    Private Sub LoadRTMoreParty(ByVal RtMorePartyNode As XmlNode, ByVal RTMorePartyBO As BO.RTBorrSellMoreBase)
        Dim MoreRow As DataRow
        Dim GroupMoreNode As XmlNode
        Dim MoreDataCount As Integer
        Dim c As Long
        If RtMorePartyNode IsNot Nothing Then

            MoreDataCount = RtMorePartyNode.ChildNodes.Count
            ' Only FName and LName are copied into each row.
            For c = 0 To MoreDataCount - 1
                MoreRow = RTMorePartyBO.DataTable.NewRow()
                GroupMoreNode = RtMorePartyNode.ChildNodes(CInt(c))
                MoreRow("FName") = GroupMoreNode.Attributes.GetNamedItem("FName").Value
                MoreRow("LName") = GroupMoreNode.Attributes.GetNamedItem("LName").Value
                RTMorePartyBO.DataTable.Rows.Add(MoreRow)
            Next
        End If

    End Sub

    Protected Overridable Sub Load1500Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n1500")
        If GroupNode Is Nothing Then Exit Sub


        With CaseManager_.PurchaseBO.Group1500
            ' All sixteen lines are optional, and each present one must carry include.
            LoadDescPayorNetBorrowerSellerNode(.Line1, GroupNode, "n1501")
            LoadDescPayorNetBorrowerSellerNode(.Line2, GroupNode, "n1502")
            LoadDescPayorNetBorrowerSellerNode(.Line3, GroupNode, "n1503")
            LoadDescPayorNetBorrowerSellerNode(.Line4, GroupNode, "n1504")
            LoadDescPayorNetBorrowerSellerNode(.Line5, GroupNode, "n1505")
            LoadDescPayorNetBorrowerSellerNode(.Line6, GroupNode, "n1506")
            LoadDescPayorNetBorrowerSellerNode(.Line7, GroupNode, "n1507")
            LoadDescPayorNetBorrowerSellerNode(.Line8, GroupNode, "n1508")
            LoadDescPayorNetBorrowerSellerNode(.Line9, GroupNode, "n1509")
            LoadDescPayorNetBorrowerSellerNode(.Line10, GroupNode, "n1510")
            LoadDescPayorNetBorrowerSellerNode(.Line11, GroupNode, "n1511")
            LoadDescPayorNetBorrowerSellerNode(.Line12, GroupNode, "n1512")
            LoadDescPayorNetBorrowerSellerNode(.Line13, GroupNode, "n1513")
            LoadDescPayorNetBorrowerSellerNode(.Line14, GroupNode, "n1514")
            LoadDescPayorNetBorrowerSellerNode(.Line15, GroupNode, "n1515")
            LoadDescPayorNetBorrowerSellerNode(.Line16, GroupNode, "n1516")

            Dim MoreNode As XmlNode
            MoreNode = GroupNode.SelectSingleNode("More")
            ' Extra 1500 rows use LoadMoreData, so they carry payor, net flag and borrower and
            ' seller amounts.
            LoadMoreData(.More, MoreNode)

        End With

    End Sub

    Protected Overridable Sub Load1600Group()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("n1600")
        If GroupNode Is Nothing Then Exit Sub


        With CaseManager_.PurchaseBO.Group1600
            ' Loan amount and borrower-paid amount are two numbers on n1600 itself.
            .LoanAmount = CDbl(GroupNode.Attributes.GetNamedItem("LoanAmt").Value)
            .BorrowerPaidAmount = CDbl(GroupNode.Attributes.GetNamedItem("BorrowerAmt").Value)
        End With

    End Sub

    ''' <summary>
    ''' Fills the shared party fields and then the V400 mortgage fields from the named node. A
    ''' missing node changes nothing.
    ''' </summary>
    Protected Overridable Sub LoadMortgageCompany(ByVal NodeName As String, ByVal MortCompBO As BO.MortgageCompany)
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        ' The caller chooses NodeName, so the same reader serves any mortgage company node under
        ' HUD.
        GroupNode = HudNode.SelectSingleNode(NodeName)
        If GroupNode Is Nothing Then Exit Sub


        LoadPartyObject(GroupNode, MortCompBO)
        LoadPartyAddInfo(GroupNode, MortCompBO)
        ' The V400 fields are always read here. A V500 file adds its extra fields through
        ' LoadV500MortgageCompany, which reads the V400 ones again.
        LoadV400TilMortgageCompany(GroupNode, MortCompBO)


    End Sub

    Private Sub LoadV400TilMortgageCompany(ByVal MortNode As XmlNode, ByVal MortCompBO As BO.MortgageCompany)
        Dim DateString As String = ""

        With MortCompBO
            .Account1 = MortNode.Attributes.GetNamedItem("Acct1").Value
            ' Account1 is text and Acct1Amount a number. Acct1Amt must be numeric.
            .Acct1Amount = CDbl(MortNode.Attributes.GetNamedItem("Acct1Amt").Value)


            DateString = MortNode.Attributes.GetNamedItem("RequestDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .RequestDate = CDate(DateString)
            End If


            DateString = MortNode.Attributes.GetNamedItem("GoodThruDate").Value
            If DateString.Trim.Length > 0 Then
                ' GoodThruDate fills GoodthroughDate.
                If IsDate(DateString) Then .GoodthroughDate = CDate(DateString)
            End If

        End With
    End Sub

    Protected Sub LoadV500MortgageCompany(ByVal MortNode As XmlNode, ByVal MortCompBO As BO.MortgageCompany)
        Dim DateString As String = ""

        ' Unlike the V400 reader, this one checks its node and does nothing when it is Nothing.
        If MortNode IsNot Nothing Then
            ' The V400 attributes are read first, so a V500 node must also carry every V400
            ' attribute.
            LoadV400TilMortgageCompany(MortNode, MortCompBO)

            With MortCompBO
                ' StatementAmt, PerDiem and FinalAmount are three separate stored values. FinalAmt
                ' is not computed from the other two here.
                .StmtAmt = CDbl(MortNode.Attributes.GetNamedItem("StatementAmt").Value)
                .PerDiem = CDbl(MortNode.Attributes.GetNamedItem("PerDiem").Value)
                .FinalAmt = CDbl(MortNode.Attributes.GetNamedItem("FinalAmount").Value)

                DateString = MortNode.Attributes.GetNamedItem("PaymentReceiptDate").Value
                If DateString.Trim.Length > 0 Then
                    If IsDate(DateString) Then .PaymentReceiptDate = CDate(DateString)
                End If

                .Notes = MortNode.Attributes.GetNamedItem("Notes").Value
            End With

        End If

    End Sub


    Protected Overridable Sub LoadOtherAttorney(ByVal NodeName As String, ByVal AttorneyBO As BO.Attoney)
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        ' NodeName comes from the caller. A missing node returns quietly, while HUD must exist.
        GroupNode = HudNode.SelectSingleNode(NodeName)
        If GroupNode Is Nothing Then Exit Sub

        LoadPartyObject(GroupNode, AttorneyBO)
        LoadPartyAddInfo(GroupNode, AttorneyBO)

        With AttorneyBO
            ' FileNum and Paralegal are required on the attorney node once it exists.
            .FileNum = GroupNode.Attributes.GetNamedItem("FileNum").Value
            .Paralegal = GroupNode.Attributes.GetNamedItem("Paralegal").Value
        End With

    End Sub

    Protected Overridable Sub LoadYourFirm(ByVal NodeName As String, ByVal FirmBO As BO.grpFirm)
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode(NodeName)
        If GroupNode Is Nothing Then Exit Sub


        LoadPartyObject(GroupNode, FirmBO)
        LoadPartyAddInfo(GroupNode, FirmBO)

        With FirmBO
            ' TIN, WebSite, Paralegal and county are required on the firm node once it exists.
            .TIN = GroupNode.Attributes.GetNamedItem("TIN").Value
            .WebSite = GroupNode.Attributes.GetNamedItem("WebSite").Value
            .Paralegal = GroupNode.Attributes.GetNamedItem("Paralegal").Value
            .County = GroupNode.Attributes.GetNamedItem("county").Value
        End With

    End Sub

    Protected Overridable Sub LoadMiscParty(ByVal NodeName As String, ByVal MiscPartyBO As BO.OtherParty)
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode(NodeName)
        If GroupNode Is Nothing Then Exit Sub

        LoadPartyObject(GroupNode, MiscPartyBO)
        LoadPartyAddInfo(GroupNode, MiscPartyBO)

        With MiscPartyBO
            ' FileNum is required on the misc party node once it exists.
            .FileNum = GroupNode.Attributes.GetNamedItem("FileNum").Value
        End With

    End Sub

    Protected Overridable Sub LoadMiscTexts()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("MiscTexts")
        If GroupNode Is Nothing Then Exit Sub

        With Manager.PurchaseBO.MiscTexts
            ' "fld" & 1 gives "fld1". Attributes fld1 to fld10 must all exist.
            .Field1 = GroupNode.Attributes.GetNamedItem("fld" & 1).Value
            .Field2 = GroupNode.Attributes.GetNamedItem("fld" & 2).Value
            .Field3 = GroupNode.Attributes.GetNamedItem("fld" & 3).Value
            .Field4 = GroupNode.Attributes.GetNamedItem("fld" & 4).Value
            .Field5 = GroupNode.Attributes.GetNamedItem("fld" & 5).Value
            .Field6 = GroupNode.Attributes.GetNamedItem("fld" & 6).Value
            .Field7 = GroupNode.Attributes.GetNamedItem("fld" & 7).Value
            .Field8 = GroupNode.Attributes.GetNamedItem("fld" & 8).Value
            .Field9 = GroupNode.Attributes.GetNamedItem("fld" & 9).Value
            .Field10 = GroupNode.Attributes.GetNamedItem("fld" & 10).Value
        End With
    End Sub

    Protected Sub LoadV500MiscTextsData()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("MiscTexts")
        ' Only Notes is read here. Running both MiscTexts readers fills the ten fields and the
        ' notes from one node.
        If GroupNode IsNot Nothing Then

            With Manager.PurchaseBO.MiscTexts
                .Notes = GroupNode.Attributes.GetNamedItem("Notes").Value
            End With

        End If

    End Sub


    Protected Overridable Sub LoadMiscNumbers()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("MiscNumbers")
        If GroupNode Is Nothing Then Exit Sub


        With Manager.PurchaseBO.MiscNumbers
            ' Each of fld1 to fld10 must hold a number, because an empty value throws in CDbl.
            .Field1 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 1).Value)
            .Field2 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 2).Value)
            .Field3 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 3).Value)
            .Field4 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 4).Value)
            .Field5 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 5).Value)
            .Field6 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 6).Value)
            .Field7 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 7).Value)
            .Field8 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 8).Value)
            .Field9 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 9).Value)
            .Field10 = CDbl(GroupNode.Attributes.GetNamedItem("fld" & 10).Value)
        End With

    End Sub

    Protected Overridable Sub LoadMiscDates()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode
        Dim DateString As String = ""

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode("MiscDates")
        If GroupNode Is Nothing Then Exit Sub

        With Manager.PurchaseBO.MiscDates
            ' An empty or unparsable field leaves that date unchanged.
            DateString = GroupNode.Attributes.GetNamedItem("fld" & 1).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field1Date = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("fld" & 2).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field2Date = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("fld" & 3).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field3Date = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("fld" & 4).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field4Date = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("fld" & 5).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field5Date = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("fld" & 6).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field6Date = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("fld" & 7).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field7Date = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("fld" & 8).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field8Date = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("fld" & 9).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field9Date = CDate(DateString)
            End If

            DateString = GroupNode.Attributes.GetNamedItem("fld" & 10).Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .Field10Date = CDate(DateString)
            End If

        End With
    End Sub

    Protected Overridable Sub LoadTitle(ByVal NodeName As String, ByVal TitleBO As BO.Title)
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim GroupNode As XmlNode

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        GroupNode = HudNode.SelectSingleNode(NodeName)
        If GroupNode Is Nothing Then Exit Sub

        LoadPartyObject(GroupNode, TitleBO)
        LoadPartyAddInfo(GroupNode, TitleBO)
        ' Party, contact and V400 title fields are read from the same node in that order.
        LoadTilV400TitleData(GroupNode, TitleBO)


    End Sub

    Private Sub LoadTilV400TitleData(ByVal MyNode As XmlNode, ByVal TitleBO As Title)
        Dim DateString As String = ""

        With TitleBO
            .FileNum = MyNode.Attributes.GetNamedItem("FileNum").Value
            ' InvAmt, SimulPolicyPremium, TotalPremium, TotalOtherCharges and GrandTotal are
            ' stored as read. GrandTotal is not summed here.
            .InvoiceAmt = CDbl(MyNode.Attributes.GetNamedItem("InvAmt").Value)
            ' transType is kept as text here, while the b node's transType is converted with CInt
            ' in LoadV400BGroupData.
            .TransType = MyNode.Attributes.GetNamedItem("transType").Value
            .OwnersPolicyNum = MyNode.Attributes.GetNamedItem("OwnersPolicyNum").Value
            .MortPolicyNum = MyNode.Attributes.GetNamedItem("MortPolicyNum").Value
            .SimultaneousPolicyPremium = CDbl(MyNode.Attributes.GetNamedItem("SimulPolicyPremium").Value)
            .TotalPremium = CDbl(MyNode.Attributes.GetNamedItem("TotalPremium").Value)
            .TotalOtherCharges = CDbl(MyNode.Attributes.GetNamedItem("TotalOtherCharges").Value)
            .GrandTotal = CDbl(MyNode.Attributes.GetNamedItem("GrandTotal").Value)
            .Grantor = MyNode.Attributes.GetNamedItem("Grantor").Value
            .BookNum = MyNode.Attributes.GetNamedItem("BookNum").Value
            .DeedPageNum = MyNode.Attributes.GetNamedItem("DeedPageNum").Value

            DateString = MyNode.Attributes.GetNamedItem("DeedDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .DeedDate = CDate(DateString)
            End If

            DateString = MyNode.Attributes.GetNamedItem("RecordingDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .RecordingDate = CDate(DateString)
            End If

        End With

    End Sub

    Protected Sub LoadV500TitleData(ByVal TitleNode As XmlNode, ByVal TitleBO As BO.Title)
        Dim DateString As String = ""

        ' The V400 title attributes are read first and are required on a V500 node as well.
        LoadTilV400TitleData(TitleNode, TitleBO)

        With TitleBO

            DateString = TitleNode.Attributes.GetNamedItem("CommitmentDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .CommitmentDate = CDate(DateString)
            End If

            DateString = TitleNode.Attributes.GetNamedItem("PolicyDate").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .PolicyDate = CDate(DateString)
            End If

            .Notes = TitleNode.Attributes.GetNamedItem("Notes").Value

        End With

    End Sub


    ''' <summary>
    ''' The base reads nothing. A subclass that stores survey data overrides this.
    ''' </summary>
    Protected Overridable Sub LoadSurveyItems(ByVal NodeName As String, ByVal BO As BO.Survey)

    End Sub


    ''' <summary>
    ''' The base reads nothing. A subclass that stores office data overrides this.
    ''' </summary>
    Protected Overridable Sub LoadOffice(ByVal NodeName As String, ByVal BO As BO.Office)

    End Sub

    ''' <summary>
    ''' The Nothing checks run after the nodes have already been read, so valdalor and HUD must
    ''' exist before this point.
    ''' </summary>
    Protected Overridable Sub LoadDocuments()
        Dim MainNode As XmlNode = Nothing
        Dim HudsNode As XmlNode = Nothing
        Dim DocsNode As XmlNode = Nothing
        Dim DocNode As XmlNode
        Dim MyDocObj As BO.Document
        Dim NodeCount As Integer
        Dim c As Long
        Dim DocText As String

        ' valdalor and HUD are dereferenced on these lines, before the checks below.
        MainNode = xmlDoc_.SelectSingleNode("valdalor")
        HudsNode = MainNode.SelectSingleNode("HUD")
        DocsNode = HudsNode.SelectSingleNode("Documents")

        If MainNode Is Nothing Then
            Exit Sub
        End If

        If HudsNode Is Nothing Then
            Exit Sub
        End If

        If DocsNode Is Nothing Then
            Exit Sub
        End If

        DocNode = Nothing
        MyDocObj = Nothing
        ' Each child of Documents becomes one Document. Each child must be an element with DocID,
        ' DocName, DocShowPath and DocFullPath.
        NodeCount = DocsNode.ChildNodes.Count
        DocText = ""

        For c = 0 To NodeCount - 1
            DocNode = DocsNode.ChildNodes(CInt(c))

            With DocNode.Attributes
                ' The text is fetched before the Document is built, so the override sees the
                ' node while the attribute reads follow.
                DocText = GetDocumentRTFString(DocNode)
                ' DocID must be in GUID format, because New Guid throws FormatException
                ' otherwise.
                MyDocObj = New BO.Document(New Guid(.GetNamedItem("DocID").Value.ToString()), .GetNamedItem("DocName").Value.ToString(),
                                           .GetNamedItem("DocShowPath").Value.ToString(), .GetNamedItem("DocFullPath").Value.ToString(),
                                           DocText)
            End With
            ' Documents are appended. Nothing in this method clears earlier ones.
            CaseManager_.PurchaseBO.Documents.AddDocument(MyDocObj)
        Next

    End Sub

    ''' <summary>
    ''' The tasks table is replaced only when a tasks node exists.
    ''' </summary>
    Protected Overridable Sub LoadTasks()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim TasksNode As XmlNode
        Dim TaskNode As XmlNode
        Dim TaskCount As Integer
        Dim TaskID, Description, DueDateStr, Assigned, Notes As String
        Dim DueDate As String = ""
        Dim CaseTypeID As Constants.CaseType
        Dim TaskPriorityTypeID As Constants.TaskPriorityType
        Dim TaskStatus As Boolean
        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        TasksNode = HudNode.SelectSingleNode("tasks")


        If TasksNode IsNot Nothing Then
            TaskCount = TasksNode.ChildNodes.Count
            ' Rows are cleared only when a tasks node exists.
            CaseManager_.PurchaseBO.GroupTasks.ClearDataTable()
            Dim v As Long
            DueDateStr = ""
            For v = 0 To TaskCount - 1

                TaskNode = TasksNode.ChildNodes(CInt(v))
                Dim xmlAttribColl As XmlAttributeCollection = TaskNode.Attributes
                With xmlAttribColl
                    ' DueDate is reset for each task, so a task without a usable date never
                    ' inherits one from the task before it.
                    DueDate = ""
                    TaskID = .GetNamedItem("TaskID").Value.ToString()
                    Description = .GetNamedItem("Description").Value.ToString()
                    Assigned = .GetNamedItem("Assigned").Value.ToString()
                    ' DueDate is the one optional attribute on a task row. Every other
                    ' attribute read here must exist.
                    If Not .GetNamedItem("DueDate") Is Nothing Then
                        DueDateStr = .GetNamedItem("DueDate").Value.ToString
                        If DueDateStr.Trim.Length > 0 Then
                            If IsDate(DueDateStr) Then
                                ' A valid due date is parsed and turned back into text with
                                ' CStr. It ends up in the current culture's date format, not
                                ' the file's. Blank or unparsable text gives "".
                                DueDate = CStr(CDate(DueDateStr))
                            End If
                        End If

                    End If

                    ' TaskPriorityTypeID and CaseTypeID must be numeric text for these enum
                    ' conversions.
                    TaskPriorityTypeID = CType(.GetNamedItem("TaskPriorityTypeID").Value, Constants.TaskPriorityType)
                    CaseTypeID = CType(.GetNamedItem("CaseTypeID").Value, Constants.CaseType)
                    TaskStatus = CBool(.GetNamedItem("Status").Value)
                    Notes = .GetNamedItem("Notes").Value.ToString()
                    ' DueDate is passed as text, either "" or the date re-rendered in the current
                    ' culture.
                    CaseManager_.PurchaseBO.GroupTasks.AddNew(TaskID, Description, Assigned, TaskPriorityTypeID, CaseTypeID, DueDate, TaskStatus, Notes)

                End With
            Next
        End If


    End Sub

    ''' <summary>
    ''' The linked documents table is replaced only when a LINKEDDOCS node exists.
    ''' </summary>
    Protected Overridable Sub LoadLinkedDocs()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim LinkedDocsNode As XmlNode
        Dim LinkedDocNode As XmlNode
        Dim LinkedDocCount As Integer
        Dim LinkedDocID, Name, Description, Owner, Path As String
        Dim mDate As String = ""
        Dim DateStr As String = ""

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        LinkedDocsNode = HudNode.SelectSingleNode("LINKEDDOCS")


        If LinkedDocsNode IsNot Nothing Then
            LinkedDocCount = LinkedDocsNode.ChildNodes.Count
            ' Rows are cleared only when LINKEDDOCS exists.
            CaseManager_.PurchaseBO.GroupLinkedDocs.ClearDataTable()

            Dim s As Long
            mDate = ""
            For s = 0 To LinkedDocCount - 1

                LinkedDocNode = LinkedDocsNode.ChildNodes(CInt(s))
                Dim xmlAttribColl As XmlAttributeCollection = LinkedDocNode.Attributes
                With xmlAttribColl
                    ' mDate is reset for each row so an undated document never reuses an
                    ' earlier date.
                    mDate = ""
                    LinkedDocID = .GetNamedItem("LinkedDocID").Value.ToString
                    Name = .GetNamedItem("Name").Value.ToString
                    Description = .GetNamedItem("Description").Value.ToString
                    Owner = .GetNamedItem("Owner").Value.ToString
                    ' Date is optional on a linked document. When it is present, the value is
                    ' re-rendered in the current culture as in LoadTasks.
                    If Not .GetNamedItem("Date") Is Nothing Then
                        DateStr = .GetNamedItem("Date").Value.ToString
                        If DateStr.Trim.Length > 0 Then
                            If IsDate(DateStr) Then mDate = CStr(CDate(DateStr))
                        End If
                    End If

                    Path = .GetNamedItem("Path").Value.ToString

                    ' AddNew takes the date before Owner and Description, an order different from
                    ' the reads above.
                    CaseManager_.PurchaseBO.GroupLinkedDocs.AddNew(LinkedDocID, Name, mDate, Owner, Description, Path)

                End With
            Next

        End If
    End Sub

    Protected Overridable Sub LoadLenderItems()
        Dim MainParentNode As XmlNode
        Dim HudNode As XmlNode
        Dim LenderItemsNode As XmlNode
        Dim ItemNode As XmlNode
        Dim ItemCount As Integer
        Dim LineID, Description, Payor As String
        Dim Amount As Double

        MainParentNode = xmlDoc_.SelectSingleNode("valdalor")
        HudNode = MainParentNode.SelectSingleNode("HUD")
        LenderItemsNode = HudNode.SelectSingleNode("LenderItems")


        If LenderItemsNode IsNot Nothing Then
            ItemCount = LenderItemsNode.ChildNodes.Count
            CaseManager_.PurchaseBO.GroupLenderItems.ClearDataTable()
            Dim n As Long

            For n = 0 To ItemCount - 1

                ItemNode = LenderItemsNode.ChildNodes(CInt(n))
                Amount = 0
                Dim xmlAttribColl As XmlAttributeCollection = ItemNode.Attributes
                With xmlAttribColl
                    LineID = .GetNamedItem("LineID").Value.ToString()
                    Description = .GetNamedItem("Description").Value.ToString()
                    Payor = .GetNamedItem("Payor").Value.ToString()
                    ' A blank Amount gives 0, because Amount is reset at the top of each row.
                    If .GetNamedItem("Amount").Value.ToString.Trim.Length > 0 Then
                        Amount = CDbl(.GetNamedItem("Amount").Value)
                    End If
                    ' Rows are added to a table cleared above, and SaveToCache follows once
                    ' the loop ends.
                    CaseManager_.PurchaseBO.GroupLenderItems.AddNew(LineID, Description, Payor, Amount)

                End With
            Next
            ' The cache is written once, after all rows are added.
            CaseManager_.PurchaseBO.GroupLenderItems.SaveToCache()
        End If


    End Sub

    Protected Sub LoadMoreData(ByVal ObjectMore As BO.BaseMore, ByVal GroupMoreNode As XmlNode)
        Dim MoreDataCount As Integer
        Dim MoreRow As DataRow
        Dim GroupMore As XmlNode
        Dim n As Long

        ' A missing More node leaves the table untouched and skips AcceptChanges.
        If GroupMoreNode IsNot Nothing Then

            MoreDataCount = GroupMoreNode.ChildNodes.Count
            For n = 0 To MoreDataCount - 1
                MoreRow = ObjectMore.DataTable.NewRow()
                GroupMore = GroupMoreNode.ChildNodes(CInt(n))
                MoreRow("LineID") = GroupMore.Attributes.GetNamedItem("LineID").Value
                MoreRow("Description") = GroupMore.Attributes.GetNamedItem("Description").Value
                MoreRow("Payor") = GroupMore.Attributes.GetNamedItem("Payor").Value
                MoreRow("NetFlag") = CBool(GroupMore.Attributes.GetNamedItem("NetFlag").Value)
                ' AmountB and AmountS are stored as text, and the column does any conversion.
                MoreRow("AmountB") = GroupMore.Attributes.GetNamedItem("AmountB").Value
                MoreRow("AmountS") = GroupMore.Attributes.GetNamedItem("AmountS").Value
                ' AcceptChanges below acts on every row in the table, not only the ones added
                ' here, so earlier pending edits are committed as well.
                ObjectMore.DataTable.Rows.Add(MoreRow)
            Next
            ' AcceptChanges marks the loaded rows Unchanged, so they do not count as pending
            ' edits.
            ObjectMore.DataTable.AcceptChanges()
        End If

    End Sub

    Protected Sub LoadMoreDescAmtNetData(ByVal ObjectMore As BO.DescAmountMoreBase, ByVal GroupMoreNode As XmlNode)
        Dim MoreDataCount As Integer
        Dim MoreRow As DataRow
        Dim GroupMore As XmlNode
        Dim n As Long

        If GroupMoreNode IsNot Nothing Then

            MoreDataCount = GroupMoreNode.ChildNodes.Count
            For n = 0 To MoreDataCount - 1
                MoreRow = ObjectMore.DataTable.NewRow()
                GroupMore = GroupMoreNode.ChildNodes(CInt(n))
                MoreRow("LineID") = GroupMore.Attributes.GetNamedItem("LineID").Value
                MoreRow("Description") = GroupMore.Attributes.GetNamedItem("Description").Value
                MoreRow("NetFlag") = CBool(GroupMore.Attributes.GetNamedItem("NetFlag").Value)
                ' amount is copied as text, and the column converts it.
                MoreRow("amount") = GroupMore.Attributes.GetNamedItem("amount").Value
                ObjectMore.DataTable.Rows.Add(MoreRow)
            Next
            ' The loaded rows are marked Unchanged, as in LoadMoreData.
            ObjectMore.DataTable.AcceptChanges()
        End If

    End Sub

    Protected Sub LoadMoreDescMthsRateAmtData(ByVal ObjectMore As BO.DescMthsRateAmtMoreBase, ByVal GroupMoreNode As XmlNode)
        Dim MoreDataCount As Integer
        Dim MoreRow As DataRow
        Dim GroupMore As XmlNode
        Dim n As Long

        If GroupMoreNode IsNot Nothing Then

            MoreDataCount = GroupMoreNode.ChildNodes.Count
            For n = 0 To MoreDataCount - 1
                MoreRow = ObjectMore.DataTable.NewRow()
                GroupMore = GroupMoreNode.ChildNodes(CInt(n))
                MoreRow("LineID") = GroupMore.Attributes.GetNamedItem("LineID").Value
                MoreRow("Description") = GroupMore.Attributes.GetNamedItem("Description").Value
                ' Months, Rate and amount are copied as text, and the columns convert them.
                MoreRow("Months") = GroupMore.Attributes.GetNamedItem("Months").Value
                MoreRow("Rate") = GroupMore.Attributes.GetNamedItem("Rate").Value
                MoreRow("amount") = GroupMore.Attributes.GetNamedItem("amount").Value
                ObjectMore.DataTable.Rows.Add(MoreRow)
            Next
            ' The loaded rows are marked Unchanged, as in LoadMoreData.
            ObjectMore.DataTable.AcceptChanges()
        End If

    End Sub

    Protected Sub LoadDescAmt(ByVal line As BO.DescAmt, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        Dim SubNode As XmlNode

        ' A missing child leaves the line unchanged.
        SubNode = parentNode.SelectSingleNode(childNodeName)
        If SubNode IsNot Nothing Then
            line.Description = SubNode.Attributes.GetNamedItem("description").Value
            ' description is set before amount, so a non-numeric amount leaves the new description
            ' next to the old amount.
            line.Amount = CDbl(SubNode.Attributes.GetNamedItem("amount").Value)
        End If

    End Sub

    Protected Sub LoadDateRangeDescAmt(ByVal line As BO.DateRangeDescAmt, ByVal Node As XmlNode)

        Dim DateString As String = ""

        With line
            ' The node must not be Nothing. Amount and description are required; the dates may
            ' be blank.
            .Amount = CDbl(Node.Attributes.GetNamedItem("amount").Value)
            .Description = Node.Attributes.GetNamedItem("description").Value
            DateString = Node.Attributes.GetNamedItem("from").Value
            If DateString.Trim.Length > 0 Then
                ' A blank or unparsable date leaves that end of the range unchanged.
                If IsDate(DateString) Then .FromDate = CDate(DateString)
            End If

            DateString = Node.Attributes.GetNamedItem("to").Value
            If DateString.Trim.Length > 0 Then
                If IsDate(DateString) Then .ToDate = CDate(DateString)
            End If

        End With

    End Sub

    Protected Sub LoadDescPayorNetBorrowerSellerNode(ByVal line As BO.DescPayorNetBorroSeller,
                                ByVal parentNode As XmlNode, ByVal childNodeName As String, Optional ByVal LoadIncludeValue As Boolean = True)
        Dim SubNode As XmlNode

        SubNode = parentNode.SelectSingleNode(childNodeName)

        ' A missing child leaves the line unchanged. With LoadIncludeValue False, the include
        ' attribute may be absent.
        If SubNode IsNot Nothing Then
            line.Description = SubNode.Attributes.GetNamedItem("description").Value
            line.Payor = SubNode.Attributes.GetNamedItem("payor").Value
            line.Net = CBool(SubNode.Attributes.GetNamedItem("net").Value)
            line.BorrowerAmt = CDbl(SubNode.Attributes.GetNamedItem("borrowerFund").Value)
            line.SellerAmt = CDbl(SubNode.Attributes.GetNamedItem("sellerFund").Value)
            If LoadIncludeValue Then

                ' With the default True, include is required, and CBool throws on empty text.
                line.Include = CBool(SubNode.Attributes.GetNamedItem("include").Value)

            End If

        End If

    End Sub

    ''' <summary>
    ''' The encoding and passphrase are fixed here and are not taken from the file.
    ''' </summary>
    Protected Function GetDecompressdString(ByVal CompressedStr As String) As String
        Dim UnCompressedStr As String = ""

        ' A new StringCompression is created on each call with UTF-8, so no state carries over
        ' between calls.
        Dim StringCompressor As New StringCompression(Encoding.UTF8)
        With StringCompressor
            .Passphrase = "<compression-passphrase>"
            .Compressed = CompressedStr
            UnCompressedStr = .UnCompressed
        End With
        ' The text returned by UnCompressed is passed back unchanged.
        Return UnCompressedStr

    End Function


#End Region


End Class
