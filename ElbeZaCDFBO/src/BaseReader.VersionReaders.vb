' Two version-specific readers load a saved case XML document into the CaseManager's business
' objects. Each one supplies the LoadData sequence and the alimony-versus-child-support report
' overrides that BaseReader calls. Every lookup starts from the root VALDALOR_NODE of the shared
' xmlDoc and descends to the DF node, and the readers both read and edit that one document. Ver200
' first moves the DF node out of the CIS node to the root and expects report nodes inside the case
' information node. Ver300 finds the DF node at the root and report nodes directly under it, and
' it also loads overnight counts, four calculators, lifestyle-analysis tables and optional CIS
' exports, removing those exports once consumed.
#Region "Imports"

Imports System.Xml
Imports ElbeZa.CDF.Enum.CDFEnum
Imports ElbeZa.CDF.BO.CDFConstants
Imports ElbeZa.FileSecurity
Imports ElbeZa.CIS.Common

#End Region

''' <summary>
''' Reader for version 2.0 documents, where the DF node sits inside the CIS node and report nodes
''' sit under the case information node; LoadData relocates DF before any loading begins.
''' </summary>
Public Class Ver200 : Inherits BaseReader

#Region "Constructors"

    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
    End Sub

#End Region

#Region "Override Methods"

    ''' <summary>
    ''' MoveDFsNodeOutOfCIS must run first because the lookups in this class search for DF_NODE from
    ''' the root node, so a DF node still kept under CIS would not be found and the report overrides
    ''' would load nothing. The remaining calls come from BaseReader and run in this fixed order.
    ''' </summary>
    Friend Overrides Sub LoadData()
        MoveDFsNodeOutOfCIS()
        LoadCaseInformation()
        LoadTaxAnalysisItems()
        LoadAssetsAndLiabilities()
        LoadReportItems()
    End Sub

#End Region

#Region "Private Methods - CDF 2.0 Version"

#Region "Load V 2.0 DF Data"

    ''' <summary>
    ''' Moves the DF subtree from under CIS to become a direct child of the root node. When either
    ''' CIS or DF is absent the document is left unchanged, so a second call after a successful move
    ''' does nothing because DF is no longer under CIS.
    ''' </summary>
    Private Sub MoveDFsNodeOutOfCIS()
        Dim xmlDFNode As XmlNode = Nothing
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlCISNode As XmlNode = Nothing
        ' The root node is required here, since it is used on the next line without a Nothing
        ' check.
        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlCISNode = cieValdalorNode.SelectSingleNode(CIS_NODE)
        If xmlCISNode IsNot Nothing Then
            'load the DF Node data 
            xmlDFNode = xmlCISNode.SelectSingleNode(DF_NODE)

            If xmlDFNode IsNot Nothing Then

                ' ImportNode with deep = True copies DF with all its descendants. The copy is
                ' appended to the root while the original is still CIS's child, so the following
                ' RemoveChild succeeds and exactly one DF node remains, now at the root.
                Dim xmlNewDFNode As XmlNode = xmlDoc.ImportNode(xmlDFNode, True)
                cieValdalorNode.AppendChild(xmlNewDFNode)
                xmlCISNode.RemoveChild(xmlDFNode)

            End If

        End If

    End Sub

#End Region

#Region " Alimony Vs Child Support "

    ''' <summary>
    ''' In 2.0 documents the report element is found under DF and then case information. ReportID
    ''' picks which element is read; any other AliVsCSReport value leaves xmlReportNode Nothing and
    ''' nothing is loaded. Both report types then load child-support parameters with the "Ordered"
    ''' tag and alimony parameters with the "Actual" tag, in that order.
    ''' </summary>
    Protected Overrides Sub LoadAlimonyChildPaymentReport(ByVal ReportID As AliVsCSReport)
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlCaseInfoNode As XmlNode = Nothing
        Dim xmlReportNode As XmlNode = Nothing
        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)
        If xmlDFNode IsNot Nothing Then
            xmlCaseInfoNode = xmlDFNode.SelectSingleNode(Case_Info_NODE)
            Select Case ReportID
                Case AliVsCSReport.AlimonyChildPayment
                    xmlReportNode = xmlCaseInfoNode.SelectSingleNode(c_AlimonyChildPaymentReport)
                Case AliVsCSReport.ReceiverAlimonyBudget
                    xmlReportNode = xmlCaseInfoNode.SelectSingleNode(c_ReceiverAlimonyBudgetReport)
            End Select
            If xmlReportNode IsNot Nothing Then
                LoadACPReportParams(xmlReportNode, AliCSPaymentParamType.ChildSupportParam, ReportID, "Ordered")
                LoadACPReportParams(xmlReportNode, AliCSPaymentParamType.AlimonyParam, ReportID, "Actual")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same DF and case-information path as the payment report, here for the tradeoff
    ''' report element. Once both parameter sets are loaded, the analysis step count is read from
    ''' the report's description value.
    ''' </summary>
    Protected Overrides Sub LoadAlimonyChildTradeoffReport()
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlCaseInfoNode As XmlNode = Nothing
        Dim xmlReportNode As XmlNode = Nothing
        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)
        If xmlDFNode IsNot Nothing Then
            xmlCaseInfoNode = xmlDFNode.SelectSingleNode(Case_Info_NODE)
            xmlReportNode = xmlCaseInfoNode.SelectSingleNode(c_AlimonyChildTradeoffReport)
            If xmlReportNode IsNot Nothing Then
                LoadACSTradeoffReportParams(xmlReportNode, AliCSPaymentParamType.ChildSupportParam, "Ordered")
                LoadACSTradeoffReportParams(xmlReportNode, AliCSPaymentParamType.AlimonyParam, "Actual")
                Dim sNumAnalysisSteps As String = GetNodeDescriptionValue(xmlReportNode, c_NumAnalysisSteps)
                ' Blank or whitespace-only text leaves AnalysisSteps at its current value.
                ' Otherwise CInt converts the text, rounding halves to the even integer, so "2.5"
                ' gives 2 and "3.5" gives 4, while non-numeric text throws.
                If sNumAnalysisSteps.Trim.Length > 0 Then
                    CaseManager_.AlimonyChildTradeoffBO.AnalysisSteps = CInt(sNumAnalysisSteps)
                End If
            End If
        End If
    End Sub
#End Region

#End Region

End Class

''' <summary>
''' Reader for version 3.0 documents, where DF is already a root child and report nodes sit directly
''' under DF; it also loads several data blocks that Ver200 does not.
''' </summary>
Public Class Ver300 : Inherits BaseReader

#Region "   'Class Declarations"

    Dim ParentBO_ As CaseManager

#End Region

#Region "Constructors"

    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
    End Sub

#End Region

#Region "Override Methods"

    ''' <summary>
    ''' LoadThisVersionCaseInfo runs straight after the shared LoadCaseInformation, so the
    ''' version-specific values it assigns are written last. Calculators and the lifestyle analysis
    ''' are loaded after the shared loads.
    ''' </summary>
    Friend Overrides Sub LoadData()
        LoadCaseInformation()
        LoadThisVersionCaseInfo()
        LoadTaxAnalysisItems()
        LoadAssetsAndLiabilities()
        LoadReportItems()
        LoadCalculators()
        LoadLSA()
    End Sub

    ''' <summary>
    ''' Reads two case-level attributes from DF/case information and then the per-party case items.
    ''' Each attribute is applied only when its text is non-blank, so a missing value keeps what the
    ''' CaseManager already held; for example, a TotalOverNights text of " 182 " is trimmed and
    ''' stored as 182.
    ''' </summary>
    Private Sub LoadThisVersionCaseInfo()
        Dim sValue As String = ""
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlCaseInfoNode As XmlNode = Nothing
        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)
        If xmlDFNode IsNot Nothing Then
            xmlCaseInfoNode = xmlDFNode.SelectSingleNode(Case_Info_NODE)
            If xmlCaseInfoNode IsNot Nothing Then
                sValue = GetAttributeValue(xmlCaseInfoNode, c_TotalOverNights)
                If sValue.Trim.Length > 0 Then CaseManager_.DFData.TotalOverNights = CInt(sValue.Trim)

                ' ''Workshheet type
                sValue = GetAttributeValue(xmlCaseInfoNode, c_WkSheetType)
                ' WorkSheetType receives the converted integer as it stands; no range check
                ' happens here.
                If sValue.Trim.Length > 0 Then CaseManager_.WorkSheetType = CInt(sValue.Trim)
                LoadThisVersionCaseItems(xmlCaseInfoNode)

            End If
        End If
    End Sub
    ''' <summary>
    ''' The case item element is looked up by the enum member's name, so
    ''' CaseItem.OverNights.ToString yields "OverNights". Unlike the attributes in the caller, Payor
    ''' and Receiver are converted without a blank check, so when the element exists both values
    ''' must convert to Integer or CInt throws.
    ''' </summary>
    Private Sub LoadThisVersionCaseItems(ByVal CaseInfoNode As XmlNode)
        Dim xmlCaseItemsNode As XmlNode = Nothing
        Dim xmlCaseItemNode As XmlNode = Nothing
        xmlCaseItemsNode = CaseInfoNode.SelectSingleNode(Case_Items_NODE)
        If xmlCaseItemsNode IsNot Nothing Then
            xmlCaseItemNode = xmlCaseItemsNode.SelectSingleNode(CaseItem.OverNights.ToString)
            If xmlCaseItemNode IsNot Nothing Then
                With CaseManager_
                    .Payor.OverNights = CInt(GetAttributeValue(xmlCaseItemNode, P_Payor))
                    .Receiver.OverNights = CInt(GetAttributeValue(xmlCaseItemNode, P_Receiver))
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Imports data exported from CIS, where ExportIncome and ExportAL are optional root children
    ''' looked up by literal names. The income node is preferred for choosing the importer through
    ''' GetImportCISVerBO, with the asset/liability node as fallback; with only ExportAL present,
    ''' that node drives the choice and income loading is skipped.
    ''' </summary>
    Friend Overrides Sub ImportCISData()
        Dim cieValdalorNode As XmlNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        Dim xmlIncomeNode As XmlNode = Nothing
        Dim xmlALNode As XmlNode = Nothing
        Dim xmlCISNode As XmlNode = Nothing
        xmlIncomeNode = cieValdalorNode.SelectSingleNode("ExportIncome")
        xmlCISNode = xmlIncomeNode
        xmlALNode = cieValdalorNode.SelectSingleNode("ExportAL")
        If xmlCISNode Is Nothing Then xmlCISNode = xmlALNode
        If xmlCISNode IsNot Nothing Then
            Dim ImportCISVerBO_ As BaseImportFromCIS = GetImportCISVerBO(xmlCISNode)
            ' Each consumed node is removed after loading, so a later call finds nothing to import
            ' again. If no importer is returned, neither node is loaded or removed.
            If ImportCISVerBO_ IsNot Nothing Then
                If xmlIncomeNode IsNot Nothing Then
                    ImportCISVerBO_.LoadIncome(xmlIncomeNode)
                    cieValdalorNode.RemoveChild(xmlIncomeNode)
                End If
                If xmlALNode IsNot Nothing Then
                    ImportCISVerBO_.LoadAssetLiability(xmlALNode)
                    cieValdalorNode.RemoveChild(xmlALNode)
                End If
            End If
        End If
    End Sub

#End Region
#Region "   Alimony Vs Child Support"

    ''' <summary>
    ''' Same flow as Ver200's override, except that report elements are searched directly under DF
    ''' rather than under case information.
    ''' </summary>
    Protected Overrides Sub LoadAlimonyChildPaymentReport(ByVal ReportID As AliVsCSReport)
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlCaseInfoNode As XmlNode = Nothing
        Dim xmlReportNode As XmlNode = Nothing

        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)
        If xmlDFNode IsNot Nothing Then
            Select Case ReportID
                Case AliVsCSReport.AlimonyChildPayment
                    xmlReportNode = xmlDFNode.SelectSingleNode(c_AlimonyChildPaymentReport)

                Case AliVsCSReport.ReceiverAlimonyBudget
                    xmlReportNode = xmlDFNode.SelectSingleNode(c_ReceiverAlimonyBudgetReport)

            End Select

            If xmlReportNode IsNot Nothing Then
                LoadACPReportParams(xmlReportNode, AliCSPaymentParamType.ChildSupportParam, ReportID, "Ordered")
                LoadACPReportParams(xmlReportNode, AliCSPaymentParamType.AlimonyParam, ReportID, "Actual")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The tradeoff report element is found directly under DF. Parameter loading and the blank
    ''' check on the step count match Ver200.
    ''' </summary>
    Protected Overrides Sub LoadAlimonyChildTradeoffReport()
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlReportNode As XmlNode = Nothing

        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)
        If xmlDFNode IsNot Nothing Then
            xmlReportNode = xmlDFNode.SelectSingleNode(c_AlimonyChildTradeoffReport)
            If xmlReportNode IsNot Nothing Then
                LoadACSTradeoffReportParams(xmlReportNode, AliCSPaymentParamType.ChildSupportParam, "Ordered")
                LoadACSTradeoffReportParams(xmlReportNode, AliCSPaymentParamType.AlimonyParam, "Actual")
                Dim sNumAnalysisSteps As String = GetNodeDescriptionValue(xmlReportNode, c_NumAnalysisSteps)
                If sNumAnalysisSteps.Trim.Length > 0 Then
                    CaseManager_.AlimonyChildTradeoffBO.AnalysisSteps = CInt(sNumAnalysisSteps)
                End If
            End If
        End If
    End Sub

#End Region

#Region " Calculators "

#Region " Calculators Root "

    ''' <summary>
    ''' Each calculator loader repeats the DF, Calculators and calculator-element lookup on its own.
    ''' A missing node at any level leaves the matching business object untouched.
    ''' </summary>
    Protected Sub LoadCalculators()     ' Caluclators
        LoadMPPV()
        LoadAlimonyRecapture()
        LoadPensionValue()
        LodeDateDuration()
    End Sub

    '================== Load MultiPaymentPresentValue 
    Private Sub LoadMPPV()     ' MultiPaymentPresentValue
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlCalculatorsNode As XmlNode = Nothing
        Dim xmlCalculatorNode As XmlNode = Nothing
        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)
        If xmlDFNode IsNot Nothing Then
            xmlCalculatorsNode = xmlDFNode.SelectSingleNode(Calculators_NODE)
            If xmlCalculatorsNode IsNot Nothing Then
                xmlCalculatorNode = xmlCalculatorsNode.SelectSingleNode(MPPV_NODE)
                If xmlCalculatorNode IsNot Nothing Then
                    ' Every attribute is converted without a blank check, so once the MPPV element
                    ' exists each attribute must convert. Otherwise an exception stops the load
                    ' partway, with earlier properties already assigned. CDbl parses using the
                    ' current culture, so stored "0.25" reads as 0.25 only where the period is the
                    ' decimal separator.
                    With CaseManager_.MultiPaymentPresentValueBO
                        .PaymentAmount = CDbl(GetAttributeValue(xmlCalculatorNode, Ca_PaymentAmount))
                        .PaymentType = CInt(GetAttributeValue(xmlCalculatorNode, Ca_PaymentType))
                        .PaymentDuration = CInt(GetAttributeValue(xmlCalculatorNode, Ca_PaymentDuration))
                        .PaymentDurationType = CInt(GetAttributeValue(xmlCalculatorNode, Ca_PaymentDurationType))
                        .ProbabilityContinuation = CDbl(GetAttributeValue(xmlCalculatorNode, Ca_ProbabilityContinuation))
                        .PayableType = CInt(GetAttributeValue(xmlCalculatorNode, Ca_payabletype))
                        .PayorMarginalFedTaxRate = CDbl(GetAttributeValue(xmlCalculatorNode, Ca_PayorMarginalFedTaxRate))
                        .PayorMarginalStateTaxRate = CDbl(GetAttributeValue(xmlCalculatorNode, Ca_PayorMarginalStateTaxRate))
                        .RecieverMarginalFedTaxRate = CDbl(GetAttributeValue(xmlCalculatorNode, Ca_RecieverMarginalFedTaxRate))
                        .RecieverMarginalStateTaxRate = CDbl(GetAttributeValue(xmlCalculatorNode, Ca_RecieverMarginalStateTaxRate))
                        .PayorPreTaxInterestRateAssumption = CDbl(GetAttributeValue(xmlCalculatorNode, Ca_PayorPreTaxInterestRateAssumption))
                        .RecieverPreTaxInterestRateAssumption = CDbl(GetAttributeValue(xmlCalculatorNode, Ca_RecieverPreTaxInterestRateAssumption))
                    End With
                End If
            End If
        End If
    End Sub

    '================== Load AlimonyRecapture 
    Private Sub LoadAlimonyRecapture()     ' AlimonyRecapture
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlCalculatorsNode As XmlNode = Nothing
        Dim xmlCalculatorNode As XmlNode = Nothing
        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)
        If xmlDFNode IsNot Nothing Then
            xmlCalculatorsNode = xmlDFNode.SelectSingleNode(Calculators_NODE)
            If xmlCalculatorsNode IsNot Nothing Then
                xmlCalculatorNode = xmlCalculatorsNode.SelectSingleNode(AlimonyRecapture_NODE)
                If xmlCalculatorNode IsNot Nothing Then
                    ' Yearly payments go through CInt, so fractional text is rounded with halves
                    ' to even: "1500.5" becomes 1500 and "1501.5" becomes 1502. The tax rates keep
                    ' their fractions through CDbl.
                    With CaseManager_.AlimonyRecaptureBO
                        .Y1ProposedPaymentAmount = CInt(GetAttributeValue(xmlCalculatorNode, Ca1_Y1ProposedPaymentAmount))
                        .Y2ProposedPaymentAmount = CInt(GetAttributeValue(xmlCalculatorNode, Ca1_Y2ProposedPaymentAmount))
                        .Y3ProposedPaymentAmount = CInt(GetAttributeValue(xmlCalculatorNode, Ca1_Y3ProposedPaymentAmount))
                        .PayorMarginalFedTaxRate = CDbl(GetAttributeValue(xmlCalculatorNode, Ca1_PayorMarginalFedTaxRate))
                        .PayorMarginalStateTaxRate = CDbl(GetAttributeValue(xmlCalculatorNode, Ca1_PayorMarginalStateTaxRate))
                        .ReceiverMarginalFedTaxRate = CDbl(GetAttributeValue(xmlCalculatorNode, Ca1_ReceiverMarginalFedTaxRate))
                        .ReceiverMarginalStateTaxRate = CDbl(GetAttributeValue(xmlCalculatorNode, Ca1_ReceiverMarginalStateTaxRate))
                    End With
                End If
            End If
        End If
    End Sub

    '================== Load PensionValue 
    Private Sub LoadPensionValue()     ' PensionValue 
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlCalculatorsNode As XmlNode = Nothing
        Dim xmlCalculatorNode As XmlNode = Nothing
        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)
        If xmlDFNode IsNot Nothing Then
            xmlCalculatorsNode = xmlDFNode.SelectSingleNode(Calculators_NODE)
            If xmlCalculatorsNode IsNot Nothing Then
                xmlCalculatorNode = xmlCalculatorsNode.SelectSingleNode(PensionValue_NODE)
                If xmlCalculatorNode IsNot Nothing Then
                    ' The three dates use CDate, which parses by the current culture, so the day
                    ' and month order in the stored text is read according to the machine's
                    ' settings. As with the other calculators, every attribute is required once
                    ' the element exists.
                    With CaseManager_.PensionValueBO
                        .PensionEstFor = CInt(GetAttributeValue(xmlCalculatorNode, Ca2_PensionEstFor))
                        .EqtDisCutOffDt = CDate(GetAttributeValue(xmlCalculatorNode, Ca2_EqtDisCutOffDt))
                        .ValuationDt = CDate(GetAttributeValue(xmlCalculatorNode, Ca2_ValuationDt))
                        .PlanEntryDt = CDate(GetAttributeValue(xmlCalculatorNode, Ca2_PlanEntryDt))
                        .RetirementAge = CInt(GetAttributeValue(xmlCalculatorNode, Ca2_RetirementAge))
                        .MonthlyPensionAmt = CDbl(GetAttributeValue(xmlCalculatorNode, Ca2_MonthlyPensionAmt))
                        .CostOfLivingAdj = CDbl(GetAttributeValue(xmlCalculatorNode, Ca2_CostOfLivingAdj))
                        .PreRetireInterestRateAssumption = CDbl(GetAttributeValue(xmlCalculatorNode, Ca2_PreRetireInterestRateAssumption))
                        .PostRetireInterestRateAssumption = CDbl(GetAttributeValue(xmlCalculatorNode, Ca2_PostRetireInterestRateAssumption))
                        .ExpectancyTable = CInt(GetAttributeValue(xmlCalculatorNode, Ca2_ExpectancyTable))
                        .ConvertureFactor = CDbl(GetAttributeValue(xmlCalculatorNode, Ca2_ConvertureFactor))
                    End With
                End If
            End If
        End If
    End Sub

    '================== Load DateDuration 
    Private Sub LodeDateDuration()     ' DateDuration 
        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlCalculatorsNode As XmlNode = Nothing
        Dim xmlCalculatorNode As XmlNode = Nothing
        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)
        If xmlDFNode IsNot Nothing Then
            xmlCalculatorsNode = xmlDFNode.SelectSingleNode(Calculators_NODE)
            If xmlCalculatorsNode IsNot Nothing Then
                xmlCalculatorNode = xmlCalculatorsNode.SelectSingleNode(DateDuration_NODE)
                If xmlCalculatorNode IsNot Nothing Then
                    ' CBool accepts "True"/"False" text as well as numeric text, where any nonzero
                    ' number gives True, so "1" is True and "0" is False.
                    With CaseManager_.DateDurationBO
                        .StartDt = CDate(GetAttributeValue(xmlCalculatorNode, Ca3_StartDate))
                        .EndDt = CDate(GetAttributeValue(xmlCalculatorNode, Ca3_EndDate))
                        .IncludeEndDate = CBool(GetAttributeValue(xmlCalculatorNode, Ca3_IncludeEndDate))
                    End With
                End If
            End If
        End If
    End Sub

#End Region

#End Region

#Region "LSA "

    ''' <summary>
    ''' Loads the lifestyle analysis. The LSAFor attribute sets the analysis subject, then a
    ''' three-level walk over accounts, their statements and their transactions adds one row per
    ''' node to the three DataTables returned by LifeStyleAnalyzerBO. The summary is refreshed from
    ''' those tables at the end.
    ''' </summary>
    Private Sub LoadLSA()

        Dim cieValdalorNode As XmlNode = Nothing
        Dim xmlDFNode As XmlNode = Nothing
        Dim xmlLSANode As XmlNode = Nothing
        cieValdalorNode = Me.xmlDoc.SelectSingleNode(VALDALOR_NODE)
        xmlDFNode = cieValdalorNode.SelectSingleNode(DF_NODE)

        If xmlDFNode IsNot Nothing Then

            xmlLSANode = xmlDFNode.SelectSingleNode(LSA_NODE)

            If xmlLSANode IsNot Nothing Then

                ' LSAFor is read through Attributes.GetNamedItem directly, so the LSA node must
                ' carry that attribute. The integer is cast to ExpenseFor and back to Integer, and
                ' that cast does not check whether the number is a defined member.
                Dim mType As ExpenseFor = CType(CInt(xmlLSANode.Attributes.GetNamedItem(LSAFor).Value), ExpenseFor)
                CaseManager_.LifeStyleAnalyzerBO.LSAnalysis4 = CInt(mType)

                Dim cieAccountNameNode, cieStatementNode, cieTransNode As XmlNode
                Dim dtblAcName As DataTable = CaseManager_.LifeStyleAnalyzerBO.AccountName()
                Dim dtblStatement As DataTable = CaseManager_.LifeStyleAnalyzerBO.Statement()
                Dim dtblTrans As DataTable = CaseManager_.LifeStyleAnalyzerBO.Transaction()
                Dim ActNameRow As DataRow = Nothing
                Dim StRow As DataRow = Nothing
                Dim TrRow As DataRow = Nothing

                ' Every child node at each level becomes a row whatever its name, so the subtree
                ' is expected to hold only account, statement and transaction elements. Rows are
                ' related through the ID attributes they carry (account ID in statements,
                ' statement ID in transactions), not through their nesting, which only drives the
                ' walk.
                For Each cieAccountNameNode In xmlLSANode.ChildNodes

                    ActNameRow = dtblAcName.NewRow()
                    LoadAccountsRow(cieAccountNameNode, ActNameRow)
                    dtblAcName.Rows.Add(ActNameRow)

                    For Each cieStatementNode In cieAccountNameNode.ChildNodes
                        StRow = dtblStatement.NewRow()
                        LoadStatementsRow(cieStatementNode, StRow)
                        dtblStatement.Rows.Add(StRow)

                        For Each cieTransNode In cieStatementNode.ChildNodes
                            TrRow = dtblTrans.NewRow()
                            LoadTransactionsRow(cieTransNode, TrRow)
                            dtblTrans.Rows.Add(TrRow)

                        Next

                    Next

                Next

                ' AcceptChanges marks every added row Unchanged, so the loaded rows do not show up
                ' as pending additions to code that checks RowState or calls GetChanges.
                dtblAcName.AcceptChanges()
                dtblStatement.AcceptChanges()
                dtblTrans.AcceptChanges()

                ' The summary is rebuilt only after all three tables are filled and accepted.
                CaseManager_.LifeStyleAnalyzerBO.RefereshSummary()
            End If

        End If

    End Sub

    ''' <summary>
    ''' The column names double as the attribute names. Assigning text converts it to each column's
    ''' DataType, and text that does not convert raises an error.
    ''' </summary>
    Private Sub LoadAccountsRow(ByVal ItemNode As XmlNode, ByVal ActNameRow As DataRow)
        ActNameRow(colAcNameID) = GetAttributeValue(ItemNode, colAcNameID)
        ActNameRow(colAcTypeID) = GetAttributeValue(ItemNode, colAcTypeID)
        ActNameRow(colDescription) = GetAttributeValue(ItemNode, colDescription)
    End Sub

    ''' <summary>
    ''' The two balance columns are addressed by literal column names, while their attributes come
    ''' from the colStatementBegBalance and colStatementEndBalance constants, so column and
    ''' attribute names can differ for these two.
    ''' </summary>
    Private Sub LoadStatementsRow(ByVal ItemNode As XmlNode, ByVal StRow As DataRow)
        StRow(colStatementID) = GetAttributeValue(ItemNode, colStatementID)
        StRow(colAcNameID) = GetAttributeValue(ItemNode, colAcNameID)
        StRow(colStatementDate) = GetAttributeValue(ItemNode, colStatementDate)
        StRow("StatementBeginingBalance") = GetAttributeValue(ItemNode, colStatementBegBalance)
        StRow("StatementEndingBalance") = GetAttributeValue(ItemNode, colStatementEndBalance)
    End Sub

    ''' <summary>
    ''' The row passed in from LoadLSA is a transaction row, despite the parameter name. Each column
    ''' is filled from the attribute of the same name, with the same type conversion on assignment
    ''' as the other row loaders.
    ''' </summary>
    Private Sub LoadTransactionsRow(ByVal ItemNode As XmlNode, ByVal ActNameRow As DataRow)
        ActNameRow(colTransID) = GetAttributeValue(ItemNode, colTransID)
        ActNameRow(colStatementID) = GetAttributeValue(ItemNode, colStatementID)
        ActNameRow(colTransDate) = GetAttributeValue(ItemNode, colTransDate)
        ActNameRow(colPayee) = GetAttributeValue(ItemNode, colPayee)
        ActNameRow(colAmount) = GetAttributeValue(ItemNode, colAmount)
        ActNameRow(colCategory) = GetAttributeValue(ItemNode, colCategory)
        ActNameRow(colTransType) = GetAttributeValue(ItemNode, colTransType)
        ActNameRow(colExemptFlag) = GetAttributeValue(ItemNode, colExemptFlag)
        ActNameRow(colMemo) = GetAttributeValue(ItemNode, colMemo)
    End Sub

#End Region

End Class
