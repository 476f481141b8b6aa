' Reads a version-5 case file into the CaseManager's PurchaseBO. Load is the entry point: it walks
' every section in a fixed order, alternating base-class loaders with the local ones. Each local
' loader follows the same pattern. It runs the base loader, looks up valdalor/HUD and one child
' node, then copies that node's attributes onto the matching business object. The Protected
' Overrides replace the base behaviour for party-like nodes, so calls made from the base class
' also reach them. A missing section node is skipped, but once a node exists, the attributes each
' loader reads from it are expected to be present.
Imports System.Xml
Imports ElbeZa.HUD.Common

Public Class Ver500
    Inherits ElbeZa.HUD.BO.BaseHudRefFile

#Region "Read XML"

    ''' <summary>
    ''' Only passes the manager and file name to the base class, which owns XmlDoc and Manager.
    ''' Nothing is read until Load is called.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager, ByVal FileName As String)
        MyBase.New(CManager, FileName)
    End Sub

    ''' <summary>
    ''' Calls prefixed Me. go to the local versions below, each of which runs the base loader first
    ''' and then adds the version-5 fields. Calls prefixed MyBase. use the base behaviour unchanged.
    ''' The party groups, the numbered HUD sections, the named parties and then the miscellaneous
    ''' data are filled in this exact sequence.
    ''' </summary>
    Friend Overrides Sub Load()
        Me.LoadMainNode()
        Me.LoadBGroup()

        Me.LoadBorrowerGroup()
        Me.LoadSellerGroup()
        Me.LoadLenderGroup()
        MyBase.LoadCaseLender2()
        Me.LoadPropertyGroup()
        Me.LoadSettlementAgentGroup()

        MyBase.Load100Group()
        MyBase.Load200Group()
        MyBase.Load400Group()
        MyBase.Load500Group()
        Me.Load700Group()
        Me.Load800Group()
        MyBase.Load900Group()
        MyBase.Load1000Group()
        Me.Load1100Group()
        Me.Load1200Group()
        Me.Load1300Group()
        Me.Load1400Group()
        MyBase.Load1500Group()
        MyBase.Load1600Group()

        Me.LoadMortgageCompany("MortComp1", Me.Manager.PurchaseBO.CaseMortgageCompany1)
        Me.LoadMortgageCompany("MortComp2", Me.Manager.PurchaseBO.CaseMortgageCompany2)
        Me.LoadOtherAttorney("OtherAttorney", Me.Manager.PurchaseBO.OtherAttorney)
        Me.LoadYourFirm("YourFirm", Me.Manager.PurchaseBO.Firm)

        Me.LoadMiscParty("Realtor1", Me.Manager.PurchaseBO.Realtor1)
        Me.LoadMiscParty("Realtor2", Me.Manager.PurchaseBO.Realtor2)

        Me.LoadTitle("Title", Me.Manager.PurchaseBO.CaseTitle)

        Me.LoadOffice("Recording_Office", Me.Manager.PurchaseBO.RecordingOffice)
        Me.LoadOffice("Tax_Office", Me.Manager.PurchaseBO.TaxOffice)

        Me.LoadMiscParty("MiscParty1", Me.Manager.PurchaseBO.MiscParty1)
        Me.LoadMiscParty("MiscParty2", Me.Manager.PurchaseBO.MiscParty2)
        Me.LoadMiscParty("MiscParty3", Me.Manager.PurchaseBO.MiscParty3)

        Me.LoadMiscTexts()
        MyBase.LoadMiscNumbers()
        MyBase.LoadMiscDates()
        MyBase.LoadTaxProration()
        Me.LoadGFE()
        MyBase.LoadManualGFE()
        MyBase.LoadLoanTerm()
        MyBase.LoadSetOffs()
        Me.LoadMiscItems()
        MyBase.LoadStateCharges()
        MyBase.LoadLedger()
        MyBase.Load1099s()
        MyBase.LoadDocuments()
        MyBase.LoadTasks()
        MyBase.LoadLinkedDocs()
        ' Resolves to the private LoadStateCharges below, which runs the base state-charge loader
        ' and then LoadV500StateCharges.
        Me.LoadStateCharges()

        MyBase.LoadLenderItems()

        ' Survey is the last section read. LoadSurveyItems is an override, so it reads FileNum,
        ' InvAmt and Notes from the Survey node.
        Me.LoadSurveyItems("Survey", Me.Manager.PurchaseBO.Survey)
    End Sub

    ''' <summary>
    ''' Private and named like the base method, so it hides the base one only for calls made inside
    ''' this class. The same holds for the other private loaders below.
    ''' </summary>
    Private Sub LoadMainNode()
        MyBase.LoadMainNode()
        ' The valdalor root is not checked. A missing HUD node only skips the case notes here,
        ' but the later loaders assume HUD exists.
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        'Notes
        If Not hudNode Is Nothing Then
            With Me.Manager.PurchaseBO
                ' Once HUD exists, it must carry a CaseNotes attribute.
                .CaseNotes = hudNode.Attributes.GetNamedItem("CaseNotes").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Layers three sets of fields in order: the base B group, then the version-4 additions, then
    ''' the version-5 additions.
    ''' </summary>
    Private Sub LoadBGroup()
        MyBase.LoadBGroup()

        Me.LoadV400BGroupData()
        Me.LoadV500BGroupData()
    End Sub

    ''' <summary>
    ''' Adds county, ID, use type, assessed value, new-construction flag and notes on top of what
    ''' the base loader reads from the "g" node.
    ''' </summary>
    Private Sub LoadPropertyGroup()
        MyBase.LoadPropertyGroup()

        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim propertyNode As System.Xml.XmlNode = hudNode.SelectSingleNode("g")

        If Not propertyNode Is Nothing Then
            With Me.Manager.PurchaseBO.PropertyLocation
                .County = propertyNode.Attributes.GetNamedItem("county").Value
                .IDNO = propertyNode.Attributes.GetNamedItem("IDNO").Value
                .UseType = propertyNode.Attributes.GetNamedItem("UseType").Value
                ' Attribute values are strings, and these assignments rely on VB's implicit
                ' conversion to each property's type. The text must therefore convert, for example
                ' "150000" for a numeric value or "True" for a flag.
                .AssessedValue = propertyNode.Attributes.GetNamedItem("AssessedValue").Value
                .IsNewConstruction = propertyNode.Attributes.GetNamedItem("NewConstruction").Value
                .Notes = propertyNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If
    End Sub

    Private Sub LoadBorrowerGroup()
        MyBase.LoadBorrowerGroup()
        Dim borrowerNode As System.Xml.XmlNode

        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        ' The borrower lives under the single-letter element "d". The seller uses "e", the lender
        ' "f", the property "g" and the settlement agent "h".
        borrowerNode = hudNode.SelectSingleNode("d")

        If Not borrowerNode Is Nothing Then
            ' The extra party fields go first, then the version-4 borrower fields, and finally
            ' Notes.
            Me.LoadPartyAddInfo(borrowerNode, Me.Manager.PurchaseBO.Borrower)
            Me.LoadV400BorrowerGroupData(borrowerNode)

            With Me.Manager.PurchaseBO.Borrower
                .Notes = borrowerNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If
    End Sub

    Private Sub LoadSellerGroup()
        MyBase.LoadSellerGroup()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim sellerNode As System.Xml.XmlNode = hudNode.SelectSingleNode("e")

        ' This call comes before the null check. The local LoadPartyAddInfo reads "cell" only when
        ' the node is not Nothing, and it passes the node to the base version in either case.
        Me.LoadPartyAddInfo(sellerNode, Me.Manager.PurchaseBO.Seller)
        If Not sellerNode Is Nothing Then
            Me.LoadV400SellerGroupData(sellerNode)

            With Me.Manager.PurchaseBO.Seller
                .Notes = sellerNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If

    End Sub

    Private Sub LoadLenderGroup()
        MyBase.LoadLenderGroup()
        Dim lenderNode As System.Xml.XmlNode

        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        ' The mortgage broker is nested inside the lender node, so it is read only when "f"
        ' exists.
        lenderNode = hudNode.SelectSingleNode("f")
        If Not lenderNode Is Nothing Then
            Me.LoadPartyAddInfo(lenderNode, Me.Manager.PurchaseBO.Lender)
            Me.LoadV400LenderGroupData(lenderNode)

            With Me.Manager.PurchaseBO.Lender
                .Notes = lenderNode.Attributes.GetNamedItem("Notes").Value
                Dim mBrokerNode As System.Xml.XmlNode = lenderNode.SelectSingleNode("MortgageBroker")

                If Not mBrokerNode Is Nothing Then
                    ' The broker is filled the same way as the other named parties: the party
                    ' fields first, then the additional info including "cell".
                    LoadPartyObject(mBrokerNode, Me.Manager.PurchaseBO.Lender.MortgageBroker)
                    LoadPartyAddInfo(mBrokerNode, Me.Manager.PurchaseBO.Lender.MortgageBroker)
                End If
            End With
        End If
    End Sub

    Private Sub LoadSettlementAgentGroup()
        MyBase.LoadSettlementAgentGroup()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim agentNode As System.Xml.XmlNode = hudNode.SelectSingleNode("h")

        ' Like the seller call, this runs whether or not "h" was found, and relies on
        ' LoadPartyAddInfo's handling of a Nothing node.
        Me.LoadPartyAddInfo(agentNode, Me.Manager.PurchaseBO.SettlementAgent)
    End Sub

    Private Sub Load700Group()
        MyBase.Load700Group()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        Dim groupNode As System.Xml.XmlNode = hudNode.SelectSingleNode("n700")

        If Not groupNode Is Nothing Then
            ' When n700 exists, its "price" child must also exist, because its attributes are read
            ' without a check.
            Dim sectionNode As System.Xml.XmlNode = groupNode.SelectSingleNode("price")
            With Me.Manager.PurchaseBO.Group700
                .Percentage701 = sectionNode.Attributes.GetNamedItem("Broker701Pct").Value
                .IsConcessionPercentage = sectionNode.Attributes.GetNamedItem("ConcessionPctFlag").Value
            End With
        End If
    End Sub

    Private Sub Load800Group()
        MyBase.Load800Group()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        Dim groupNode As System.Xml.XmlNode = hudNode.SelectSingleNode("n800")


        If Not groupNode Is Nothing Then
            With Me.Manager.PurchaseBO.Group800
                ' N801Note sits directly on the n800 node. Only the extra "More" rows come from a
                ' child node.
                .Line1Note = groupNode.Attributes.GetNamedItem("N801Note").Value
                Dim moreNode As System.Xml.XmlNode = groupNode.SelectSingleNode("More")
                ' moreNode is passed to LoadMoreData without a check, so it may be Nothing when
                ' n800 has no More child.
                Me.LoadMoreData(.More, moreNode)
            End With
        End If
    End Sub

    Private Sub Load1100Group()
        MyBase.Load1100Group()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        Dim groupNode As System.Xml.XmlNode = hudNode.SelectSingleNode("n1100")


        If Not groupNode Is Nothing Then
            With Me.Manager.PurchaseBO.Group1100
                .OtherCharges = groupNode.Attributes.GetNamedItem("OtherCharges").Value
                ' This holds the flag for auto-calculating the line-1 borrower amount, stored as
                ' the attribute's text converted to the property type.
                .AutoCalcLine1BorroAmount = groupNode.Attributes.GetNamedItem("AutoCalcL1BAmt").Value
            End With
        End If
    End Sub

    Private Sub Load1200Group()
        MyBase.Load1200Group()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        Dim groupNode As System.Xml.XmlNode = hudNode.SelectSingleNode("n1200")
        If Not groupNode Is Nothing Then
            ' Once n1200 exists, both n1206 and n1207 must exist. Their five attributes are read
            ' unguarded.
            Dim line6Node As System.Xml.XmlNode = groupNode.SelectSingleNode("n1206")
            Dim line7Node As System.Xml.XmlNode = groupNode.SelectSingleNode("n1207")

            With Me.Manager.PurchaseBO.Group1200
                'Line 6 Data
                .Line6.Description = line6Node.Attributes.GetNamedItem("description").Value
                .Line6.Net = line6Node.Attributes.GetNamedItem("net").Value
                .Line6.BorrowerAmt = line6Node.Attributes.GetNamedItem("borrowerFund").Value
                .Line6.SellerAmt = line6Node.Attributes.GetNamedItem("sellerFund").Value
                ' IncludeTo belongs to the group object, not the line object, so each line's value
                ' lands in a separate group property (L6IncludeTo and L7IncludeTo).
                .L6IncludeTo = line6Node.Attributes.GetNamedItem("IncludeTo").Value

                'Line 7 Data
                .Line7.Description = line7Node.Attributes.GetNamedItem("description").Value
                .Line7.Net = line7Node.Attributes.GetNamedItem("net").Value
                .Line7.BorrowerAmt = line7Node.Attributes.GetNamedItem("borrowerFund").Value
                .Line7.SellerAmt = line7Node.Attributes.GetNamedItem("sellerFund").Value
                .L7IncludeTo = line7Node.Attributes.GetNamedItem("IncludeTo").Value

                Dim moreNode As System.Xml.XmlNode = groupNode.SelectSingleNode("More")
                Me.LoadMoreData(.More, moreNode)
            End With
        End If
    End Sub

    Private Sub Load1300Group()
        MyBase.Load1300Group()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        Dim groupNode As System.Xml.XmlNode = hudNode.SelectSingleNode("n1300")


        If Not groupNode Is Nothing Then
            With Me.Manager.PurchaseBO.Group1300
                Me.LoadDescPayorNetBorrowerSellerNode(.Line6, groupNode, "n1306", True)
                Me.LoadDescPayorNetBorrowerSellerNode(.Line7, groupNode, "n1307", True)
                Me.LoadDescPayorNetBorrowerSellerNode(.Line8, groupNode, "n1308", True)

                Dim moreNode As System.Xml.XmlNode = groupNode.SelectSingleNode("More")
                Me.LoadMoreData(.More, moreNode)
            End With

        End If
    End Sub

    Private Sub Load1400Group()
        MyBase.Load1400Group()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        Dim groupNode As System.Xml.XmlNode = hudNode.SelectSingleNode("n1400")

        If Not groupNode Is Nothing Then
            With Me.Manager.PurchaseBO.Group1400
                ' These are the three print flags for paid-outside-closing amounts, one each for
                ' buyer, seller and lender.
                .POCBuyer = groupNode.Attributes.GetNamedItem("PrintBPOC").Value
                .POCSeller = groupNode.Attributes.GetNamedItem("PrintSPOC").Value
                .POCLender = groupNode.Attributes.GetNamedItem("PrintLPOC").Value
            End With
        End If
    End Sub

    Private Sub LoadGFE()
        MyBase.LoadGFE()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")

        ' The GFE node adds comparison and print options on top of what MyBase.LoadGFE reads.
        ' MyBase.LoadManualGFE runs next in Load.
        Dim groupNode As System.Xml.XmlNode = hudNode.SelectSingleNode("GFE")
        If Not groupNode Is Nothing Then
            With Me.Manager.PurchaseBO.GroupGFE
                .ManualCompare = groupNode.Attributes.GetNamedItem("ManualCompare").Value
                .GfeHudNegPrintOption = groupNode.Attributes.GetNamedItem("GfeNegPrintOpt").Value
                .AutoGFEPrint = groupNode.Attributes.GetNamedItem("AutoGFEPrint").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs the base state-charge loader again, then the version-5 step. Load calls
    ''' MyBase.LoadStateCharges earlier as well.
    ''' </summary>
    Private Sub LoadStateCharges()
        MyBase.LoadStateCharges()
        Me.LoadV500StateCharges()
    End Sub
#End Region

    ''' <summary>
    ''' The result depends only on the row's TolCatID attribute, and toleranceType plays no part in
    ''' it. The numeric text is converted implicitly to the enum, so "2" yields the member whose
    ''' value is 2. The initial None is always overwritten, so a row without TolCatID does not fall
    ''' back to None.
    ''' </summary>
    Friend Overrides Function GetToleranceCategory(ByVal GFERowNode As System.Xml.XmlNode, ByVal toleranceType As grpGFE.ToleranceType) As grpGFE.GfeTolCategoryType
        Dim returnValue As grpGFE.GfeTolCategoryType = grpGFE.GfeTolCategoryType.None
        Dim rowAttributes As Xml.XmlAttributeCollection = GFERowNode.Attributes
        returnValue = rowAttributes.GetNamedItem("TolCatID").Value
        Return returnValue
    End Function

    ''' <summary>
    ''' Being an override that does not call MyBase, this fully replaces the base mortgage-company
    ''' loader. The node is located by the name passed in, such as "MortComp1".
    ''' </summary>
    Protected Overrides Sub LoadMortgageCompany(ByVal NodeName As String, ByVal MortCompBO As MortgageCompany)
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim mortCopNode As System.Xml.XmlNode = hudNode.SelectSingleNode(NodeName)

        If Not mortCopNode Is Nothing Then
            Me.LoadPartyObject(mortCopNode, MortCompBO)
            Me.LoadPartyAddInfo(mortCopNode, MortCompBO)
            ' Fills the version-5 mortgage-company fields after the shared party fields and the
            ' "cell" value are in place.
            Me.LoadV500MortgageCompany(mortCopNode, MortCompBO)
        End If
    End Sub

    ''' <summary>
    ''' The node must carry FileNum, Paralegal and Notes whenever it is present.
    ''' </summary>
    Protected Overrides Sub LoadOtherAttorney(ByVal NodeName As String, ByVal AttorneyBO As Attoney)
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim attorneyNode As System.Xml.XmlNode = hudNode.SelectSingleNode(NodeName)

        If Not attorneyNode Is Nothing Then
            Me.LoadPartyObject(attorneyNode, AttorneyBO)
            Me.LoadPartyAddInfo(attorneyNode, AttorneyBO)

            With AttorneyBO
                .FileNum = attorneyNode.Attributes.GetNamedItem("FileNum").Value
                .Paralegal = attorneyNode.Attributes.GetNamedItem("Paralegal").Value
                .Notes = attorneyNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shared by both realtors and the three misc parties, which Load passes in by node name.
    ''' </summary>
    Protected Overrides Sub LoadMiscParty(ByVal NodeName As String, ByVal MiscPartyBO As OtherParty)
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim partyNode As System.Xml.XmlNode = hudNode.SelectSingleNode(NodeName)

        If Not partyNode Is Nothing Then
            Me.LoadPartyObject(partyNode, MiscPartyBO)
            Me.LoadPartyAddInfo(partyNode, MiscPartyBO)

            With MiscPartyBO
                .FileNum = partyNode.Attributes.GetNamedItem("FileNum").Value
                ' InvAmt is the only optional attribute in this loader. When it is absent, the
                ' object's existing InvoiceAmt is left untouched, while FileNum and Notes are
                ' required.
                If Not partyNode.Attributes.GetNamedItem("InvAmt") Is Nothing Then
                    .InvoiceAmt = partyNode.Attributes.GetNamedItem("InvAmt").Value
                End If

                .Notes = partyNode.Attributes.GetNamedItem("Notes").Value

            End With
        End If
    End Sub

    ''' <summary>
    ''' The base misc texts load first, then the version-5 additions.
    ''' </summary>
    Protected Overrides Sub LoadMiscTexts()
        MyBase.LoadMiscTexts()
        Me.LoadV500MiscTextsData()
    End Sub

    ''' <summary>
    ''' After the party fields and "cell", every title-specific field comes from LoadV500TitleData.
    ''' </summary>
    Protected Overrides Sub LoadTitle(ByVal NodeName As String, ByVal TitleBO As Title)
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim titleNode As System.Xml.XmlNode = hudNode.SelectSingleNode(NodeName)

        If Not titleNode Is Nothing Then
            Me.LoadPartyObject(titleNode, TitleBO)
            Me.LoadPartyAddInfo(titleNode, TitleBO)

            Me.LoadV500TitleData(titleNode, TitleBO)
        End If
    End Sub

    Protected Overrides Sub LoadSurveyItems(ByVal NodeName As String, ByVal SurveyBO As Survey)
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim surveyNode As System.Xml.XmlNode = hudNode.SelectSingleNode(NodeName)

        If Not surveyNode Is Nothing Then
            Me.LoadPartyObject(surveyNode, SurveyBO)
            Me.LoadPartyAddInfo(surveyNode, SurveyBO)

            With SurveyBO
                .FileNum = surveyNode.Attributes.GetNamedItem("FileNum").Value
                ' Unlike in LoadMiscParty, InvAmt here is read without a presence check, so the
                ' Survey node must carry it.
                .InvoiceAmt = surveyNode.Attributes.GetNamedItem("InvAmt").Value
                .Notes = surveyNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Besides the shared party fields, the firm node must provide TIN, WebSite, Paralegal, county
    ''' and Notes.
    ''' </summary>
    Protected Overrides Sub LoadYourFirm(ByVal NodeName As String, ByVal FirmBO As grpFirm)
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim firmNode As System.Xml.XmlNode = hudNode.SelectSingleNode(NodeName)

        If Not firmNode Is Nothing Then
            Me.LoadPartyObject(firmNode, FirmBO)
            Me.LoadPartyAddInfo(firmNode, FirmBO)

            With FirmBO
                .TIN = firmNode.Attributes.GetNamedItem("TIN").Value
                .WebSite = firmNode.Attributes.GetNamedItem("WebSite").Value
                .Paralegal = firmNode.Attributes.GetNamedItem("Paralegal").Value
                .County = firmNode.Attributes.GetNamedItem("county").Value
                .Notes = firmNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the misc-items table from scratch: clear, add one row per child node, then
    ''' SaveToCache. When there is no MiscItems node, the table and cache are left as they were.
    ''' </summary>
    Protected Overrides Sub LoadMiscItems()
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim groupNode As System.Xml.XmlNode = hudNode.SelectSingleNode("MiscItems")
        If Not groupNode Is Nothing Then

            ' The count is taken once before the loop, and every child node is treated as an item
            ' element carrying all five attributes.
            Dim itemsCount As Integer = groupNode.ChildNodes.Count
            Dim groupLineNum As MiscItems.GroupID
            Dim lineID As String
            Dim itemDescription As String
            Dim itemAmount As Double
            Dim itemPartyID As MiscItems.ItemPartyID

            ' Clearing first makes a reload replace the rows instead of appending duplicates.
            Me.Manager.PurchaseBO.GroupMiscItems.ClearDataTable()
            Dim i As Long
            Dim itemNode As System.Xml.XmlNode
            For i = 0 To itemsCount - 1
                itemNode = groupNode.ChildNodes(i)
                Dim itemAttributes As Xml.XmlAttributeCollection = itemNode.Attributes

                lineID = itemAttributes.GetNamedItem("LineID").Value.ToString
                ' GrpLineNum and ItemForID are numeric text converted implicitly to the MiscItems
                ' enums. LineID and Description are kept as strings.
                groupLineNum = itemAttributes.GetNamedItem("GrpLineNum").Value
                itemPartyID = itemAttributes.GetNamedItem("ItemForID").Value

                itemDescription = itemAttributes.GetNamedItem("Description").Value.ToString
                ' A blank or whitespace-only Amount becomes 0. Any other text is converted to
                ' Double, so "150.25" becomes 150.25, but the attribute itself must exist.
                itemAmount = 0
                If itemAttributes.GetNamedItem("Amount").Value.ToString.Trim.Length > 0 Then
                    itemAmount = itemAttributes.GetNamedItem("Amount").Value
                End If

                Me.Manager.PurchaseBO.GroupMiscItems.AddNew(lineID, groupLineNum, itemPartyID, itemDescription, itemAmount)
            Next
            ' SaveToCache runs once after all rows are added, not once per row.
            Me.Manager.PurchaseBO.GroupMiscItems.SaveToCache()
        End If
    End Sub

    ''' <summary>
    ''' Every loader in this class that handles party-like nodes calls this method. The base fields
    ''' come first, and "cell" is added only when a node was found, so a Nothing node is tolerated
    ''' here.
    ''' </summary>
    Protected Overrides Sub LoadPartyAddInfo(ByVal PartyNode As System.Xml.XmlNode, ByVal PartyBO As grpParty)
        MyBase.LoadPartyAddInfo(PartyNode, PartyBO)
        If Not PartyNode Is Nothing Then
            PartyBO.Cell = PartyNode.Attributes.GetNamedItem("cell").Value
        End If
    End Sub

    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As System.Xml.XmlNode) As String
        ' The DocRTF attribute text is passed through GetDecompressdString, and its result is
        ' returned as the document's RTF.
        Return Me.GetDecompressdString(DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString)
    End Function

    ''' <summary>
    ''' Used for both the recording office and the tax office, whose node names come from Load.
    ''' </summary>
    Protected Overrides Sub LoadOffice(ByVal NodeName As String, ByVal OfficeBO As Office)
        Dim valdaLorNode As System.Xml.XmlNode = Me.XmlDoc.SelectSingleNode("valdalor")
        Dim hudNode As System.Xml.XmlNode = valdaLorNode.SelectSingleNode("HUD")
        Dim officeNode As System.Xml.XmlNode = hudNode.SelectSingleNode(NodeName)

        If Not officeNode Is Nothing Then
            Me.LoadPartyObject(officeNode, OfficeBO)
            Me.LoadPartyAddInfo(officeNode, OfficeBO)

            With OfficeBO
                ' The four description/amount slots are filled in order, from the names
                ' amount_desc1 to amount_desc4 under the office node.
                Me.LoadDescAmt(.DescAmount1, officeNode, "amount_desc1")
                Me.LoadDescAmt(.DescAmount2, officeNode, "amount_desc2")
                Me.LoadDescAmt(.DescAmount3, officeNode, "amount_desc3")
                Me.LoadDescAmt(.DescAmount4, officeNode, "amount_desc4")
                .Notes = officeNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If
    End Sub
End Class
