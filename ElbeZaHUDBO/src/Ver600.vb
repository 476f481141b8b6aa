' Fills Manager.PurchaseBO from a version 6 XML case file by running a fixed sequence of section
' loaders against the XmlDoc and Manager inherited from BaseHudRefFile. Most section loaders first
' run the base-class loader for the same section, then read the attributes this layout adds,
' writing straight into the matching PurchaseBO member. Additions from earlier layouts are layered
' in through the LoadV400 and LoadV500 helpers before the version 6 attributes are read.
' Party-like sections go through LoadPartyObject and LoadPartyAddInfo, and the LoadPartyAddInfo
' override here adds the cell attribute to every party it touches.
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data.SqlCeServer


''' <summary>
''' Reader for the version 6 case file layout. Every group node lives under valdalor/HUD. A
''' GetNamedItem(...).Value on an attribute that is absent throws NullReferenceException, so
''' each attribute read here without a check is required whenever its node exists.
''' </summary>
Public Class Ver600
    Inherits BaseHudRefFile

    ''' <summary>
    ''' Friend, so only code in the same assembly creates this reader; both arguments go straight to
    ''' the BaseHudRefFile constructor.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager, ByVal FileName As String)
        MyBase.New(CManager, FileName)
    End Sub

    ''' <summary>
    ''' Runs every section loader in a fixed order. Unqualified calls to the Private Shadows members
    ''' reach this class's versions. A MyBase call runs the base implementation directly, even for a
    ''' method this class overrides. Unqualified calls to Overrides members dispatch to the
    ''' overrides below.
    ''' </summary>
    Friend Overrides Sub Load()

        ' Loads the root-level data before any section, so the group loaders below run after the
        ' main node is applied.
        LoadMainNode()

        LoadBGroup()
        LoadBorrowerGroup()
        LoadSellerGroup()
        LoadLenderGroup()
        ' The second case-lender section has no version 6 additions, so only the base loader runs
        ' for it.
        MyBase.LoadCaseLender2()
        LoadPropertyGroup()
        LoadSettlementAgentGroup()
        MyBase.Load100Group()
        MyBase.Load200Group()
        MyBase.Load400Group()
        MyBase.Load500Group()

        Load700Group()
        Load800Group()
        MyBase.Load900Group()
        MyBase.Load1000Group()
        Load1100Group()
        Load1200Group()
        Load1300Group()
        Load1400Group()
        MyBase.Load1500Group()
        MyBase.Load1600Group()

        ' Each party loader takes the node name under HUD and the PurchaseBO member to fill, so
        ' one method serves several parties of the same kind.
        LoadMortgageCompany("MortComp1", Manager.PurchaseBO.CaseMortgageCompany1)
        LoadMortgageCompany("MortComp2", Manager.PurchaseBO.CaseMortgageCompany2)
        LoadOtherAttorney("OtherAttorney", Manager.PurchaseBO.OtherAttorney)
        LoadYourFirm("YourFirm", Manager.PurchaseBO.Firm)
        LoadMiscParty("Realtor1", Manager.PurchaseBO.Realtor1)
        LoadMiscParty("Realtor2", Manager.PurchaseBO.Realtor2)
        LoadTitle("Title", Manager.PurchaseBO.CaseTitle)
        LoadOffice("Recording_Office", Manager.PurchaseBO.RecordingOffice)
        LoadOffice("Tax_Office", Manager.PurchaseBO.TaxOffice)
        LoadMiscParty("MiscParty1", Manager.PurchaseBO.MiscParty1)
        LoadMiscParty("MiscParty2", Manager.PurchaseBO.MiscParty2)
        LoadMiscParty("MiscParty3", Manager.PurchaseBO.MiscParty3)
        ' From here on, sections are read in the order their PurchaseBO members are filled;
        ' MiscItems clears and refills its table, so it does not depend on earlier steps.
        LoadMiscTexts()
        MyBase.LoadMiscNumbers()
        MyBase.LoadMiscDates()
        MyBase.LoadTaxProration()
        LoadGFE()
        MyBase.LoadManualGFE()
        MyBase.LoadLoanTerm()
        MyBase.LoadSetOffs()
        LoadMiscItems()
        MyBase.LoadStateCharges()
        MyBase.LoadLedger()
        MyBase.Load1099s()
        MyBase.LoadDocuments()
        MyBase.LoadTasks()
        MyBase.LoadLinkedDocs()
        ' This shadowing call runs MyBase.LoadStateCharges again and then LoadV500StateCharges, so
        ' the version 5 state-charge data is applied last.
        LoadStateCharges()
        MyBase.LoadLenderItems()
        LoadSurveyItems("Survey", Manager.PurchaseBO.Survey)
        MyBase.LoadReleaseTrack()
    End Sub

    ''' <summary>
    ''' Shadows rather than Overrides, so only calls made from this class reach it; the base part of
    ''' the main node is loaded first, then CaseNotes is added.
    ''' </summary>
    Private Shadows Sub LoadMainNode()

        MyBase.LoadMainNode()

        ' If the root valdalor element is missing, SelectSingleNode returns Nothing and the next
        ' line throws, so the root must exist.
        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")

        ' Only this loader checks the HUD node itself; when HUD is absent, CaseNotes keeps its
        ' prior value.
        If CommonNode IsNot Nothing Then
            With Manager.PurchaseBO
                .CaseNotes = CommonNode.Attributes.GetNamedItem("CaseNotes").Value
            End With
        End If

    End Sub

    ''' <summary>
    ''' Layers the B group in ascending order: base, then version 4, then version 5 data. Any
    ''' property set by more than one pass ends with the later value.
    ''' </summary>
    Private Shadows Sub LoadBGroup()
        MyBase.LoadBGroup()

        LoadV400BGroupData()
        LoadV500BGroupData()

    End Sub

    ''' <summary>
    ''' Property group node g must carry county, IDNO, UseType, AssessedValue, NewConstruction and
    ''' Notes. Each value is a string, assigned through the property's own type conversion.
    ''' </summary>
    Private Shadows Sub LoadPropertyGroup()
        MyBase.LoadPropertyGroup()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        ' The HUD node is not checked before this call, so a file lacking HUD throws here.
        CurrentNode = CommonNode.SelectSingleNode("g")

        If CurrentNode IsNot Nothing Then

            With Manager.PurchaseBO.PropertyLocation

                .County = CurrentNode.Attributes.GetNamedItem("county").Value
                .IDNO = CurrentNode.Attributes.GetNamedItem("IDNO").Value
                .UseType = CurrentNode.Attributes.GetNamedItem("UseType").Value
                .AssessedValue = CurrentNode.Attributes.GetNamedItem("AssessedValue").Value
                .IsNewConstruction = CurrentNode.Attributes.GetNamedItem("NewConstruction").Value
                .Notes = CurrentNode.Attributes.GetNamedItem("Notes").Value

            End With

        End If

    End Sub

    ''' <summary>
    ''' The borrower is node d. Party extras, including cell, then the version 4 borrower data, then
    ''' Notes are applied only when d exists.
    ''' </summary>
    Private Shadows Sub LoadBorrowerGroup()
        MyBase.LoadBorrowerGroup()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("d")

        If CurrentNode IsNot Nothing Then

            LoadPartyAddInfo(CurrentNode, Manager.PurchaseBO.Borrower)

            LoadV400BorrowerGroupData(CurrentNode)

            With Manager.PurchaseBO.Borrower
                .Notes = CurrentNode.Attributes.GetNamedItem("Notes").Value
            End With

        End If

    End Sub

    ''' <summary>
    ''' Seller node e is passed to LoadPartyAddInfo before the Nothing check. The override here
    ''' reads cell only when the node exists, and what the base does with Nothing is left to it.
    ''' </summary>
    Private Shadows Sub LoadSellerGroup()
        MyBase.LoadSellerGroup()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("e")

        LoadPartyAddInfo(CurrentNode, Manager.PurchaseBO.Seller)

        If CurrentNode IsNot Nothing Then

            LoadV400SellerGroupData(CurrentNode)

            With Manager.PurchaseBO.Seller
                .Notes = CurrentNode.Attributes.GetNamedItem("Notes").Value
            End With

        End If

    End Sub

    ''' <summary>
    ''' Lender node f is read like the borrower. Afterwards, an optional MortgageBroker child fills
    ''' Lender.MortgageBroker with the full party object and its extras.
    ''' </summary>
    Private Shadows Sub LoadLenderGroup()
        MyBase.LoadLenderGroup()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("f")

        If CurrentNode IsNot Nothing Then

            LoadPartyAddInfo(CurrentNode, Manager.PurchaseBO.Lender)

            LoadV400LenderGroupData(CurrentNode)

            With Manager.PurchaseBO.Lender
                .Notes = CurrentNode.Attributes.GetNamedItem("Notes").Value

                ' Reusing CurrentNode does not disturb the enclosing With, whose target was
                ' evaluated once. From here on, the variable refers to the MortgageBroker child.
                CurrentNode = CurrentNode.SelectSingleNode("MortgageBroker")
                If CurrentNode IsNot Nothing Then
                    LoadPartyObject(CurrentNode, Manager.PurchaseBO.Lender.MortgageBroker)
                    LoadPartyAddInfo(CurrentNode, Manager.PurchaseBO.Lender.MortgageBroker)
                End If

            End With

        End If

    End Sub

    ''' <summary>
    ''' Settlement agent node h gets only the party extras, and the call is made even when h is
    ''' absent.
    ''' </summary>
    Private Shadows Sub LoadSettlementAgentGroup()
        MyBase.LoadSettlementAgentGroup()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("h")

        LoadPartyAddInfo(CurrentNode, Manager.PurchaseBO.SettlementAgent)

    End Sub

    ''' <summary>
    ''' When n700 exists, its price child must exist too. PriceAreaNode is dereferenced without a
    ''' check.
    ''' </summary>
    Private Shadows Sub Load700Group()
        MyBase.Load700Group()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("n700")

        If CurrentNode IsNot Nothing Then

            Dim PriceAreaNode As Xml.XmlNode = CurrentNode.SelectSingleNode("price")

            With Manager.PurchaseBO.Group700
                .Percentage701 = PriceAreaNode.Attributes.GetNamedItem("Broker701Pct").Value
                .IsConcessionPercentage = PriceAreaNode.Attributes.GetNamedItem("ConcessionPctFlag").Value
            End With
        End If

    End Sub

    Private Shadows Sub Load800Group()
        MyBase.Load800Group()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode
        Dim CurrentSubNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("n800")

        If CurrentNode IsNot Nothing Then
            With Manager.PurchaseBO.Group800
                .Line1Note = CurrentNode.Attributes.GetNamedItem("N801Note").Value
                CurrentSubNode = CurrentNode.SelectSingleNode("More")
                LoadMoreData(.More, CurrentSubNode)
            End With
        End If
    End Sub

    Private Shadows Sub Load1100Group()
        MyBase.Load1100Group()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("n1100")

        If CurrentNode IsNot Nothing Then

            With Manager.PurchaseBO.Group1100
                .OtherCharges = CurrentNode.Attributes.GetNamedItem("OtherCharges").Value
                .AutoCalcLine1BorroAmount = CurrentNode.Attributes.GetNamedItem("AutoCalcL1BAmt").Value
            End With

        End If

    End Sub

    Private Shadows Sub Load1200Group()
        MyBase.Load1200Group()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode
        Dim CurrentSubNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("n1200")

        If CurrentNode IsNot Nothing Then

            Dim L6Node As Xml.XmlNode = CurrentNode.SelectSingleNode("n1206")
            Dim L7Node As Xml.XmlNode = CurrentNode.SelectSingleNode("n1207")

            With Manager.PurchaseBO.Group1200
                .Line6.Description = L6Node.Attributes.GetNamedItem("description").Value
                .Line6.Net = L6Node.Attributes.GetNamedItem("net").Value
                .Line6.BorrowerAmt = L6Node.Attributes.GetNamedItem("borrowerFund").Value
                .Line6.SellerAmt = L6Node.Attributes.GetNamedItem("sellerFund").Value
                .L6IncludeTo = L6Node.Attributes.GetNamedItem("IncludeTo").Value
                .Line7.Description = L7Node.Attributes.GetNamedItem("description").Value
                .Line7.Net = L7Node.Attributes.GetNamedItem("net").Value
                .Line7.BorrowerAmt = L7Node.Attributes.GetNamedItem("borrowerFund").Value
                .Line7.SellerAmt = L7Node.Attributes.GetNamedItem("sellerFund").Value
                .L7IncludeTo = L7Node.Attributes.GetNamedItem("IncludeTo").Value

                CurrentSubNode = CurrentNode.SelectSingleNode("More")
                LoadMoreData(.More, CurrentSubNode)

            End With

        End If

    End Sub

    Private Shadows Sub Load1300Group()

        MyBase.Load1300Group()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode
        Dim CurrentSubNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("n1300")

        If CurrentNode IsNot Nothing Then

            With Manager.PurchaseBO.Group1300

                LoadDescPayorNetBorrowerSellerNode(.Line6, CurrentNode, "n1306", True)
                LoadDescPayorNetBorrowerSellerNode(.Line7, CurrentNode, "n1307", True)
                LoadDescPayorNetBorrowerSellerNode(.Line8, CurrentNode, "n1308", True)

                CurrentSubNode = CurrentNode.SelectSingleNode("More")
                LoadMoreData(.More, CurrentSubNode)

            End With

        End If


    End Sub

    ''' <summary>
    ''' The three POC print settings for buyer, seller and lender come from attributes PrintBPOC,
    ''' PrintSPOC and PrintLPOC on n1400.
    ''' </summary>
    Private Shadows Sub Load1400Group()

        MyBase.Load1400Group()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("n1400")

        If CurrentNode IsNot Nothing Then
            With Manager.PurchaseBO.Group1400
                .POCBuyer = CurrentNode.Attributes.GetNamedItem("PrintBPOC").Value
                .POCSeller = CurrentNode.Attributes.GetNamedItem("PrintSPOC").Value
                .POCLender = CurrentNode.Attributes.GetNamedItem("PrintLPOC").Value
            End With

        End If

    End Sub

    ''' <summary>
    ''' The base GFE data loads first, then three settings from the GFE node.
    ''' </summary>
    Private Shadows Sub LoadGFE()
        MyBase.LoadGFE()
        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("GFE")

        If CurrentNode IsNot Nothing Then
            With Manager.PurchaseBO.GroupGFE
                .ManualCompare = CurrentNode.Attributes.GetNamedItem("ManualCompare").Value
                ' CInt throws InvalidCastException when GfeNegPrintOpt is empty or not numeric, so
                ' this attribute must hold a whole number.
                .GfeHudNegPrintOption = CInt(CurrentNode.Attributes.GetNamedItem("GfeNegPrintOpt").Value)
                .AutoGFEPrint = CurrentNode.Attributes.GetNamedItem("AutoGFEPrint").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shadows the base method; the base state charges load first, then the version 5 additions.
    ''' </summary>
    Private Shadows Sub LoadStateCharges()
        MyBase.LoadStateCharges()
        LoadV500StateCharges()
    End Sub

    ''' <summary>
    ''' The category is read from the row's TolCatID attribute and converted to the enum by its
    ''' integer value. For example, a TolCatID of 2 gives the member whose value is 2. The None
    ''' starting value is replaced whenever the attribute is read.
    ''' </summary>
    Friend Overrides Function GetToleranceCategory(ByVal GFERowNode As System.Xml.XmlNode, ByVal toleranceType As grpGFE.ToleranceType) As grpGFE.GfeTolCategoryType
        Dim CategoryType As grpGFE.GfeTolCategoryType = grpGFE.GfeTolCategoryType.None
        With GFERowNode.Attributes
            CategoryType = .GetNamedItem("TolCatID").Value
        End With
        Return CategoryType
    End Function


#Region "Party objects"

    ''' <summary>
    ''' Overrides the base party loader completely rather than extending it: party object, extras,
    ''' then version 5 mortgage-company data. Nothing changes when the named node is missing.
    ''' </summary>
    Protected Overrides Sub LoadMortgageCompany(ByVal NodeName As String, ByVal MortCompBO As MortgageCompany)

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode(NodeName)
        If CurrentNode IsNot Nothing Then
            LoadPartyObject(CurrentNode, MortCompBO)
            LoadPartyAddInfo(CurrentNode, MortCompBO)
            LoadV500MortgageCompany(CurrentNode, MortCompBO)
        End If

    End Sub

    ''' <summary>
    ''' The attorney node must carry FileNum, Paralegal and Notes in addition to the common party
    ''' attributes.
    ''' </summary>
    Protected Overrides Sub LoadOtherAttorney(ByVal NodeName As String, ByVal AttorneyBO As Attoney)
        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode(NodeName)

        If CurrentNode IsNot Nothing Then
            LoadPartyObject(CurrentNode, AttorneyBO)
            LoadPartyAddInfo(CurrentNode, AttorneyBO)
            With AttorneyBO
                .FileNum = CurrentNode.Attributes.GetNamedItem("FileNum").Value
                .Paralegal = CurrentNode.Attributes.GetNamedItem("Paralegal").Value
                .Notes = CurrentNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Used for both realtors and the three misc parties. InvAmt is the only optional attribute
    ''' here. When absent, InvoiceAmt keeps whatever value it already had.
    ''' </summary>
    Protected Overrides Sub LoadMiscParty(ByVal NodeName As String, ByVal MiscPartyBO As OtherParty)
        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode
        CurrentNode = CommonNode.SelectSingleNode(NodeName)

        If CurrentNode IsNot Nothing Then
            LoadPartyObject(CurrentNode, MiscPartyBO)
            LoadPartyAddInfo(CurrentNode, MiscPartyBO)
            With MiscPartyBO
                .FileNum = CurrentNode.Attributes.GetNamedItem("FileNum").Value
                If CurrentNode.Attributes.GetNamedItem("InvAmt") IsNot Nothing Then
                    .InvoiceAmt = CurrentNode.Attributes.GetNamedItem("InvAmt").Value
                End If
                .Notes = CurrentNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' The base misc texts load first, then the version 5 additions.
    ''' </summary>
    Protected Overrides Sub LoadMiscTexts()
        MyBase.LoadMiscTexts()
        LoadV500MiscTextsData()
    End Sub

    ''' <summary>
    ''' The title is filled from the party object and extras, then from the version 5 title data, in
    ''' that order.
    ''' </summary>
    Protected Overrides Sub LoadTitle(ByVal NodeName As String, ByVal TitleBO As Title)

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode(NodeName)

        If CurrentNode IsNot Nothing Then
            LoadPartyObject(CurrentNode, TitleBO)
            LoadPartyAddInfo(CurrentNode, TitleBO)
            LoadV500TitleData(CurrentNode, TitleBO)
        End If

    End Sub

    ''' <summary>
    ''' Unlike LoadMiscParty, InvAmt is read without a presence check here, so a Survey node must
    ''' always carry it.
    ''' </summary>
    Protected Overrides Sub LoadSurveyItems(ByVal NodeName As String, ByVal SurveyBO As Survey)

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode
        CurrentNode = CommonNode.SelectSingleNode(NodeName)

        If CurrentNode IsNot Nothing Then
            LoadPartyObject(CurrentNode, SurveyBO)
            LoadPartyAddInfo(CurrentNode, SurveyBO)
            With SurveyBO
                .FileNum = CurrentNode.Attributes.GetNamedItem("FileNum").Value
                .InvoiceAmt = CurrentNode.Attributes.GetNamedItem("InvAmt").Value
                .Notes = CurrentNode.Attributes.GetNamedItem("Notes").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' The firm node adds TIN, WebSite, Paralegal, county and Notes to the common party attributes.
    ''' </summary>
    Protected Overrides Sub LoadYourFirm(ByVal NodeName As String, ByVal FirmBO As grpFirm)

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode
        CurrentNode = CommonNode.SelectSingleNode(NodeName)

        If CurrentNode IsNot Nothing Then
            LoadPartyObject(CurrentNode, FirmBO)
            LoadPartyAddInfo(CurrentNode, FirmBO)
            With FirmBO
                .TIN = CurrentNode.Attributes.GetNamedItem("TIN").Value
                .WebSite = CurrentNode.Attributes.GetNamedItem("WebSite").Value
                .Paralegal = CurrentNode.Attributes.GetNamedItem("Paralegal").Value
                .County = CurrentNode.Attributes.GetNamedItem("county").Value
                .Notes = CurrentNode.Attributes.GetNamedItem("Notes").Value
            End With

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the misc items table. When MiscItems is absent, the existing table is left
    ''' untouched rather than cleared.
    ''' </summary>
    Protected Overrides Sub LoadMiscItems()

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode("MiscItems")

        If CurrentNode IsNot Nothing Then

            ' Every child node is treated as an item, so each must be an element carrying
            ' Description, LineID, GrpLineNum, ItemForID and Amount.
            Dim ItemsCount As Integer = CurrentNode.ChildNodes.Count

            ' Clearing before the loop makes the file's items replace, rather than add to,
            ' whatever the table held.
            Manager.PurchaseBO.GroupMiscItems.ClearDataTable()

            For i As Long = 0 To ItemsCount - 1

                Dim SingleItemNode As Xml.XmlNode = CurrentNode.ChildNodes(CInt(i))
                Dim SingleItemNodeAttrs As Xml.XmlAttributeCollection = SingleItemNode.Attributes

                Dim Description As String = SingleItemNodeAttrs.GetNamedItem("Description").Value.ToString()
                Dim LineID As String = SingleItemNodeAttrs.GetNamedItem("LineID").Value.ToString()
                ' GrpLineNum and ItemForID go through CInt into their enums, so they must be whole
                ' numbers or the load throws InvalidCastException.
                Dim GroupID As MiscItems.GroupID = CInt(SingleItemNodeAttrs.GetNamedItem("GrpLineNum").Value)
                Dim ForID As MiscItems.ItemPartyID = CInt(SingleItemNodeAttrs.GetNamedItem("ItemForID").Value)
                Dim Amount As Double = 0
                ' A blank or all-space Amount leaves 0. For example, "  " trims to length 0 and
                ' gives 0, while "125.5" converts to 125.5.
                If SingleItemNodeAttrs.GetNamedItem("Amount").Value.ToString.Trim.Length > 0 Then
                    Amount = SingleItemNodeAttrs.GetNamedItem("Amount").Value
                End If

                Manager.PurchaseBO.GroupMiscItems.AddNew(LineID, GroupID, ForID, Description, Amount)

            Next

            ' The cache is saved once, after every item has been added.
            Manager.PurchaseBO.GroupMiscItems.SaveToCache()

        End If

    End Sub

    ''' <summary>
    ''' Every party reached through this method must carry a cell attribute. That includes the
    ''' borrower, seller, lender, mortgage broker, settlement agent and all named parties.
    ''' </summary>
    Protected Overrides Sub LoadPartyAddInfo(ByVal PartyNode As System.Xml.XmlNode, ByVal PartyBO As grpParty)
        MyBase.LoadPartyAddInfo(PartyNode, PartyBO)

        If PartyNode IsNot Nothing Then
            PartyBO.Cell = PartyNode.Attributes.GetNamedItem("cell").Value
        End If

    End Sub

#End Region

    ''' <summary>
    ''' The DocRTF attribute is passed to GetDecompressdString, and its return value is the
    ''' document's RTF text. ToString on the attribute's String value changes nothing.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As System.Xml.XmlNode) As String
        Return GetDecompressdString(DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString)
    End Function

#Region "300 Group Data Load"

    ''' <summary>
    ''' An office node fills four description and amount pairs, from amount_desc1 through
    ''' amount_desc4, plus Notes. Used for the recording and tax offices.
    ''' </summary>
    Protected Overrides Sub LoadOffice(ByVal NodeName As String, ByVal OfficeBO As Office)

        Dim MainNode As Xml.XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim CommonNode As Xml.XmlNode = MainNode.SelectSingleNode("HUD")
        Dim CurrentNode As Xml.XmlNode

        CurrentNode = CommonNode.SelectSingleNode(NodeName)

        If CurrentNode IsNot Nothing Then

            LoadPartyObject(CurrentNode, OfficeBO)
            LoadPartyAddInfo(CurrentNode, OfficeBO)

            With OfficeBO
                LoadDescAmt(.DescAmount1, CurrentNode, "amount_desc1")
                LoadDescAmt(.DescAmount2, CurrentNode, "amount_desc2")
                LoadDescAmt(.DescAmount3, CurrentNode, "amount_desc3")
                LoadDescAmt(.DescAmount4, CurrentNode, "amount_desc4")
                .Notes = CurrentNode.Attributes.GetNamedItem("Notes").Value
            End With

        End If

    End Sub

#End Region

End Class
