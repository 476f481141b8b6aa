' Loads a saved case file in the 4.00 layout into the case manager's purchase object. Load walks a
' fixed sequence of group loaders. Each private Shadows loader first runs the base class routine
' of the same name, then reads attributes that only this layout carries from the "valdalor"/"HUD"
' tree in XmlDoc and copies them onto Manager.PurchaseBO. Groups with no extra 4.00 data are
' loaded through MyBase calls alone.
Imports System.Windows.Forms
Imports System.Xml

Public Class Ver400
    Inherits BaseHudRefFile

    Friend Sub New(ByVal CManager As ElbeZa.HUD.BO.CaseManager, ByVal FileName As String)
        MyBase.New(CManager, FileName)
    End Sub

    ''' <summary>
    ''' Unqualified calls here bind to the private Shadows versions in this class, while MyBase
    ''' calls go straight to the base routines. Because Shadows is not polymorphic, base code that
    ''' calls these names itself never reaches the 4.00 additions; only this sequence applies them.
    ''' LoadMainNode runs first, so the base routine has set up the document before any group reads
    ''' it.
    ''' </summary>
    Friend Overrides Sub Load()
        LoadMainNode()
        LoadBGroup()
        LoadBorrowerGroup()
        LoadSellerGroup()
        LoadLenderGroup()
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

        MyBase.LoadMortgageCompany("MortComp1", Manager.PurchaseBO.CaseMortgageCompany1)
        MyBase.LoadMortgageCompany("MortComp2", Manager.PurchaseBO.CaseMortgageCompany2)

        MyBase.LoadOtherAttorney("OtherAttorney", Manager.PurchaseBO.OtherAttorney)
        MyBase.LoadYourFirm("YourFirm", Manager.PurchaseBO.Firm)

        MyBase.LoadMiscParty("Realtor1", Manager.PurchaseBO.Realtor1)
        MyBase.LoadMiscParty("Realtor2", Manager.PurchaseBO.Realtor2)

        MyBase.LoadTitle("Title", Manager.PurchaseBO.CaseTitle)
        MyBase.LoadMiscParty("MiscParty1", Manager.PurchaseBO.MiscParty1)
        MyBase.LoadMiscParty("MiscParty2", Manager.PurchaseBO.MiscParty2)
        MyBase.LoadMiscParty("MiscParty3", Manager.PurchaseBO.MiscParty3)

        MyBase.LoadMiscTexts()
        MyBase.LoadMiscNumbers()
        MyBase.LoadMiscDates()

        MyBase.LoadTaxProration()
        LoadGFE()
        MyBase.LoadLoanTerm()
        MyBase.LoadSetOffs()
        MyBase.LoadMiscItems()
        MyBase.LoadStateCharges()
        MyBase.LoadLedger()
        MyBase.Load1099s()
        MyBase.LoadDocuments()
        MyBase.LoadTasks()

        MyBase.LoadLinkedDocs()

        ' This runs the Shadows LoadStateCharges. It repeats the base state-charge load, then
        ' fills StateChargesMainCache from the "StateCharges" node.
        LoadStateCharges()
        MyBase.LoadLenderItems()

    End Sub

    ''' <summary>
    ''' Later loaders assume the file has an "valdalor" root with a "HUD" child. Only
    ''' LoadStateCharges checks for a missing HUD node.
    ''' </summary>
    Private Shadows Sub LoadMainNode()
        MyBase.LoadMainNode()

        Dim ValdalorNode As XmlNode
        Dim HUDNode As XmlNode

        ValdalorNode = XmlDoc.SelectSingleNode("valdalor")

        HUDNode = ValdalorNode.SelectSingleNode("HUD")
        ' If HUD is missing, CaseNotes keeps whatever the base loader set. If HUD is present, the
        ' CaseNotes attribute must exist: GetNamedItem returns Nothing for an absent attribute,
        ' and reading .Value on it throws NullReferenceException.
        If Not HUDNode Is Nothing Then
            With Manager.PurchaseBO
                .CaseNotes = HUDNode.Attributes.GetNamedItem("CaseNotes").Value
            End With
        End If

    End Sub

    ''' <summary>
    ''' Runs the base "B" group load, then layers the 4.00-only B data on top.
    ''' </summary>
    Private Shadows Sub LoadBGroup()

        MyBase.LoadBGroup()

        LoadV400BGroupData()
    End Sub

    Private Shadows Sub LoadPropertyGroup()
        Dim ValdalorNode As XmlNode
        Dim HUDNode As XmlNode
        Dim GNode As XmlNode

        MyBase.LoadPropertyGroup()
        ValdalorNode = XmlDoc.SelectSingleNode("valdalor")

        HUDNode = ValdalorNode.SelectSingleNode("HUD")

        GNode = HUDNode.SelectSingleNode("g")
        ' An absent "g" node leaves the base property values in place. When it exists, all five
        ' attributes are required. AssessedValue goes through CDbl, which parses with the current
        ' culture. NewConstruction goes through CBool, which accepts "True"/"False" or numeric
        ' text, so "0" gives False and any other number gives True.
        If Not GNode Is Nothing Then
            With Manager.PurchaseBO.PropertyLocation
                .County = GNode.Attributes.GetNamedItem("county").Value
                .IDNO = GNode.Attributes.GetNamedItem("IDNO").Value
                .UseType = GNode.Attributes.GetNamedItem("UseType").Value
                .AssessedValue = CDbl(GNode.Attributes.GetNamedItem("AssessedValue").Value)
                .IsNewConstruction = CBool(GNode.Attributes.GetNamedItem("NewConstruction").Value)
            End With
        End If
    End Sub

    Private Shadows Sub LoadBorrowerGroup()
        MyBase.LoadBorrowerGroup()


        Dim strGrpName As String = ""

        Dim ValdalorNode As XmlNode
        Dim HUDNode As XmlNode
        Dim GroupNode As XmlNode

        ValdalorNode = XmlDoc.SelectSingleNode("valdalor")

        HUDNode = ValdalorNode.SelectSingleNode("HUD")

        GroupNode = HUDNode.SelectSingleNode("d")
        ' The borrower lives under HUD/"d". Both extra loaders run only when that node exists.
        If Not GroupNode Is Nothing Then
            LoadPartyAddInfo(GroupNode, Manager.PurchaseBO.Borrower)
            LoadV400BorrowerGroupData(GroupNode)
        End If
    End Sub

    Private Shadows Sub LoadSellerGroup()
        MyBase.LoadSellerGroup()

        Dim strGrpName As String = ""
        Dim ValdalorNode As XmlNode
        Dim HUDNode As XmlNode

        ValdalorNode = XmlDoc.SelectSingleNode("valdalor")
        HUDNode = ValdalorNode.SelectSingleNode("HUD")

        Dim GroupNode As XmlNode = HUDNode.SelectSingleNode("e")

        ' Unlike the borrower and lender loaders, this passes GroupNode to LoadPartyAddInfo before
        ' the Nothing check, so it receives Nothing when "e" is absent. Only the 4.00 seller data
        ' call is guarded.
        LoadPartyAddInfo(GroupNode, Manager.PurchaseBO.Seller)

        If Not GroupNode Is Nothing Then
            LoadV400SellerGroupData(GroupNode)
        End If

    End Sub

    Private Shadows Sub LoadLenderGroup()
        Dim GroupNode As XmlNode
        MyBase.LoadLenderGroup()


        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")

        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")

        ' The lender is node "f", and it follows the same guarded pattern as the borrower.
        GroupNode = HUDNode.SelectSingleNode("f")
        If Not GroupNode Is Nothing Then
            LoadPartyAddInfo(GroupNode, Manager.PurchaseBO.Lender)
            LoadV400LenderGroupData(GroupNode)
        End If

    End Sub

    Private Shadows Sub LoadSettlementAgentGroup()
        MyBase.LoadSettlementAgentGroup()


        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")

        Dim GroupNode As XmlNode = HUDNode.SelectSingleNode("h")

        ' The settlement agent node "h" is passed without a Nothing check.
        LoadPartyAddInfo(GroupNode, Manager.PurchaseBO.SettlementAgent)

    End Sub

    Private Shadows Sub Load700Group()
        Dim GroupNode As XmlNode
        Dim fieldNode As XmlNode

        MyBase.Load700Group()


        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")

        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")

        GroupNode = HUDNode.SelectSingleNode("n700")
        If Not GroupNode Is Nothing Then
            ' When n700 exists, its "price" child and both attributes are required. Broker701Pct
            ' becomes Percentage701 as a Double, and ConcessionPctFlag becomes
            ' IsConcessionPercentage via CBool.
            fieldNode = GroupNode.SelectSingleNode("price")
            With Manager.PurchaseBO.Group700
                .Percentage701 = CDbl(fieldNode.Attributes.GetNamedItem("Broker701Pct").Value)
                .IsConcessionPercentage = CBool(fieldNode.Attributes.GetNamedItem("ConcessionPctFlag").Value)
            End With
        End If

    End Sub

    Private Shadows Sub Load800Group()
        Dim GroupNode As XmlNode
        Dim MoreNode As XmlNode


        MyBase.Load800Group()

        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")

        GroupNode = HUDNode.SelectSingleNode("n800")

        If Not GroupNode Is Nothing Then
            With Manager.PurchaseBO.Group800
                .Line1Note = GroupNode.Attributes.GetNamedItem("N801Note").Value

                ' SelectSingleNode returns Nothing if there is no "More" child, and that Nothing
                ' is passed on to LoadMoreData unchanged.
                MoreNode = GroupNode.SelectSingleNode("More")
                LoadMoreData(.More, MoreNode)

            End With
        End If

    End Sub

    Private Shadows Sub Load1100Group()
        Dim node As XmlNode
        MyBase.Load1100Group()

        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")

        node = HUDNode.SelectSingleNode("n1100")
        If Not node Is Nothing Then
            With Manager.PurchaseBO.Group1100
                ' OtherCharges and the AutoCalcL1BAmt flag are both required once n1100 exists.
                .OtherCharges = CDbl(node.Attributes.GetNamedItem("OtherCharges").Value)
                .AutoCalcLine1BorroAmount = CBool(node.Attributes.GetNamedItem("AutoCalcL1BAmt").Value)
            End With
        End If

    End Sub

    Private Shadows Sub Load1200Group()
        Dim GroupNode As XmlNode
        Dim MoreNode As XmlNode

        MyBase.Load1200Group()

        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")
        GroupNode = HUDNode.SelectSingleNode("n1200")
        If Not GroupNode Is Nothing Then

            ' Both n1206 and n1207 must be present whenever n1200 exists. Their attributes are
            ' read with no further checks.
            Dim N1206Node As XmlNode = GroupNode.SelectSingleNode("n1206")
            Dim N1207Node As XmlNode = GroupNode.SelectSingleNode("n1207")

            With Manager.PurchaseBO.Group1200
                .Line6.Description = N1206Node.Attributes.GetNamedItem("description").Value
                .Line6.Net = CBool(N1206Node.Attributes.GetNamedItem("net").Value)
                .Line6.BorrowerAmt = CDbl(N1206Node.Attributes.GetNamedItem("borrowerFund").Value)
                .Line6.SellerAmt = CDbl(N1206Node.Attributes.GetNamedItem("sellerFund").Value)
                ' CType from String to the IncludeToLine enum converts through the enum's
                ' underlying integer type. The attribute must therefore hold numeric text such as
                ' "1", not a member name.
                .L6IncludeTo = CType(N1206Node.Attributes.GetNamedItem("IncludeTo").Value, grp1200.IncludeToLine)

                .Line7.Description = N1207Node.Attributes.GetNamedItem("description").Value
                .Line7.Net = CBool(N1207Node.Attributes.GetNamedItem("net").Value)
                .Line7.BorrowerAmt = CDbl(N1207Node.Attributes.GetNamedItem("borrowerFund").Value)
                .Line7.SellerAmt = CDbl(N1207Node.Attributes.GetNamedItem("sellerFund").Value)
                .L7IncludeTo = CType(N1207Node.Attributes.GetNamedItem("IncludeTo").Value, grp1200.IncludeToLine)

                MoreNode = GroupNode.SelectSingleNode("More")
                LoadMoreData(.More, MoreNode)

            End With
        End If

    End Sub

    Private Shadows Sub Load1300Group()
        Dim GroupNode As XmlNode
        Dim MoreNode As XmlNode

        MyBase.Load1300Group()

        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")

        GroupNode = HUDNode.SelectSingleNode("n1300")
        If Not GroupNode Is Nothing Then

            With Manager.PurchaseBO.Group1300

                LoadDescPayorNetBorrowerSellerNode(.Line6, GroupNode, "n1306", True)
                LoadDescPayorNetBorrowerSellerNode(.Line7, GroupNode, "n1307", True)
                LoadDescPayorNetBorrowerSellerNode(.Line8, GroupNode, "n1308", True)

                MoreNode = GroupNode.SelectSingleNode("More")
                LoadMoreData(.More, MoreNode)
            End With
        End If

    End Sub

    Private Shadows Sub Load1400Group()
        Dim GroupNode As XmlNode

        MyBase.Load1400Group()
        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")

        GroupNode = HUDNode.SelectSingleNode("n1400")

        If Not GroupNode Is Nothing Then
            With Manager.PurchaseBO.Group1400
                ' The three attributes map one-to-one onto the buyer, seller and lender POC print
                ' flags, and all three must be present once n1400 exists.
                .POCBuyer = CBool(GroupNode.Attributes.GetNamedItem("PrintBPOC").Value)
                .POCSeller = CBool(GroupNode.Attributes.GetNamedItem("PrintSPOC").Value)
                .POCLender = CBool(GroupNode.Attributes.GetNamedItem("PrintLPOC").Value)
            End With
        End If

    End Sub

    Private Shadows Sub LoadGFE()
        MyBase.LoadGFE()
        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")
        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")
        Dim GFENode As XmlNode = HUDNode.SelectSingleNode("GFE")

        If Not GFENode Is Nothing Then
            With Manager.PurchaseBO.GroupGFE
                .ManualCompare = CBool(GFENode.Attributes.GetNamedItem("ManualCompare").Value)
                ' GfeNegPrintOpt is converted with CInt, so a fractional text value would be
                ' rounded, not rejected.
                .GfeHudNegPrintOption = CInt(GFENode.Attributes.GetNamedItem("GfeNegPrintOpt").Value)
            End With
        End If
    End Sub

    Private Shadows Sub LoadStateCharges()
        MyBase.LoadStateCharges()
        Dim ValdalorNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")

        Dim HUDNode As XmlNode = ValdalorNode.SelectSingleNode("HUD")
        ' This is the only loader that tolerates a missing HUD node. Both early exits leave
        ' StateChargesMainCache as the base load set it.
        If HUDNode Is Nothing Then
            Exit Sub
        End If

        Dim StateChargesNode As XmlNode = HUDNode.SelectSingleNode("StateCharges")
        If StateChargesNode Is Nothing Then
            Exit Sub
        End If

        With Manager.PurchaseBO.StateChargesMainCache
            ' All four attributes are required once StateCharges exists. The two amounts are read
            ' with CDbl and the two edit flags with CBool.
            .SaleAmt = CDbl(StateChargesNode.Attributes.GetNamedItem("scSaleAmt").Value)
            .LoanAmt = CDbl(StateChargesNode.Attributes.GetNamedItem("scLoanAmt").Value)

            .SaleAmtEditFlag = CBool(StateChargesNode.Attributes.GetNamedItem("scSaleAmtFlag").Value)
            .LoanAmtEditFlag = CBool(StateChargesNode.Attributes.GetNamedItem("scLoanAmtFlag").Value)
        End With
    End Sub

    ''' <summary>
    ''' The GFE row node is ignored in this layout, so the category depends only on toleranceType
    ''' through grpGFE.GetTolCategory.
    ''' </summary>
    Friend Overrides Function GetToleranceCategory(ByVal GFERowNode As System.Xml.XmlNode, ByVal toleranceType As ElbeZa.HUD.BO.grpGFE.ToleranceType) As ElbeZa.HUD.BO.grpGFE.GfeTolCategoryType
        Return grpGFE.GetTolCategory(toleranceType)
    End Function

    Friend Overloads Overrides Function GetDocumentRTFString(ByVal DocNode As System.Xml.XmlNode) As String
        ' The document's RTF text is stored directly in its DocRTF attribute. That attribute must
        ' exist, or reading .Value throws NullReferenceException.
        Return DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString()
    End Function

End Class
