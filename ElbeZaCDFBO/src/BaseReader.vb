' Reads an exported case XML file into a CaseManager. LoadFile loads the document and then calls
' the derived class's LoadData, which can call the protected loaders for case information, tax
' analysis items, assets and liabilities, and the alimony and child support reports. Each loader
' walks from the valdalor root to the dfs element and then to its own section. It turns attributes
' into CaseManager properties or DataTable rows through GetAttributeValue and
' GetNodeDescriptionValue. All loaders share the one XmlDocument held by the instance, so
' LoadFile, or AppendOrReplaceNode for built-up documents, must run before any of them.
Imports System.Xml
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CIS.Common

''' <summary>
''' This is the base class for readers of one exported case file layout. Derived classes decide
''' what LoadData loads and how the alimony report nodes are found; this class holds the shared
''' parsing of the valdalor/dfs tree into the CaseManager.
''' </summary>
Public MustInherit Class BaseReader

    ' Value are translated from Import/Export 2.2.xsd file
    Friend Const VALDALOR_NODE As String = "valdalor"
    Friend Const CIS_NODE As String = "cis"
    ''' <summary>
    ''' Every loader reaches its section through this element directly under the valdalor root; when
    ''' it is absent the loaders read nothing and the CaseManager keeps its values.
    ''' </summary>
    Friend Const DF_NODE As String = "dfs"
    Friend Const Case_Info_NODE As String = "caseInfo"
    Friend Const Case_Items_NODE As String = "CaseItems"
    Friend Const TaxAnalysis_NODE As String = "taxAnalysis"
    Friend Const Tax_Items_Node As String = "TaxItems"
    Friend Const Assets_Liability_Node As String = "assetsAndLiabilities"
    Friend Const Assets_Node As String = "Assets"
    Friend Const Liabilities_Node As String = "Liabilities"
    Friend Const caseNotes_Node As String = "caseNotes"
    Friend Const IncomeNotes_Node As String = "IncomeNotes"
    Friend Const FedTaxNotes_Node As String = "FedTaxNotes"
    Friend Const StateTaxNotes_Node As String = "StateTaxNotes"
    Friend Const Item_Node As String = "item"
    Friend Const Calculators_NODE As String = "Calculators"
    Friend Const MPPV_NODE As String = "MultiPaymentPresentValue"
    Friend Const AlimonyRecapture_NODE As String = "AlimonyRecapture"
    Friend Const PensionValue_NODE As String = "PensionValue"
    Friend Const DateDuration_NODE As String = "DateDuration"
    Friend Const LSA_NODE As String = "LifeStyleAnalysis"
    Friend Const AccountName_NODE As String = "AccountName"
    Friend Const Statement_NODE As String = "Statement"
    Friend Const Transaction_NODE As String = "Transaction"

    'DB-1971, DB-2136 Adding Life Style Analysis to Export/Import xml file
    Friend Const LSAFor As String = "LSAFor"


    ' Left Section
    ' Multi-payment Present Value
    ' Note: The CaseManager doesn't need to add 'PopulateMode' type into Import, it only fills data into 
    '       PopulateMode.FillData when importing.
    Friend Const Ca_PaymentAmount As String = "paymentamount"
    Friend Const Ca_PaymentType As String = "paymenttype"
    Friend Const Ca_PaymentDuration As String = "paymentduration"
    Friend Const Ca_PaymentDurationType As String = "paymentdurationtype"
    Friend Const Ca_ProbabilityContinuation As String = "probabilitycontinuation"
    ' Alimony Recapture
    Friend Const Ca_payabletype As String = "PayableType"
    Friend Const Ca_PayorMarginalFedTaxRate As String = "payormarginalfedtaxrate"
    Friend Const Ca_PayorMarginalStateTaxRate As String = "payormarginalstatetaxrate"
    Friend Const Ca_RecieverMarginalFedTaxRate As String = "recievermarginalredtaxrate"
    Friend Const Ca_RecieverMarginalStateTaxRate As String = "recievermarginalstatetaxrate"
    Friend Const Ca_PayorPreTaxInterestRateAssumption As String = "payorpretaxinterestrateassumption"
    Friend Const Ca_RecieverPreTaxInterestRateAssumption As String = "recieverpretaxinterestrateassumption"
    ' Pension Value
    Friend Const Ca1_Y1ProposedPaymentAmount As String = "Y1ProposedPaymentAmount"
    Friend Const Ca1_Y2ProposedPaymentAmount As String = "Y2ProposedPaymentAmount"
    Friend Const Ca1_Y3ProposedPaymentAmount As String = "Y3ProposedPaymentAmount"
    Friend Const Ca1_PayorMarginalFedTaxRate As String = "PayorMarginalFedTaxRate"
    Friend Const Ca1_PayorMarginalStateTaxRate As String = "PayorMarginalStateTaxRate"
    Friend Const Ca1_ReceiverMarginalFedTaxRate As String = "ReceiverMarginalFedTaxRate"
    Friend Const Ca1_ReceiverMarginalStateTaxRate As String = "ReceiverMarginalStateTaxRate"

    Friend Const Ca2_PensionEstFor As String = "PensionEstFor"
    Friend Const Ca2_EqtDisCutOffDt As String = "EqtDisCutOffDt"
    Friend Const Ca2_ValuationDt As String = "ValuationDt"
    Friend Const Ca2_PlanEntryDt As String = "PlanEntryDt"
    Friend Const Ca2_RetirementAge As String = "RetirementAge"
    Friend Const Ca2_MonthlyPensionAmt As String = "MonthlyPensionAmt"
    Friend Const Ca2_CostOfLivingAdj As String = "CostOfLivingAdj"
    Friend Const Ca2_PreRetireInterestRateAssumption As String = "PreRetireInterestRateAssumption"
    Friend Const Ca2_PostRetireInterestRateAssumption As String = "PostRetireInterestRateAssumption"
    Friend Const Ca2_ExpectancyTable As String = "ExpectancyTable"
    Friend Const Ca2_ConvertureFactor As String = "ConvertureFactor"

    ' Date Duration
    Friend Const Ca3_StartDate As String = "StartDate"
    Friend Const Ca3_EndDate As String = "EndDate"
    Friend Const Ca3_IncludeEndDate As String = "IncludeEndDate"


    ''' <summary>
    ''' Public column names; Description is also the column LoadAssetLiabilityRow writes the
    ''' description attribute into, so asset and liability rows must have a column with this name.
    ''' </summary>
    Public Const colAcTypeID As String = "AccountTypeID"
    Public Const colAcNameID As String = "AccountNameID"
    Public Const colStatementID As String = "StatementID"
    Public Const colTransID As String = "TransactionID"
    Public Const colDescription As String = "Description"
    Public Const colStatementDate As String = "StatementDate"
    Public Const colStatementBegBalance As String = "StatementBegBalance"
    Public Const colStatementEndBalance As String = "StatementEndBalance"
    Public Const colTransDate As String = "TransDate"
    Public Const colPayee As String = "Payee"
    Public Const colAmount As String = "Amount"
    Public Const colCategory As String = "Category"
    Public Const colTransType As String = "TransType"
    Public Const colExemptFlag As String = "ExemptFlag"
    Public Const colMemo As String = "Memo"

    ''' <summary>
    ''' Names of the child elements under CaseItems; ToString of each member is the element name
    ''' looked up, so renaming a member changes which element is read. Numbering starts at 1.
    ''' </summary>
    Friend Enum CaseItem
        Name = 1
        TaxFilingState
        FilingStatus
        NumDependents
        Age
        Blind
        Disable
        Education
        Others
        OverNights
        Gender
        DOB
        HealthCareExp
        ChildCareExp
    End Enum

    ' Case info
    ' These are the *attributes* for the Case Node 
    Friend Const c_docketNumber As String = "docketNumber"
    Friend Const c_marriageDate As String = "marriageDate"
    Friend Const c_fileNumber As String = "fileNumber"
    Friend Const c_taxYearId As String = "taxYearId"
    Friend Const c_payorStatusId As String = "payorStatusId"
    Friend Const c_currentMarriageChildrenNum As String = "currentMarriageChildrenNum"
    Friend Const c_childrenBetween12And17 As String = "childrenBetween12And17"
    Friend Const c_TotalOverNights As String = "totalOverNights"
    Friend Const c_WkSheetType As String = "worksheetType"

    ' Case Items
    Friend Const P_ID As String = "id"
    Friend Const P_Description As String = "description"
    Friend Const P_Payor As String = "payor"
    Friend Const P_Receiver As String = "receiver"
    Friend Const P_Notes As String = "notes"

    ' Assets & Liabilities
    Friend Const P_GroupID As String = "groupId"
    Friend Const P_TitleID As String = "title"
    Friend Const P_Exempt As String = "exempt"
    Friend Const P_CurrentValue As String = "currentValue"
    Friend Const P_EvalDate As String = "dateOfEvaluation"
    Friend Const P_AmtSubjectToDisburse As String = "distributionAmount"
    Friend Const P_EqValueH As String = "eqValueH"
    Friend Const P_EqTypeID As String = "eqType"
    Friend Const P_EfValueH As String = "efValueH"
    Friend Const P_EfTypeID As String = "efType"

    ''' <summary>
    ''' Element names for the alimony and child support reports and their settings; the derived
    ''' classes find the report nodes, while this class reads the parameters under them.
    ''' </summary>
    Friend Const c_AlimonyChildPaymentReport As String = "AlimonyChildPaymentReport"
    Friend Const c_ReceiverAlimonyBudgetReport As String = "ReceiverAlimonyBudgetReport"
    Friend Const c_AlimonyChildTradeoffReport As String = "AlimonyChildTradeoffReport"
    Friend Const c_NumAnalysisSteps As String = "AnalysisStepsNum"

    Friend Const c_FixedCSFlag As String = "FixedChildSupport"

    Friend Const c_AliFromAmt As String = "AliFromAmt"
    Friend Const c_AliToAmt As String = "AliToAmt"

    ''' <summary>
    ''' Target of every loader; set once by the constructor and passed to the importer objects that
    ''' GetImportCISVerBO creates.
    ''' </summary>
    Protected CaseManager_ As CaseManager
    ''' <summary>
    ''' The single document all loaders read; it starts empty, is filled by LoadFile or
    ''' AppendOrReplaceNode, and is exposed read-only through xmlDoc.
    ''' </summary>
    Private xmlDoc_ As XmlDocument = Nothing

    ''' <summary>
    ''' Implemented by derived classes to find and fill the report for ReportID; LoadReportItems
    ''' calls it once per payment report.
    ''' </summary>
    Protected MustOverride Sub LoadAlimonyChildPaymentReport(ByVal ReportID As CDFEnum.AliVsCSReport)
    ''' <summary>
    ''' Implemented by derived classes for the tradeoff report; LoadReportItems calls it after both
    ''' payment reports.
    ''' </summary>
    Protected MustOverride Sub LoadAlimonyChildTradeoffReport()

    ' Override 
    Friend MustOverride Sub LoadData()
    ''' <summary>
    ''' Keeps the CaseManager that all loaders fill and creates an empty document; nothing is read
    ''' until LoadFile runs.
    ''' </summary>
    Friend Sub New(ByVal CManager As ElbeZa.CDF.BO.CaseManager)
        CaseManager_ = CManager
        xmlDoc_ = New XmlDocument()
    End Sub
    Protected Function GetImportCISVerBO(ByVal VerNode As System.Xml.XmlNode) As BaseImportFromCIS

        ' Stays Nothing unless the file was exported in StandAlone mode, so callers get Nothing
        ' back for any other exporter.
        Dim AReturnType As BaseImportFromCIS = Nothing
        Dim aDocVer As ImportExportVersion
        Dim aExportedBy As ExportedByType
        ' Both attributes must exist on VerNode, since GetNamedItem returns Nothing for a missing
        ' one and reading Value then throws; the text is converted to the enum through its numeric
        ' value.
        aDocVer = CType(VerNode.Attributes.GetNamedItem("docVersion").Value, ImportExportVersion)
        aExportedBy = CType(VerNode.Attributes.GetNamedItem("ExportedBy").Value, ExportedByType)

        ' Define ImportVerXXXBO object based on docVersion and ExportedBy attributes
        If aExportedBy = ExportedByType.StandAlone Then
            ' A Ver22 document gets ImportVer200 and a Ver23 document ImportVer230, both bound to
            ' the same CaseManager; any other version of a StandAlone export throws instead of
            ' returning Nothing.
            Select Case aDocVer
                Case ImportExportVersion.Ver22
                    AReturnType = New ImportVer200(Me.CaseManager_)
                Case ImportExportVersion.Ver23
                    AReturnType = New ImportVer230(Me.CaseManager_)
                Case Else
                    Throw New System.Exception("Invalid Import version.")
            End Select
        End If
        Return AReturnType
    End Function
    Friend Sub LoadFile(ByVal FileName As String)
        ' An empty name skips both Load and LoadData, leaving the document as it was; a Nothing
        ' name throws on Length.
        If FileName.Length > 0 Then
            ' With no resolver, Load does not fetch external DTDs or entities that the file refers
            ' to, so only the file's own content is parsed.
            xmlDoc_.XmlResolver = Nothing
            xmlDoc_.Load(FileName)
            ' Runs only after Load succeeds; a malformed file throws from Load and LoadData is
            ' never called.
            LoadData()
        End If
    End Sub
    Friend ReadOnly Property xmlDoc() As System.Xml.XmlDocument
        Get
            Return xmlDoc_
        End Get
    End Property
    'Overrides this method to import Data into new CDF structure from Old CDF
    Friend Overridable Sub ImportCISData()
    End Sub


    ''' <summary>
    ''' Gives the taxYearId attribute of caseInfo as raw text, or an empty string when dfs or the
    ''' attribute is missing; once dfs exists, caseInfo must exist too, or GetAttributeValue throws.
    ''' </summary>
    Friend ReadOnly Property GetTaxYear() As String
        Get
            Dim ReturnValue As String = ""
            Dim NodeValdaLorx As XmlNode = Nothing
            Dim NodeDFS As XmlNode = Nothing
            Dim NodeCaseInfo As XmlNode = Nothing
            ' Selecting from the document matches only a root element named valdalor. Any
            ' other root leaves this Nothing, and the next line throws. Every loader here
            ' repeats this pattern.
            NodeValdaLorx = xmlDoc_.SelectSingleNode(VALDALOR_NODE)
            NodeDFS = NodeValdaLorx.SelectSingleNode(DF_NODE)
            If Not NodeDFS Is Nothing Then
                NodeCaseInfo = NodeDFS.SelectSingleNode(Case_Info_NODE)
                ReturnValue = GetAttributeValue(NodeCaseInfo, c_taxYearId)
            End If

            Return ReturnValue

        End Get
    End Property

    ''' <summary>
    ''' Default property, so a reader can be indexed by party, e.g. reader(CDFEnum.PartyType.Payor),
    ''' to get the payor attribute of the TaxFilingState case item; any other party, or a missing
    ''' dfs, CaseItems or TaxFilingState element, gives an empty string.
    ''' </summary>
    Default Friend ReadOnly Property GetTaxFillingState(ByVal Party As CDFEnum.PartyType) As String
        Get
            Dim ReturnValue As String = ""
            Dim NodeValdaLorx As XmlNode = Nothing
            Dim NodeDFS As XmlNode = Nothing
            Dim NodeCaseInfo As XmlNode = Nothing
            Dim NodeCaseItems As XmlNode = Nothing
            Dim NodeTaxFillingState As XmlNode = Nothing
            NodeValdaLorx = xmlDoc_.SelectSingleNode(VALDALOR_NODE)
            NodeDFS = NodeValdaLorx.SelectSingleNode(DF_NODE)
            If Not NodeDFS Is Nothing Then
                NodeCaseInfo = NodeDFS.SelectSingleNode(Case_Info_NODE)
                ' caseInfo is required here: when it is missing this call throws rather than
                ' giving an empty string.
                NodeCaseItems = NodeCaseInfo.SelectSingleNode(Case_Items_NODE)
                If Not NodeCaseItems Is Nothing Then
                    NodeTaxFillingState = NodeCaseItems.SelectSingleNode(CaseItem.TaxFilingState.ToString)
                    If Not NodeTaxFillingState Is Nothing Then
                        Select Case Party
                            Case CDFEnum.PartyType.Payor
                                ReturnValue = GetAttributeValue(NodeTaxFillingState, P_Payor)
                            Case CDFEnum.PartyType.Receiver
                                ReturnValue = GetAttributeValue(NodeTaxFillingState, P_Receiver)
                        End Select

                    End If
                End If
            End If

            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Copies node into this document under the valdalor root, replacing an existing element of the
    ''' same component name; a Nothing node changes nothing.
    ''' </summary>
    Friend Sub AppendOrReplaceNode(ByVal node As XmlNode, ByVal strCompName As String)
        If node Is Nothing Then Exit Sub
        Dim nodeX As XmlNode
        Dim nodeY As XmlNode

        With Me.xmlDoc_
            ' ImportNode makes a deep copy owned by this document, which is needed because a node
            ' from another document cannot be appended here; the caller's node is left untouched.
            nodeY = .ImportNode(node, True)

            ' Indexing an empty node list gives Nothing rather than throwing, which is how a
            ' missing root is detected; the first valdalor found anywhere in the document is used.
            nodeX = .GetElementsByTagName(VALDALOR_NODE)(0)
            If nodeX Is Nothing Then
                ' A new root is appended only when the document has no valdalor element, as with
                ' the empty document the constructor creates.
                nodeX = .CreateElement(VALDALOR_NODE)
                .AppendChild(nodeX)
            End If

            Dim nodeZ As XmlNode
            ' The search covers the whole document, not only the root's children, and takes the
            ' first match; ReplaceChild needs that match to be a direct child of the root, so a
            ' deeper element with this name makes the call throw.
            nodeZ = .GetElementsByTagName(strCompName)(0)
            If nodeZ Is Nothing Then
                nodeX.AppendChild(nodeY)
            Else
                nodeX.ReplaceChild(nodeY, nodeZ)
            End If
        End With
    End Sub
    'Load Case Information
    Protected Sub LoadCaseInformation()
        ' Copies the caseInfo attributes onto the CaseManager. Each optional attribute that is
        ' blank or missing is skipped, leaving the current value, while a present value must
        ' convert: payorStatusId "2" becomes 2, but "two" makes CInt throw. Nothing happens when
        ' dfs or caseInfo is absent.
        Dim NodeValdaLorx As XmlNode = Nothing
        Dim NodeDFS As XmlNode = Nothing
        Dim NodeCaseInfo As XmlNode = Nothing
        Dim DateValue As String = ""
        NodeValdaLorx = xmlDoc_.SelectSingleNode(VALDALOR_NODE)
        NodeDFS = NodeValdaLorx.SelectSingleNode(DF_NODE)
        If Not NodeDFS Is Nothing Then
            NodeCaseInfo = NodeDFS.SelectSingleNode(Case_Info_NODE)
            If Not NodeCaseInfo Is Nothing Then
                ' Docket and file numbers are copied without the blank check, so a missing
                ' attribute overwrites them with an empty string.
                CaseManager_.DocketNum = GetAttributeValue(NodeCaseInfo, c_docketNumber)
                CaseManager_.FileNum = GetAttributeValue(NodeCaseInfo, c_fileNumber)
                'DB2893, replacing the *node* for marriage date with an *attribute* passed to the case node
                DateValue = GetAttributeValue(NodeCaseInfo, c_marriageDate)
                If DateValue.Trim.Length > 0 Then
                    ' CDate parses by the current culture, so the exported date text must be in a
                    ' form it accepts.
                    CaseManager_.MarriageDate = CDate(DateValue)
                End If
                DateValue = GetAttributeValue(NodeCaseInfo, c_taxYearId)
                If DateValue.Trim.Length > 0 Then
                    ' The year is kept as the attribute's text, not converted.
                    CaseManager_.CaseYearID = GetAttributeValue(NodeCaseInfo, c_taxYearId)
                End If
                DateValue = GetAttributeValue(NodeCaseInfo, c_payorStatusId)
                If DateValue.Trim.Length > 0 Then
                    CaseManager_.PayorStatusID = CInt(GetAttributeValue(NodeCaseInfo, c_payorStatusId))
                End If
                DateValue = GetAttributeValue(NodeCaseInfo, c_currentMarriageChildrenNum)
                If DateValue.Trim.Length > 0 Then
                    ' The currentMarriageChildrenNum attribute fills NumChildrenBelow12, so the
                    ' two names must stay paired when either side changes.
                    CaseManager_.NumChildrenBelow12 = CInt(DateValue.Trim)
                End If
                DateValue = GetAttributeValue(NodeCaseInfo, c_childrenBetween12And17)
                If DateValue.Trim.Length > 0 Then
                    CaseManager_.ChildrenBetween12And17 = CInt(DateValue.Trim)
                End If


                ' caseNotes_Node remains as a node; attributes have been added for Case & Case Items nodes
                CaseManager_.CaseNotes = GetNodeDescriptionValue(NodeCaseInfo, caseNotes_Node)

                ' Case items are read last, from the same caseInfo node.
                LoadCaseItems(NodeCaseInfo)

            End If
        End If
    End Sub
    ' Load Case Items nodes to populate Case Information
    Private Sub LoadCaseItems(ByVal CaseInfoNode As XmlNode)
        ' Each case item is an element under CaseItems named after a CaseItem member, with payor,
        ' receiver and notes attributes; a missing element leaves its CaseManager fields
        ' unchanged, but a present one is read in full.
        Dim CaseItemNode As XmlNode = Nothing
        Dim ItemNode As XmlNode = Nothing

        CaseItemNode = CaseInfoNode.SelectSingleNode(Case_Items_NODE)
        If Not CaseItemNode Is Nothing Then
            With CaseManager_
                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.Name.ToString)
                If Not ItemNode Is Nothing Then
                    .PayorName = GetAttributeValue(ItemNode, P_Payor)
                    .ReceiverName = GetAttributeValue(ItemNode, P_Receiver)
                    .NameNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.Gender.ToString)
                If Not ItemNode Is Nothing Then
                    ' Numeric items go through CInt, so once the element is present both payor and
                    ' receiver must hold numbers; an empty or missing attribute yields an empty
                    ' string, and converting it throws.
                    .PayorGender = CInt(GetAttributeValue(ItemNode, P_Payor))
                    .ReceiverGender = CInt(GetAttributeValue(ItemNode, P_Receiver))
                    .GenderNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.DOB.ToString)
                If Not ItemNode Is Nothing Then
                    ' When the DOB element exists, both dates must be present and parseable by
                    ' CDate.
                    .PayorDOB = CDate(GetAttributeValue(ItemNode, P_Payor))
                    .ReceiverDOB = CDate(GetAttributeValue(ItemNode, P_Receiver))
                    .DOBNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.TaxFilingState.ToString)
                If Not ItemNode Is Nothing Then
                    ' State IDs are copied as text, like the names, so blanks simply store empty
                    ' strings.
                    .PayorStateID = GetAttributeValue(ItemNode, P_Payor)
                    .ReceiverStateID = GetAttributeValue(ItemNode, P_Receiver)
                    .TFSNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.FilingStatus.ToString)
                If Not ItemNode Is Nothing Then
                    .PayorTaxFillingStatusID = CInt(GetAttributeValue(ItemNode, P_Payor))
                    .ReceiverTaxFillingStatusID = CInt(GetAttributeValue(ItemNode, P_Receiver))
                    .FillingNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.NumDependents.ToString)
                If Not ItemNode Is Nothing Then
                    .PayorNumDepandent = CInt(GetAttributeValue(ItemNode, P_Payor))
                    .ReceiverNumDepandent = CInt(GetAttributeValue(ItemNode, P_Receiver))
                    .DependentsNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.Age.ToString)
                If Not ItemNode Is Nothing Then
                    .PayorAge = CInt(GetAttributeValue(ItemNode, P_Payor))
                    .ReceiverAge = CInt(GetAttributeValue(ItemNode, P_Receiver))
                    .AgeNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.Blind.ToString)
                If Not ItemNode Is Nothing Then
                    .PayorBlind = CInt(GetAttributeValue(ItemNode, P_Payor))
                    .ReceiverBlind = CInt(GetAttributeValue(ItemNode, P_Receiver))
                    .BlindNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.Disable.ToString)
                If Not ItemNode Is Nothing Then
                    .PayorDisable = CInt(GetAttributeValue(ItemNode, P_Payor))
                    .ReceiverDisable = CInt(GetAttributeValue(ItemNode, P_Receiver))
                    .DisableNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.Education.ToString)
                If Not ItemNode Is Nothing Then
                    .PayorEducation = CInt(GetAttributeValue(ItemNode, P_Payor))
                    .ReceiverEducation = CInt(GetAttributeValue(ItemNode, P_Receiver))
                    .EduNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

                ItemNode = CaseItemNode.SelectSingleNode(CaseItem.Others.ToString)
                If Not ItemNode Is Nothing Then
                    .PayorOther = CInt(GetAttributeValue(ItemNode, P_Payor))
                    .ReceiverOther = CInt(GetAttributeValue(ItemNode, P_Receiver))
                    .OthersNotes = GetAttributeValue(ItemNode, P_Notes)
                End If

            End With

        End If
    End Sub


    ''' <summary>
    ''' Reads the three tax note elements and then the TaxItems rows into the CaseManager's data
    ''' item table; once dfs exists, taxAnalysis must exist too, because its children are read
    ''' without a check.
    ''' </summary>
    Protected Sub LoadTaxAnalysisItems()
        Dim NodeValdaLorx As XmlNode = Nothing
        Dim NodeDFS As XmlNode = Nothing
        Dim NodeTaxAnalysis As XmlNode = Nothing
        Dim NodeTaxItems As XmlNode = Nothing

        NodeValdaLorx = xmlDoc_.SelectSingleNode(VALDALOR_NODE)
        NodeDFS = NodeValdaLorx.SelectSingleNode(DF_NODE)

        If Not NodeDFS Is Nothing Then
            NodeTaxAnalysis = NodeDFS.SelectSingleNode(TaxAnalysis_NODE)
            NodeTaxItems = NodeTaxAnalysis.SelectSingleNode(Tax_Items_Node)

            With CaseManager_
                .IncomeNotes = GetNodeDescriptionValue(NodeTaxAnalysis, IncomeNotes_Node)
                .FedTaxNotes = GetNodeDescriptionValue(NodeTaxAnalysis, FedTaxNotes_Node)
                .StateTaxNotes = GetNodeDescriptionValue(NodeTaxAnalysis, StateTaxNotes_Node)
            End With

            If Not NodeTaxItems Is Nothing Then
                Dim aDataItemID As Integer = 0
                Dim aRowList() As DataRow = Nothing
                ' Every child node of TaxItems is read as a tax item, so the element should hold
                ' only item elements.
                For Each TaxItemNode As XmlNode In NodeTaxItems.ChildNodes
                    ' Each tax item needs a numeric id attribute that selects the row with that
                    ' DataItemID, e.g. id "7" builds the filter DataItemID = 7.
                    aDataItemID = (CInt(GetAttributeValue(TaxItemNode, P_ID)))
                    'Search for datarow and load from XML into DataSet
                    aRowList = CaseManager_.DataItemsObject.DataTable.Select("DataItemID = " & aDataItemID)
                    ' Items with no matching row, or with more than one, are skipped without
                    ' error.
                    If aRowList.Length = 1 Then
                        ' Payor and receiver values are written only when non-empty, so a blank
                        ' attribute keeps the value already in the row; the column converts the
                        ' text to its own type.
                        If Not String.IsNullOrEmpty(GetAttributeValue(TaxItemNode, P_Payor)) Then
                            aRowList(0)("PayorValue") = GetAttributeValue(TaxItemNode, P_Payor)
                        End If
                        If Not String.IsNullOrEmpty(GetAttributeValue(TaxItemNode, P_Receiver)) Then
                            aRowList(0)("ReceiverValue") = (GetAttributeValue(TaxItemNode, P_Receiver))
                        End If

                        ' Notes are always overwritten, so a missing notes attribute clears them.
                        aRowList(0)("Notes") = GetAttributeValue(TaxItemNode, P_Notes)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Assets are loaded before liabilities; each list is handled on its own, so one can be
    ''' replaced while the other is kept.
    ''' </summary>
    Protected Sub LoadAssetsAndLiabilities()
        LoadAssets()
        LoadLiabilities()

    End Sub
    Private Sub LoadAssets()
        Dim NodeValdaLorx As XmlNode = Nothing
        Dim NodeDFS As XmlNode = Nothing
        Dim NodeAssetsAndLiabilities As XmlNode = Nothing
        Dim NodeAssets As XmlNode = Nothing
        Dim assetRow As DataRow

        NodeValdaLorx = xmlDoc_.SelectSingleNode(VALDALOR_NODE)
        NodeDFS = NodeValdaLorx.SelectSingleNode(DF_NODE)
        If Not NodeDFS Is Nothing Then
            NodeAssetsAndLiabilities = NodeDFS.SelectSingleNode(Assets_Liability_Node)
            ' Once dfs exists, assetsAndLiabilities is required; when it is missing this call
            ' throws.
            NodeAssets = NodeAssetsAndLiabilities.SelectSingleNode(Assets_Node)
            Dim aRowCount As Integer
            ' Existing assets are cleared only when the Assets element has at least one child, so
            ' an empty or missing element keeps the rows already in the CaseManager.
            If Not NodeAssets Is Nothing Then
                aRowCount = NodeAssets.ChildNodes.Count
                If aRowCount > 0 Then
                    CaseManager_.Assets.ClearDataTable()
                    Dim aGroupID As CDFEnum.AssetGroup
                    assetRow = Nothing
                    Dim DataGroupView As DataView = Nothing
                    For Each AssetRowNode As XmlNode In NodeAssets.ChildNodes
                        ' groupId must be numeric; it picks the asset group, and AddNew creates
                        ' the row in that group before its fields are filled from the element's
                        ' attributes.
                        aGroupID = CInt(GetAttributeValue(AssetRowNode, P_GroupID))
                        DataGroupView = CaseManager_.Assets.GetDataView(aGroupID)
                        assetRow = CaseManager_.Assets.AddNew(aGroupID)
                        LoadAssetLiabilityRow(AssetRowNode, assetRow)
                    Next
                    ' This is to skip entering Notes (Auto Notes) rows
                    CaseManager_.Assets.CompleteAllGroupRows()
                End If
            End If
        End If
    End Sub
    Private Sub LoadLiabilities()
        Dim NodeValdaLorx As XmlNode = Nothing
        Dim NodeDFS As XmlNode = Nothing
        Dim NodeAssetsAndLiabilities As XmlNode = Nothing
        Dim NodeLiabilities As XmlNode = Nothing
        Dim liabilitiesRow As DataRow

        NodeValdaLorx = xmlDoc_.SelectSingleNode(VALDALOR_NODE)
        NodeDFS = NodeValdaLorx.SelectSingleNode(DF_NODE)
        If Not NodeDFS Is Nothing Then
            NodeAssetsAndLiabilities = NodeDFS.SelectSingleNode(Assets_Liability_Node)
            NodeLiabilities = NodeAssetsAndLiabilities.SelectSingleNode(Liabilities_Node)

            Dim aRowCount As Integer
            ' Same rule as for assets: liability rows are cleared only when at least one child
            ' element is present.
            If Not NodeLiabilities Is Nothing Then
                aRowCount = NodeLiabilities.ChildNodes.Count
                If aRowCount > 0 Then
                    CaseManager_.Liabilities.ClearDataTable()
                    Dim aGroupID As CDFEnum.LibilityGroup
                    liabilitiesRow = Nothing
                    Dim DataGroupView As DataView = Nothing
                    For Each LibilityRowNode As XmlNode In NodeLiabilities.ChildNodes
                        ' Each liability element's groupId selects its liability group for AddNew.
                        aGroupID = CInt(GetAttributeValue(LibilityRowNode, P_GroupID))
                        DataGroupView = CaseManager_.Liabilities.GetDataView(aGroupID)
                        liabilitiesRow = CaseManager_.Liabilities.AddNew(aGroupID)
                        LoadAssetLiabilityRow(LibilityRowNode, liabilitiesRow)
                    Next
                    ' This is to skip entering Notes (Auto Notes) rows
                    CaseManager_.Liabilities.CompleteAllGroupRows()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills one asset or liability row from the element's attributes. Description, TitleID and
    ''' Exempt always get a value. Every other column is set only when its attribute is non-empty,
    ''' so blanks keep the value the row had from AddNew.
    ''' </summary>
    Private Sub LoadAssetLiabilityRow(ByVal ItemNode As XmlNode, ByVal row As DataRow)
        Try
            row(colDescription) = GetAttributeValue(ItemNode, P_Description)
            ' Title ID shall not be null, if it is so, it'll be default to zero (Don't know).
            If String.IsNullOrEmpty(GetAttributeValue(ItemNode, P_TitleID)) Then
                row("TitleID") = CDFEnum.ALPartyType.DontKnow
            Else
                row("TitleID") = GetAttributeValue(ItemNode, P_TitleID)
            End If
            If String.IsNullOrEmpty(GetAttributeValue(ItemNode, P_Exempt)) Then
                row("Exempt") = False
            Else
                ' CBool accepts text such as True or False, or a number where 0 is False; other
                ' text throws.
                row("Exempt") = CBool(GetAttributeValue(ItemNode, P_Exempt))
            End If

            If Not String.IsNullOrEmpty(GetAttributeValue(ItemNode, P_CurrentValue)) Then
                row("CurrentValue") = GetAttributeValue(ItemNode, P_CurrentValue)
            End If

            If Not String.IsNullOrEmpty(GetAttributeValue(ItemNode, P_EvalDate)) Then
                Dim EvalDt As DateTime = CDate(GetAttributeValue(ItemNode, P_EvalDate))
                ' The literal is the default DateTime value, midnight on the first day of year 1;
                ' an export of that date is treated as no date and leaves EvalDate unset.
                If EvalDt <> #12:00:00 AM# Then
                    row("EvalDate") = EvalDt
                End If
            End If

            If Not String.IsNullOrEmpty(GetAttributeValue(ItemNode, P_AmtSubjectToDisburse)) Then
                row("AmtSubjectToDisburse") = GetAttributeValue(ItemNode, P_AmtSubjectToDisburse)
            End If

            If Not String.IsNullOrEmpty(GetAttributeValue(ItemNode, P_EqValueH)) Then
                row("EquitableDistributionValue") = GetAttributeValue(ItemNode, P_EqValueH)
            End If

            If Not String.IsNullOrEmpty(GetAttributeValue(ItemNode, P_EqTypeID)) Then
                row("EquitableDistributionTypeID") = GetAttributeValue(ItemNode, P_EqTypeID)
            End If

            If Not String.IsNullOrEmpty(GetAttributeValue(ItemNode, P_EfValueH)) Then
                row("EffectuatingDistributionValue") = GetAttributeValue(ItemNode, P_EfValueH)
            End If

            If Not String.IsNullOrEmpty(GetAttributeValue(ItemNode, P_EfTypeID)) Then
                row("EffectuatingDistributionTypeID") = GetAttributeValue(ItemNode, P_EfTypeID)
            End If

        Catch ex As Exception
            ' The exception is rethrown with its original stack trace, so conversion errors from
            ' any column reach the caller unchanged.
            Throw
        End Try
    End Sub

    'Load Alimony & Child Support Report attributes
    Protected Sub LoadReportItems()
        ' The same override is called once per payment report, alimony-child payment first and
        ' receiver alimony budget second, and the tradeoff report is read after both.
        LoadAlimonyChildPaymentReport(CDFEnum.AliVsCSReport.AlimonyChildPayment)
        LoadAlimonyChildPaymentReport(CDFEnum.AliVsCSReport.ReceiverAlimonyBudget)

        LoadAlimonyChildTradeoffReport()


    End Sub
    Protected Sub LoadACPReportParams(ByVal ReportNode As XmlNode, _
        ByVal ParamType As CDFEnum.AliCSPaymentParamType, ByVal ReportID As CDFEnum.AliVsCSReport, Optional ByVal Prefix As String = Nothing)
        ' Child element names are built from Prefix, which defaults to the parameter type's name,
        ' e.g. an AlimonyParam type reads AlimonyParamPaymentFrequencyID and AlimonyParamCase1.
        If Prefix Is Nothing Then Prefix = ParamType.ToString
        Dim ParamsRow As DataRow = Nothing
        ' Only the two payment reports have a row; any other ReportID leaves ParamsRow Nothing and
        ' the node is ignored.
        Select Case ReportID
            Case CDFEnum.AliVsCSReport.AlimonyChildPayment
                ParamsRow = CaseManager_.AlimonyChildPaymentBO.GetRow(ParamType)

            Case CDFEnum.AliVsCSReport.ReceiverAlimonyBudget
                ParamsRow = CaseManager_.ReceiverAlimonyBudgetBO.GetRow(ParamType)

        End Select


        If Not ParamsRow Is Nothing Then
            ' Values go in as description text without checks, so a missing element stores an
            ' empty string in the row.
            ParamsRow("PaymentFrequencyID") = _
                GetNodeDescriptionValue(ReportNode, Prefix + "PaymentFrequencyID")
            ParamsRow("PayingPartyID") = _
                GetNodeDescriptionValue(ReportNode, Prefix + "PayingPartyID")

            ' Case columns run from Case1 to CaseN inclusive, where N is MaxCaseCnt, so
            ' the row must have a column for each of them.
            For i As Integer = 1 To AliCSPaymentReport.MaxCaseCnt
                ' With Prefix ChildSupportParam and i = 2, column Case2 is filled from the
                ' description of the ChildSupportParamCase2 element.
                ParamsRow("Case" & i.ToString) = _
                    GetNodeDescriptionValue(ReportNode, Prefix + "Case" & i.ToString)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Sets the frequency and amount of one side of the tradeoff on the CaseManager's
    ''' AlimonyChildTradeoffBO; unlike the payment reports, both values are converted here, so each
    ''' named element must exist with a numeric description.
    ''' </summary>
    Protected Sub LoadACSTradeoffReportParams(ByVal ReportNode As XmlNode, ByVal ParamType As CDFEnum.AliCSPaymentParamType, Optional ByVal Prefix As String = Nothing)
        If Prefix Is Nothing Then Prefix = ParamType.ToString

        Dim aBO As AlimonyChildTradeoff = CaseManager_.AlimonyChildTradeoffBO
        Select Case ParamType
            Case CDFEnum.AliCSPaymentParamType.ChildSupportParam
                ' For ChildSupportParam the elements read are ChildSupportParamPaymentFrequencyID
                ' and ChildSupportParamAliCSValue; an empty description makes CInt or CDbl throw.
                aBO.ChildSupportPayFrequencyID = CInt(GetNodeDescriptionValue(ReportNode, Prefix + "PaymentFrequencyID"))
                aBO.ChildSupportAmt = CDbl(GetNodeDescriptionValue(ReportNode, Prefix + "AliCSValue"))
            Case CDFEnum.AliCSPaymentParamType.AlimonyParam
                aBO.AlimonyPayFrequencyID = CInt(GetNodeDescriptionValue(ReportNode, Prefix + "PaymentFrequencyID"))
                aBO.AlimonyAmt = CDbl(GetNodeDescriptionValue(ReportNode, Prefix + "AliCSValue"))
            Case Else
                ' Only ChildSupportParam and AlimonyParam are valid parameter types here.
                Throw New System.Exception("Invaild Alimony-Child support report parameter type.")

        End Select
    End Sub
    ''' <summary>
    ''' Returns the description attribute of the first node matching NodeName, or an empty string
    ''' when none exists; ParentNode must not be Nothing, and NodeName is used as an XPath
    ''' expression relative to it, so a plain name matches only direct children.
    ''' </summary>
    Protected Function GetNodeDescriptionValue(ByVal ParentNode As XmlNode, ByVal NodeName As String) As String
        Dim ReturnValue As String = ""
        Dim ItemNode As XmlNode = Nothing

        'For LSA mode notes, if not available set it to nothing
        ItemNode = ParentNode.SelectSingleNode(NodeName)
        If Not ItemNode Is Nothing Then
            ReturnValue = GetAttributeValue(ItemNode, P_Description)
        End If

        Return ReturnValue
    End Function
    ''' <summary>
    ''' Shared so it can be used without a reader instance; it returns an empty string both for a
    ''' missing attribute and for an empty one, so callers cannot tell the two apart. MyNode must be
    ''' an element, since a Nothing node, or a node type whose Attributes is Nothing, throws.
    ''' </summary>
    Friend Shared Function GetAttributeValue(ByVal MyNode As XmlNode, ByVal AttribName As String) As String
        Dim ReturnValue As String = ""
        Dim ItemNode As XmlNode = Nothing
        ItemNode = MyNode.Attributes.GetNamedItem(AttribName)
        If Not ItemNode Is Nothing Then
            ReturnValue = ItemNode.Value
        End If

        Return ReturnValue
    End Function

End Class
