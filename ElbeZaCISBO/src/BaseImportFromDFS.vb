' Reads an XML export whose root element is valdalor from the document already loaded in
' CaseManager_.FileReader.FileVer.xmlDoc and copies its values into the case objects reached
' through CaseManager_. LoadIncome fills custodial and non-custodial income amounts on the default
' worksheet from numbered item nodes. LoadAssetLiability rebuilds the PartE asset and liability
' tables, one row per child node. LoadLSA clears and then refills either the current or the joint
' lifestyle expense amounts in PartD. Each of these three steps looks up the root again and
' returns quietly when its section is absent, so they do not depend on one another's order, and
' the constructor must have received the CaseManager before any of them runs.
Imports ElbeZa.CDF.Enum
Imports System.Xml

''' <summary>
''' Base for importing an XML export whose root element is "valdalor". It loads income items,
''' asset and liability rows and lifestyle expenses into the case held by CaseManager_.
''' Subclasses implement Load and can override the individual load steps.
''' </summary>
Public MustInherit Class BaseImportFromDFS

    ''' <summary>
    ''' The case that every load step reads the XML document from and writes its results into; it is
    ''' set once by the constructor and never replaced in this class.
    ''' </summary>
    Protected CaseManager_ As CaseManager

    ''' <summary>
    ''' Entry point for subclasses, which decide which of the overridable steps below run and in
    ''' what order; this base class never calls those steps itself.
    ''' </summary>
    Friend MustOverride Sub Load()

    ''' <summary>
    ''' Stores the case manager for all later steps; if Nothing is passed, each step fails as soon
    ''' as it dereferences CaseManager_.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager)
        Me.CaseManager_ = CManager
    End Sub

    Protected Overridable Sub LoadMainNode()
        'Setting the current node to the top node element
        Dim topNode As XmlNode
        Dim Doc As XmlDocument = CaseManager_.FileReader.FileVer.xmlDoc
        topNode = Doc.SelectSingleNode("/valdalor")
        Doc = Nothing
    End Sub

    ''' <summary>
    ''' Walks valdalor/ExportIncome/TaxItems and hands the TaxItems node to each group loader. A
    ''' missing root or ExportIncome ends the step with every income amount untouched. A missing
    ''' TaxItems node is still passed on as Nothing: LoadFicaItems then returns without touching
    ''' anything, while the state and federal loaders reset their amounts to DBNull through
    ''' LoadTaxItem, so the FICA fields keep their old values and the others end up blank.
    ''' </summary>
    Protected Overridable Sub LoadIncome()

        With CaseManager_

            Dim rootNode As XmlNode
            ' The absolute path accepts only a root element named valdalor; a document with any
            ' other root ends the step.
            rootNode = .FileReader.FileVer.xmlDoc.SelectSingleNode("/valdalor")
            If rootNode Is Nothing Then Return

            Dim searchNode As XmlNode
            searchNode = rootNode.SelectSingleNode("ExportIncome")
            If searchNode Is Nothing Then Return

            Dim ParentNode As XmlNode
            ParentNode = searchNode.SelectSingleNode("TaxItems")

            ' Each group loader writes its own distinct fields, so the order of these calls does
            ' not change the result.
            LoadFicaItems(ParentNode)
            LoadStateItems(ParentNode)
            LoadFedItems(ParentNode)
            LoadNonTaxableItems(ParentNode)

        End With


    End Sub

#Region " Fica Items "

    ''' <summary>
    ''' Maps item1 through item5 to the five FICA income fields, each holding a custodial and a
    ''' non-custodial amount. Unlike the state and federal loaders, it returns before clearing
    ''' anything when there is no TaxItems node.
    ''' </summary>
    Private Sub LoadFicaItems(ByVal parentNode As XmlNode)
        If parentNode Is Nothing Then Return

        'we need to set the current node to the parentnode
        ' in export xml file FicaItem is export group node
        ' and this node contains all childnodes 
        With CaseManager_.DefaultWorkSheet

            LoadTaxItem(parentNode, 1, .Custodial.TaxableIncome.FicaIncome.Salaries, .NonCustodial.TaxableIncome.FicaIncome.Salaries)
            LoadTaxItem(parentNode, 2, .Custodial.TaxableIncome.FicaIncome.Business, .NonCustodial.TaxableIncome.FicaIncome.Business)
            LoadTaxItem(parentNode, 3, .Custodial.TaxableIncome.FicaIncome.Bonuses, .NonCustodial.TaxableIncome.FicaIncome.Bonuses)
            LoadTaxItem(parentNode, 4, .Custodial.TaxableIncome.FicaIncome.Overtime, .NonCustodial.TaxableIncome.FicaIncome.Overtime)
            LoadTaxItem(parentNode, 5, .Custodial.TaxableIncome.FicaIncome.ImputedIncome, .NonCustodial.TaxableIncome.FicaIncome.ImputedIncome)

        End With
    End Sub

    ''' <summary>
    ''' Loads one numbered item node into a custodial (CP) and a non-custodial (NCP) amount pair.
    ''' Callers pass integers that are converted to the String parameter, so id 6 builds the name
    ''' item6 and looks up that element under parentNode.
    ''' </summary>
    Private Sub LoadTaxItem(ByVal parentNode As XmlNode, ByVal id As String, ByVal CP As CISCalcAmount, ByVal NCP As CISCalcAmount)
        'Incomeitems are same, TaxIncome and NonTaxIncome
        Dim taxItemName As String
        Dim TaxItemNode As XmlNode


        taxItemName = "item" & id

        ' Both amounts are blanked first, so an absent parent, an absent item node, or an absent
        ' or blank attribute all leave DBNull rather than a value from an earlier load.
        CP.Amount = DBNull.Value
        NCP.Amount = DBNull.Value

        If parentNode Is Nothing Then Return

        ' A plain element name in SelectSingleNode matches only direct children of parentNode, so
        ' item nodes nested deeper are not found.
        TaxItemNode = parentNode.SelectSingleNode(taxItemName)
        If TaxItemNode Is Nothing Then Return

        ' The two attributes are read independently; a node that carries only CP fills the
        ' custodial amount and leaves the non-custodial one as DBNull.
        If TaxItemNode.Attributes.GetNamedItem("CP") IsNot Nothing Then
            Dim CP_Amt As String
            CP_Amt = TaxItemNode.Attributes.GetNamedItem("CP").Value
            ' Whitespace-only text counts as missing. Other text is assigned as the attribute's
            ' untrimmed string; this method does no numeric parsing itself.
            If CP_Amt.Trim().Length > 0 Then
                CP.Amount = CP_Amt
            End If

        End If


        If TaxItemNode.Attributes.GetNamedItem("NCP") IsNot Nothing Then
            Dim NCP_Amt As String
            NCP_Amt = TaxItemNode.Attributes.GetNamedItem("NCP").Value
            If NCP_Amt.Trim().Length > 0 Then
                NCP.Amount = NCP_Amt
            End If

        End If


    End Sub

#End Region


#Region "StateItems"

    ''' <summary>
    ''' Maps sixteen item numbers to the state taxable income fields. The numbers are not
    ''' consecutive: 10 is not read, and 42 feeds the catch-all field. Item 8 is loaded after 18,
    ''' but each call writes its own pair of fields, so the order has no effect. There is no Nothing
    ''' check here, so a Nothing parentNode still reaches LoadTaxItem, which blanks each pair before
    ''' returning.
    ''' </summary>
    Private Sub LoadStateItems(ByVal parentNode As XmlNode)
        'there are no group nodes for StateItem in export xml file
        'that is why we re passing the parent node to set in the LoadTaxItem method

        With CaseManager_.DefaultWorkSheet

            LoadTaxItem(parentNode, 6, .Custodial.TaxableIncome.StateIncome.GainsFromProperty, .NonCustodial.TaxableIncome.StateIncome.GainsFromProperty)
            LoadTaxItem(parentNode, 7, .Custodial.TaxableIncome.StateIncome.Interests, .NonCustodial.TaxableIncome.StateIncome.Interests)
            LoadTaxItem(parentNode, 9, .Custodial.TaxableIncome.StateIncome.Rents, .NonCustodial.TaxableIncome.StateIncome.Rents)
            LoadTaxItem(parentNode, 11, .Custodial.TaxableIncome.StateIncome.Annuities, .NonCustodial.TaxableIncome.StateIncome.Annuities)
            LoadTaxItem(parentNode, 12, .Custodial.TaxableIncome.StateIncome.LifeInsurance, .NonCustodial.TaxableIncome.StateIncome.LifeInsurance)
            LoadTaxItem(parentNode, 13, .Custodial.TaxableIncome.StateIncome.RetirementPlan, .NonCustodial.TaxableIncome.StateIncome.RetirementPlan)
            LoadTaxItem(parentNode, 14, .Custodial.TaxableIncome.StateIncome.PersonalInjury, .NonCustodial.TaxableIncome.StateIncome.PersonalInjury)
            LoadTaxItem(parentNode, 15, .Custodial.TaxableIncome.StateIncome.InterestInDecedentsTrust, .NonCustodial.TaxableIncome.StateIncome.InterestInDecedentsTrust)
            LoadTaxItem(parentNode, 16, .Custodial.TaxableIncome.StateIncome.DisabilityGrants, .NonCustodial.TaxableIncome.StateIncome.DisabilityGrants)
            LoadTaxItem(parentNode, 17, .Custodial.TaxableIncome.StateIncome.ProfitSharingPlans, .NonCustodial.TaxableIncome.StateIncome.ProfitSharingPlans)
            LoadTaxItem(parentNode, 18, .Custodial.TaxableIncome.StateIncome.GamblingWinnings, .NonCustodial.TaxableIncome.StateIncome.GamblingWinnings)
            LoadTaxItem(parentNode, 8, .Custodial.TaxableIncome.StateIncome.TradeCapitalAssets, .NonCustodial.TaxableIncome.StateIncome.TradeCapitalAssets)
            LoadTaxItem(parentNode, 19, .Custodial.TaxableIncome.StateIncome.TaxCredits, .NonCustodial.TaxableIncome.StateIncome.TaxCredits)
            LoadTaxItem(parentNode, 20, .Custodial.TaxableIncome.StateIncome.UnreportedCashPayments, .NonCustodial.TaxableIncome.StateIncome.UnreportedCashPayments)
            LoadTaxItem(parentNode, 21, .Custodial.TaxableIncome.StateIncome.InKindBenefits, .NonCustodial.TaxableIncome.StateIncome.InKindBenefits)
            LoadTaxItem(parentNode, 42, .Custodial.TaxableIncome.StateIncome.AllOtherTaxableIncome, .NonCustodial.TaxableIncome.StateIncome.AllOtherTaxableIncome)

        End With
    End Sub


#End Region


#Region "NonTaxItems"

    ''' <summary>
    ''' Maps items 22, 23, 24, 26, 27 and 43 to the federal income fields. Item 25 and items 28 to
    ''' 41 are not read by any loader in this class.
    ''' </summary>
    Private Sub LoadFedItems(ByVal ParentNode As XmlNode)
        With CaseManager_.DefaultWorkSheet

            LoadTaxItem(ParentNode, 22, .Custodial.TaxableIncome.FedIncome.SocialSecRetirement, .NonCustodial.TaxableIncome.FedIncome.SocialSecRetirement)
            LoadTaxItem(ParentNode, 23, .Custodial.TaxableIncome.FedIncome.SocialSecDisability, .NonCustodial.TaxableIncome.FedIncome.SocialSecDisability)
            LoadTaxItem(ParentNode, 24, .Custodial.TaxableIncome.FedIncome.RailroadBenefits, .NonCustodial.TaxableIncome.FedIncome.RailroadBenefits)
            LoadTaxItem(ParentNode, 26, .Custodial.TaxableIncome.FedIncome.WorkersComp, .NonCustodial.TaxableIncome.FedIncome.WorkersComp)
            LoadTaxItem(ParentNode, 27, .Custodial.TaxableIncome.FedIncome.UnEmploymentComp, .NonCustodial.TaxableIncome.FedIncome.UnEmploymentComp)
            LoadTaxItem(ParentNode, 43, .Custodial.TaxableIncome.FedIncome.AllOtherNonTaxableIncome, .NonCustodial.TaxableIncome.FedIncome.AllOtherNonTaxableIncome)

        End With

    End Sub

    Private Sub LoadNonTaxableItems(ByVal ParentNode As XmlNode)
        'Nothing as if now
    End Sub


#End Region

#Region "Asset Liability"

    ''' <summary>
    ''' Reads valdalor/ExportAL and finds its asset and liability groups by element name. Either
    ''' group may be missing; its loader then returns and the matching PartE table keeps its current
    ''' rows.
    ''' </summary>
    Protected Overridable Sub LoadAssetLiability()
        Dim groupAssetNode As XmlNode
        Dim topNode As XmlNode, searchNode As XmlNode
        Dim groupLiabilityNode As XmlNode
        With CaseManager_

            topNode = .FileReader.FileVer.xmlDoc.SelectSingleNode("/valdalor")
            If topNode Is Nothing Then Return

            searchNode = topNode.SelectSingleNode("ExportAL")

            If searchNode Is Nothing Then Return

            ' ToString on an enum member yields the member's name, so the group element names must
            ' match the CDFEnum.ExportGroup member names exactly, including case.
            groupAssetNode = searchNode.SelectSingleNode(CDFEnum.ExportGroup.Assets.ToString())
            groupLiabilityNode = searchNode.SelectSingleNode(CDFEnum.ExportGroup.Liabilities.ToString())

            'Load asset/ liabilities
            LoadAssets(groupAssetNode)
            LoadLiabilities(groupLiabilityNode)

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the PartE asset table from the children of the Assets group, adding one new row per
    ''' child in document order.
    ''' </summary>
    Private Sub LoadAssets(ByVal AssetNode As XmlNode)

        If AssetNode Is Nothing Then Return
        With CaseManager_.PartE.Assets

            Dim cnt As Integer
            Dim i As Long
            Dim AssetGroupID As Common.AssetGroup
            Dim dv As DataView
            Dim row As DataRow
            Dim Asset As XmlNode

            cnt = AssetNode.ChildNodes.Count
            ' The table is cleared only when at least one child exists, so an Assets element with
            ' no children leaves the existing assets in place instead of emptying the table.
            If cnt > 0 Then

                .ClearDataTable()

                row = Nothing
                dv = Nothing

                For i = 0 To cnt - 1

                    Asset = AssetNode.ChildNodes(i)
                    ' Each child must carry an AssetGroupID attribute holding an integer. CInt
                    ' turns it into the AssetGroup value that tells AddNew which group the row
                    ' belongs to. A non-numeric value raises an exception partway through the
                    ' loop, after the table was cleared and earlier rows were added.
                    AssetGroupID = CInt(Asset.Attributes.GetNamedItem(CDFEnum.ALExportCol.AssetGroupID.ToString()).Value)
                    dv = .GetDataView(AssetGroupID)
                    ' The row returned by AddNew for that group is filled in place by
                    ' LoadAssetLiabilityRow. The Asset flag passed there sends the value into
                    ' CurrentValue.
                    row = .AddNew(AssetGroupID)
                    'load Asset values
                    LoadAssetLiabilityRow(Asset, row, Common.AssetLiability.Asset)
                Next

            End If
        End With
    End Sub

    ''' <summary>
    ''' Follows the same pattern as LoadAssets against the PartE liability table. The only
    ''' difference in the row step is the Liability flag, which sends the amount into TotalOwed.
    ''' </summary>
    Private Sub LoadLiabilities(ByVal LiabilityNode As XmlNode)

        If LiabilityNode Is Nothing Then Return

        With CaseManager_.PartE.Liabilities

            Dim cnt As Integer
            Dim i As Long
            Dim AssetGroupID As Common.AssetGroup
            Dim dv As DataView
            Dim row As DataRow
            Dim Liability As XmlNode

            cnt = LiabilityNode.ChildNodes.Count
            ' As with assets, clearing happens only when there are children, so an empty
            ' Liabilities element keeps the existing rows.
            If cnt > 0 Then
                .ClearDataTable()

                row = Nothing
                dv = Nothing

                For i = 0 To cnt - 1
                    Liability = LiabilityNode.ChildNodes(i)
                    AssetGroupID = CInt(Liability.Attributes.GetNamedItem(CDFEnum.ALExportCol.AssetGroupID.ToString()).Value)
                    dv = .GetDataView(AssetGroupID)
                    row = .AddNew(AssetGroupID)
                    'load liability values
                    LoadAssetLiabilityRow(Liability, row, Common.AssetLiability.Liability)
                Next

            End If

        End With

    End Sub

    ''' <summary>
    ''' Copies one exported node's attributes into row, using the CDFEnum.ALExportCol member names
    ''' as attribute names. Description, EvaluationDate, OwnerID, StatusID, Exempt and CurrentValue
    ''' must all be present on the node, because .Value is read from each lookup before any
    ''' emptiness test. Values that are present but empty get the defaults chosen below.
    ''' </summary>
    Protected Overridable Sub LoadAssetLiabilityRow(ByVal node As XmlNode, ByVal row As DataRow, ByVal LoadType As Common.AssetLiability)
        Dim key As String
        Try
            row("Description") = node.Attributes.GetNamedItem(CDFEnum.ALExportCol.Description.ToString()).Value
            ' Details is not read from the node and is always set to an empty string.
            row("Details") = ""
            ' The evaluation date is stored as the raw attribute string, with no date parsing in
            ' this method.
            row("EvalDate") = node.Attributes.GetNamedItem(CDFEnum.ALExportCol.EvaluationDate.ToString()).Value

            Dim OwnerID As Common.ALPartyType
            Dim HWOwner As CDFEnum.ALPartyType

            ' Empty owner text means there is no owner, so TitleID gets ALPartyType.None.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem(CDFEnum.ALExportCol.OwnerID.ToString()).Value) Then
                row("TitleID") = Common.ALPartyType.None
            Else

                ' A non-empty owner is first read as the export's CDFEnum.ALPartyType. It is then
                ' passed, together with the case's PlaintiffIs setting, to
                ' Common.ConverHWPartyTypeToPD, which yields the Common.ALPartyType stored in
                ' TitleID.
                HWOwner = CInt(node.Attributes.GetNamedItem(CDFEnum.ALExportCol.OwnerID.ToString()).Value)

                OwnerID = Common.ConverHWPartyTypeToPD(CaseManager_.GroupAttorney.PlaintiffIs, HWOwner)

                row("TitleID") = OwnerID

            End If

            ' An empty StatusID stores Common.ALPartyType.None. A non-empty one is stored as the
            ' raw attribute text, with no conversion.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem(CDFEnum.ALExportCol.StatusID.ToString()).Value) Then
                row("StatusID") = Common.ALPartyType.None
            Else
                row("StatusID") = node.Attributes.GetNamedItem(CDFEnum.ALExportCol.StatusID.ToString()).Value
            End If

            ' Empty Exempt text defaults to False. Other text goes through CBool, which accepts
            ' True or False in any letter case as well as numeric strings, so "0" gives False and
            ' "1" gives True; any other text raises an exception.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem(CDFEnum.ALExportCol.Exempt.ToString()).Value) Then
                row("Exempt") = CBool(False)
            Else

                row("Exempt") = CBool(node.Attributes.GetNamedItem(CDFEnum.ALExportCol.Exempt.ToString()).Value)
            End If

            ' Assets and liabilities both take their amount from the CurrentValue attribute but
            ' differ in the target column: assets keep it as CurrentValue, and liabilities store
            ' it as TotalOwed.
            key = "CurrentValue"
            If LoadType = Common.AssetLiability.Liability Then key = "TotalOwed"

            ' Empty text leaves the target column as AddNew created it. CInt rounds a value ending
            ' in .5 to the nearest even integer, so "1500.5" stores 1500 and "1501.5" stores 1502;
            ' text that is not a number throws.
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem(CDFEnum.ALExportCol.CurrentValue.ToString()).Value) Then
                Dim v As Integer
                v = CInt(node.Attributes.GetNamedItem(CDFEnum.ALExportCol.CurrentValue.ToString()).Value)
                row(key) = v
            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub

#End Region

#Region "LSA"

    ''' <summary>
    ''' Loads lifestyle expense totals from valdalor/ExportExpenses into PartD. The section's
    ''' ExpenseFor attribute decides whether the Current or the Joint side of each expense is
    ''' written. An import touches only that one side, so loading a Current export leaves the Joint
    ''' figures alone.
    ''' </summary>
    Protected Overridable Sub LoadLSA()

        Dim LSA_Node As XmlNode, node As XmlNode
        With CaseManager_

            LSA_Node = .FileReader.FileVer.xmlDoc.SelectSingleNode("/valdalor")
            If LSA_Node Is Nothing Then Return

            node = LSA_Node.SelectSingleNode("ExportExpenses")
            If node Is Nothing Then Return

            Dim childNodeCnt As Int32 = node.ChildNodes.Count
            ' ExpenseFor is read before the child count is checked, so the attribute must be
            ' present even when the section has no entries.
            Dim ImportFor As Common.ExpenseFor = CInt(node.Attributes.GetNamedItem("ExpenseFor").Value)
            Dim CurandJoint As CommentsCurAndJointLifeStyle = Nothing
            Dim LSACategoryAmt As Double = 0.0
            ' The chosen side is cleared only when at least one entry follows, so an empty section
            ' keeps the earlier figures. Clearing runs before any entry is applied, which makes
            ' the import a replacement: a category absent from the file ends up DBNull, not with
            ' its old value.
            If childNodeCnt > 0 Then
                ' An ExpenseFor value other than Current or Joint throws from the first clear
                ' call, before any amount has been changed.
                ClearExistingExpenses(ImportFor)

                Dim LSACategory As Common.LSACategory
                Dim nodeAmount As XmlNode
                Dim i As Long
                For i = 0 To childNodeCnt - 1
                    nodeAmount = node.ChildNodes(i)
                    ' Each entry needs a numeric CategoryID and a Total. CDbl parses Total, so
                    ' "250.75" becomes 250.75 before the sign change.
                    LSACategory = CInt(nodeAmount.Attributes.GetNamedItem("CategoryID").Value)
                    LSACategoryAmt = CDbl(nodeAmount.Attributes.GetNamedItem("Total").Value)
                    LSACategoryAmt = LSACategoryAmt * (-1)  'The Manner translating figure 1 as - figure or + figure based on LSACategory
                    ' With the sign flipped, a Total of "250" is stored as -250, and a negative
                    ' Total becomes positive. Debt service bypasses the mapping table and is
                    ' written straight to the Personal section's DebtService_C or DebtService_J.
                    Select Case LSACategory
                        Case Common.LSACategory.DebtService
                            ' Reset here so the check after the Select does not apply the debt
                            ' service amount to the object found for the previous entry.
                            CurandJoint = Nothing
                            With CaseManager_.PartD.PartDC.Personal
                                Select Case ImportFor
                                    Case Common.ExpenseFor.Current
                                        ' When CalcCurrent is set, the imported current debt
                                        ' service is dropped and the existing value is kept. The
                                        ' clear step obeys the same flag, so such a value survives
                                        ' the whole import.
                                        If Not .CalcCurrent Then
                                            .DebtService_C = LSACategoryAmt
                                        End If

                                    Case Common.ExpenseFor.Joint
                                        ' The joint figure follows the same rule, using CalcJoint
                                        ' and DebtService_J.
                                        If Not .CalcJoint Then
                                            .DebtService_J = LSACategoryAmt
                                        End If

                                    Case Else
                                        Throw New Exception("Invalid Import for type.")
                                End Select
                            End With

                        Case Else
                            ' Any other category is looked up in the mapping table; a category
                            ' with no mapping returns Nothing and is skipped without error.
                            CurandJoint = GetPartDChildBO(LSACategory)

                    End Select
                    ' Only mapped categories get here with an object; debt service and unmapped
                    ' categories arrive with Nothing and write nothing further.
                    If CurandJoint IsNot Nothing Then
                        SetCategoryAmt(CurandJoint, ImportFor, LSACategoryAmt)
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Maps an expense category to the PartD object that holds its Current and Joint amounts,
    ''' covering PartDA tenant, home owner and shared housing items, PartDB transportation and
    ''' PartDC personal items. Categories with no case here, DebtService among them, return Nothing.
    ''' No category maps to the Other1 to Other4 or ProfessionalExp2 objects, so an import never
    ''' fills them, although ClearExistingExpenses still blanks them.
    ''' </summary>
    Private Function GetPartDChildBO(ByVal LSACatID As Common.LSACategory) As CommentsCurAndJointLifeStyle
        Dim CurandJointBO As CommentsCurAndJointLifeStyle = Nothing
        With CaseManager_.PartD
            Select Case LSACatID
                Case Common.LSACategory.Rent
                    CurandJointBO = .PartDA.Tenant.Rent

                Case Common.LSACategory.Part_DA_Tenant_Heat
                    CurandJointBO = .PartDA.Tenant.Heat

                Case Common.LSACategory.Part_DA_Tenant_Gas
                    CurandJointBO = .PartDA.Tenant.Gas

                Case Common.LSACategory.Part_DA_Tenant_Insurance
                    CurandJointBO = .PartDA.Tenant.Insurance

                Case Common.LSACategory.Part_DA_Tenant_Parking
                    CurandJointBO = .PartDA.Tenant.Parking

                Case Common.LSACategory.Part_DA_Tenant_Other
                    CurandJointBO = .PartDA.Tenant.Other

                Case Common.LSACategory.Part_DA_HomeOwner_Mortgage
                    CurandJointBO = .PartDA.HomeOwner.Mortgage

                Case Common.LSACategory.Part_DA_HomeOwner_RealEstateTaxes
                    CurandJointBO = .PartDA.HomeOwner.RealEstateTaxes

                Case Common.LSACategory.Part_DA_HomeOwner_HomeOwnerIns
                    CurandJointBO = .PartDA.HomeOwner.HomeOwnerIns

                Case Common.LSACategory.Part_DA_HomeOwner_OtherMortLoan1
                    CurandJointBO = .PartDA.HomeOwner.OtherMortLoan1

                Case Common.LSACategory.Part_DA_HomeOwner_OtherMortLoan2
                    CurandJointBO = .PartDA.HomeOwner.OtherMortLoan2

                Case Common.LSACategory.Part_DA_HomeOwner_OtherMortLoan3
                    CurandJointBO = .PartDA.HomeOwner.OtherMortLoan3

                Case Common.LSACategory.Part_DA_HomeOwner_Heat
                    CurandJointBO = .PartDA.HomeOwner.Heat

                Case Common.LSACategory.Part_DA_HomeOwner_Gas
                    CurandJointBO = .PartDA.HomeOwner.Gas

                Case Common.LSACategory.Part_DA_HomeOwner_Water
                    CurandJointBO = .PartDA.HomeOwner.Water

                Case Common.LSACategory.Part_DA_HomeOwner_GarbageRemoval
                    CurandJointBO = .PartDA.HomeOwner.GarbageRemoval

                Case Common.LSACategory.Part_DA_HomeOwner_SnowRemoval
                    CurandJointBO = .PartDA.HomeOwner.SnowRemoval
                Case Common.LSACategory.Part_DA_HomeOwner_LawnCare
                    CurandJointBO = .PartDA.HomeOwner.LawnCare

                Case Common.LSACategory.Part_DA_HomeOwner_Maintenance
                    CurandJointBO = .PartDA.HomeOwner.Maintenance

                Case Common.LSACategory.Part_DA_HomeOwner_Repairs
                    CurandJointBO = .PartDA.HomeOwner.Repairs

                Case Common.LSACategory.Part_DA_HomeOwner_Other
                    CurandJointBO = .PartDA.HomeOwner.Other

                Case Common.LSACategory.Part_DA_TenantOrHomeOwner_Telephone
                    CurandJointBO = .PartDA.TenantOrHomeOwner.Telephone

                Case Common.LSACategory.Part_DA_TenantOrHomeOwner_Mobile
                    CurandJointBO = .PartDA.TenantOrHomeOwner.Mobile

                Case Common.LSACategory.Part_DA_TenantOrHomeOwner_ServiceContracts
                    CurandJointBO = .PartDA.TenantOrHomeOwner.ServiceContracts

                Case Common.LSACategory.Part_DA_TenantOrHomeOwner_CableTV
                    CurandJointBO = .PartDA.TenantOrHomeOwner.CableTV

                Case Common.LSACategory.Part_DA_TenantOrHomeOwner_Equipment
                    CurandJointBO = .PartDA.TenantOrHomeOwner.Equipment

                Case Common.LSACategory.Part_DA_TenantOrHomeOwner_Plumber
                    CurandJointBO = .PartDA.TenantOrHomeOwner.Plumber

                Case Common.LSACategory.Part_DA_TenantOrHomeOwner_InternetCharges
                    CurandJointBO = .PartDA.TenantOrHomeOwner.InternetCharges

                Case Common.LSACategory.Part_DA_TenantOrHomeOwner_Other
                    CurandJointBO = .PartDA.TenantOrHomeOwner.Other

                Case Common.LSACategory.Part_DB_Transportation_AutoPayment
                    CurandJointBO = .PartDB.Transportation.AutoPayment

                Case Common.LSACategory.AutoIns
                    CurandJointBO = .PartDB.Transportation.AutoIns

                Case Common.LSACategory.Part_DB_Transportation_Registration
                    CurandJointBO = .PartDB.Transportation.Registration

                Case Common.LSACategory.Part_DB_Transportation_Maintenance
                    CurandJointBO = .PartDB.Transportation.Maintenance

                Case Common.LSACategory.Part_DB_Transportation_Fuel
                    CurandJointBO = .PartDB.Transportation.Fuel

                Case Common.LSACategory.Part_DB_Transportation_CommutingExpenses
                    CurandJointBO = .PartDB.Transportation.CommutingExpenses

                Case Common.LSACategory.Part_DB_Transportation_Other
                    CurandJointBO = .PartDB.Transportation.Other

                Case Common.LSACategory.Part_DC_Personal_FoodSupplies
                    CurandJointBO = .PartDC.Personal.FoodSupplies

                Case Common.LSACategory.Part_DC_Personal_PrescriptionDrugs
                    CurandJointBO = .PartDC.Personal.PrescriptionDrugs

                Case Common.LSACategory.Part_DC_Personal_NonPrescriptionDrugs
                    CurandJointBO = .PartDC.Personal.NonPrescriptionDrugs

                Case Common.LSACategory.Part_DC_Personal_SchoolLunch
                    CurandJointBO = .PartDC.Personal.SchoolLunch

                Case Common.LSACategory.Part_DC_Personal_Restaurants
                    CurandJointBO = .PartDC.Personal.Restaurants

                Case Common.LSACategory.Part_DC_Personal_Clothing
                    CurandJointBO = .PartDC.Personal.Clothing

                Case Common.LSACategory.Part_DC_Personal_DryCleaning
                    CurandJointBO = .PartDC.Personal.DryCleaning

                Case Common.LSACategory.Part_DC_Personal_HairCare
                    CurandJointBO = .PartDC.Personal.HairCare

                Case Common.LSACategory.Part_DC_Personal_DomesticHelp
                    CurandJointBO = .PartDC.Personal.DomesticHelp

                Case Common.LSACategory.Part_DC_Personal_Medical
                    CurandJointBO = .PartDC.Personal.Medical

                Case Common.LSACategory.Part_DC_Personal_EyeCare
                    CurandJointBO = .PartDC.Personal.EyeCare

                Case Common.LSACategory.Part_DC_Personal_Psychiatric
                    CurandJointBO = .PartDC.Personal.Psychiatric

                Case Common.LSACategory.Part_DC_Personal_Dental
                    CurandJointBO = .PartDC.Personal.Dental

                Case Common.LSACategory.Part_DC_Personal_Orthodontic
                    CurandJointBO = .PartDC.Personal.Orthodontic

                Case Common.LSACategory.Part_DC_Personal_MedicalIns
                    CurandJointBO = .PartDC.Personal.MedicalIns

                Case Common.LSACategory.Part_DC_Personal_ClubMembership
                    CurandJointBO = .PartDC.Personal.ClubMembership

                Case Common.LSACategory.Part_DC_Personal_SportsHobbies
                    CurandJointBO = .PartDC.Personal.SportsHobbies

                Case Common.LSACategory.Part_DC_Personal_Camps
                    CurandJointBO = .PartDC.Personal.Camps

                Case Common.LSACategory.Part_DC_Personal_Vacation
                    CurandJointBO = .PartDC.Personal.Vacation

                Case Common.LSACategory.Part_DC_Personal_Children_PrivateSchoolCost
                    CurandJointBO = .PartDC.Personal.Children_PrivateSchoolCost

                Case Common.LSACategory.Part_DC_Personal_Parent_EducationalCost
                    CurandJointBO = .PartDC.Personal.Parent_EducationalCost

                Case Common.LSACategory.Part_DC_Personal_Children_Lessons
                    CurandJointBO = .PartDC.Personal.Children_Lessons

                Case Common.LSACategory.Part_DC_Personal_Babysitting
                    CurandJointBO = .PartDC.Personal.Babysitting

                Case Common.LSACategory.Part_DC_Personal_Daycare_Expenses
                    CurandJointBO = .PartDC.Personal.Daycare_Expenses

                Case Common.LSACategory.Part_DC_Personal_Entertainment
                    CurandJointBO = .PartDC.Personal.Entertainment

                Case Common.LSACategory.Part_DC_Personal_Alcohol_Tobacco
                    CurandJointBO = .PartDC.Personal.Alcohol_Tobacco

                Case Common.LSACategory.Part_DC_Personal_NewsPapers
                    CurandJointBO = .PartDC.Personal.NewsPapers

                Case Common.LSACategory.Part_DC_Personal_Gifts
                    CurandJointBO = .PartDC.Personal.Gifts

                Case Common.LSACategory.Part_DC_Personal_Contributions
                    CurandJointBO = .PartDC.Personal.Contributions

                Case Common.LSACategory.Part_DC_Personal_NonChild_Dependants
                    CurandJointBO = .PartDC.Personal.NonChild_Dependants

                Case Common.LSACategory.Part_DC_Personal_ThisFamilyPriorObligations
                    CurandJointBO = .PartDC.Personal.ThisFamilyPriorObligations

                Case Common.LSACategory.Part_DC_Personal_OtherFamilyPriorObligations
                    CurandJointBO = .PartDC.Personal.OtherFamilyPriorObligations

                Case Common.LSACategory.Part_DC_Personal_TaxReserve
                    CurandJointBO = .PartDC.Personal.TaxReserve

                Case Common.LSACategory.Part_DC_Personal_LifeInsurance
                    CurandJointBO = .PartDC.Personal.LifeInsurance

                Case Common.LSACategory.Part_DC_Personal_SavingsInvestment
                    CurandJointBO = .PartDC.Personal.SavingsInvestment

                Case Common.LSACategory.Part_DC_Personal_ParentingTimeExp
                    CurandJointBO = .PartDC.Personal.ParentingTimeExp

                Case Common.LSACategory.Part_DC_Personal_ProfessionalExp1
                    CurandJointBO = .PartDC.Personal.ProfessionalExp1

                Case Common.LSACategory.Part_DC_Personal_Other
                    CurandJointBO = .PartDC.Personal.Other
            End Select
        End With
        Return CurandJointBO
    End Function

    ''' <summary>
    ''' Writes the signed amount to the Current or Joint side of the given object. This is the only
    ''' place where mapped categories receive imported values.
    ''' </summary>
    Private Sub SetCategoryAmt(ByVal BO As CommentsCurAndJointLifeStyle, ByVal ImpFor As Common.ExpenseFor, ByVal Amount As Double)
        Select Case ImpFor
            Case Common.ExpenseFor.Current
                BO.Current.Amount = Amount

            Case Common.ExpenseFor.Joint
                BO.Joint.Amount = Amount

            Case Else
                Throw New Exception("Invalid Import for type.")
        End Select
    End Sub

#Region " Clear Existing "

    ''' <summary>
    ''' Blanks the chosen side of every PartD expense object the mapping table can write to, plus
    ''' the Other1 to Other4 and ProfessionalExp2 objects it cannot. After an import, those extra
    ''' rows on that side are therefore empty.
    ''' </summary>
    Private Sub ClearExistingExpenses(ByVal ImpFor As Common.ExpenseFor)
        ClearExistingPartDAExpenses(ImpFor)
        ClearExistingPartDBExpenses(ImpFor)
        ClearExistingPartDCExpenses(ImpFor)
    End Sub

    ''' <summary>
    ''' Housing objects are cleared in three groups that match the PartDA sections used by
    ''' GetPartDChildBO.
    ''' </summary>
    Private Sub ClearExistingPartDAExpenses(ByVal ImpFor As Common.ExpenseFor)
        With CaseManager_.PartD.PartDA.Tenant
            ClearCommentsCurAndJointLifeStyle(.Rent, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Heat, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Gas, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Insurance, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Parking, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other1, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other2, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other3, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other4, ImpFor)
        End With

        With CaseManager_.PartD.PartDA.HomeOwner
            ClearCommentsCurAndJointLifeStyle(.Mortgage, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.RealEstateTaxes, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.HomeOwnerIns, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.OtherMortLoan1, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.OtherMortLoan2, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.OtherMortLoan3, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Heat, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Gas, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Water, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.GarbageRemoval, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.SnowRemoval, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.LawnCare, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Maintenance, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Repairs, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other1, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other2, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other3, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other4, ImpFor)
        End With

        With CaseManager_.PartD.PartDA.TenantOrHomeOwner

            ClearCommentsCurAndJointLifeStyle(.Telephone, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Mobile, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.ServiceContracts, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Plumber, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.CableTV, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Equipment, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.InternetCharges, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other1, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other2, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other3, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other4, ImpFor)

        End With
    End Sub

    ''' <summary>
    ''' Clears the transportation objects, including the Other1 to Other4 rows that no category maps
    ''' to.
    ''' </summary>
    Private Sub ClearExistingPartDBExpenses(ByVal ImpFor As Common.ExpenseFor)
        With CaseManager_.PartD.PartDB.Transportation
            ClearCommentsCurAndJointLifeStyle(.AutoPayment, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.AutoIns, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Registration, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Maintenance, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Fuel, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.CommutingExpenses, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other1, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other2, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other3, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other4, ImpFor)
        End With
    End Sub

    ''' <summary>
    ''' Besides the personal objects, this also resets the debt service figure for the chosen side
    ''' unless the matching Calc flag is set. It uses the same guard as LoadLSA, so a calculated
    ''' debt service is neither blanked nor overwritten by an import.
    ''' </summary>
    Private Sub ClearExistingPartDCExpenses(ByVal ImpFor As Common.ExpenseFor)
        With CaseManager_.PartD.PartDC.Personal
            ClearCommentsCurAndJointLifeStyle(.FoodSupplies, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.PrescriptionDrugs, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.NonPrescriptionDrugs, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.SchoolLunch, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Restaurants, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Clothing, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.DryCleaning, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.HairCare, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.DomesticHelp, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Medical, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.EyeCare, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Psychiatric, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Dental, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Orthodontic, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.MedicalIns, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.ClubMembership, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.SportsHobbies, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Camps, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Vacation, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Children_PrivateSchoolCost, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Parent_EducationalCost, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Children_Lessons, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Babysitting, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Daycare_Expenses, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Entertainment, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Alcohol_Tobacco, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.NewsPapers, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Gifts, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Contributions, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.NonChild_Dependants, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.ThisFamilyPriorObligations, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.OtherFamilyPriorObligations, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.TaxReserve, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.LifeInsurance, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.SavingsInvestment, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.ParentingTimeExp, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.ProfessionalExp1, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.ProfessionalExp2, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other1, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other2, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other3, ImpFor)
            ClearCommentsCurAndJointLifeStyle(.Other4, ImpFor)
            Select Case ImpFor
                Case Common.ExpenseFor.Current
                    If Not .CalcCurrent Then
                        .DebtService_C = DBNull.Value
                    End If

                Case Common.ExpenseFor.Joint
                    If Not .CalcJoint Then
                        .DebtService_J = DBNull.Value
                    End If

                Case Else
                    Throw New Exception("Invalid Import for type.")
            End Select


        End With
    End Sub

    ''' <summary>
    ''' Sets one side of an expense object to DBNull, so it reads as blank rather than as a zero
    ''' amount. An ExpenseFor other than Current or Joint throws here, and because this is the first
    ''' call made during clearing, a bad import stops before any value is written.
    ''' </summary>
    Private Sub ClearCommentsCurAndJointLifeStyle(ByVal BO As CommentsCurAndJointLifeStyle, ByVal ImpFor As Common.ExpenseFor)
        Select Case ImpFor
            Case Common.ExpenseFor.Current
                BO.Current.Amount = DBNull.Value

            Case Common.ExpenseFor.Joint
                BO.Joint.Amount = DBNull.Value

            Case Else
                Throw New Exception("Invalid Import for type.")
        End Select
    End Sub

#End Region

#End Region

End Class
