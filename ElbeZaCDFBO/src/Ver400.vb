' Reads one version of the case XML in xmlDoc into the business objects hung off the CaseManager
' given to the base reader. LoadData runs a fixed sequence: the base case information, this
' version's extra case fields, tax items, assets, reports, four calculators and the
' lifestyle-analysis section. Each loader walks from VALDALOR_NODE to DF_NODE again on its own, so
' one missing optional section never stops the others. ImportCISData handles the separate income
' and asset/liability export elements, which are deleted from the document once an importer has
' loaded them.
Imports System
Imports System.Data
Imports ElbeZa.CDF.Enum
Imports System.Windows.Forms
Imports System.Xml
Imports ElbeZa.CIS.Common


Public Class Ver400
    Inherits BaseReader

    Private ParentBO_ As CaseManager

    Friend Sub New(ByVal CManager As CaseManager)

        MyBase.New(CManager)
    End Sub

    Friend Overrides Sub LoadData()

        ' The version-specific case fields are assigned after everything LoadCaseInformation sets,
        ' so where both touch a property, the later value wins.
        LoadCaseInformation()
        ' Add TOTALOVERNIGHTS
        LoadThisVersionCaseInfo()
        LoadTaxAnalysisItems()
        LoadAssetsAndLiabilities()
        LoadReportItems()
        LoadCalculators()
        LoadLSA()

    End Sub

    Private Sub LoadThisVersionCaseInfo()
        Dim CaseInfoNode As XmlNode
        Dim xNdValdaLor As XmlNode
        Dim DFNode As XmlNode
        Dim TmpStr As String = ""

        xNdValdaLor = Nothing
        DFNode = Nothing
        CaseInfoNode = Nothing
        ' The root node is assumed present: only DF_NODE and the nodes below it are checked for
        ' Nothing.
        xNdValdaLor = xmlDoc.SelectSingleNode(VALDALOR_NODE)

        DFNode = xNdValdaLor.SelectSingleNode(DF_NODE)
        If Not DFNode Is Nothing Then
            CaseInfoNode = DFNode.SelectSingleNode(Case_Info_NODE)
            ' Read The Case Info
            If Not CaseInfoNode Is Nothing Then
                TmpStr = GetAttributeValue(CaseInfoNode, c_TotalOverNights)
                ' Blank or whitespace-only text leaves the current value untouched; anything else
                ' must parse as an integer, e.g. " 12 " is trimmed to 12.
                If (TmpStr.Trim.Length > 0) Then CaseManager_.DFData.TotalOverNights = CInt(TmpStr.Trim)
                TmpStr = GetAttributeValue(CaseInfoNode, c_WkSheetType)
                If (TmpStr.Trim.Length > 0) Then CaseManager_.WorkSheetType = CInt(TmpStr.Trim)
                LoadThisVersionCaseItems(CaseInfoNode)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Each optional item element is found by a CaseItem enum name (e.g. "OverNights") and carries
    ''' a payor and a receiver attribute. If the element exists, both attributes must convert with
    ''' CInt, which rounds, so "250.75" becomes 251.
    ''' </summary>
    Private Sub LoadThisVersionCaseItems(ByVal CaseInfoNode As XmlNode)
        Dim ItemsNode As XmlNode
        Dim ItemNode As XmlNode

        ItemsNode = Nothing
        ItemNode = Nothing
        ItemsNode = CaseInfoNode.SelectSingleNode(Case_Items_NODE)

        If Not ItemsNode Is Nothing Then
            ' Over Nights
            ItemNode = ItemsNode.SelectSingleNode(BaseReader.CaseItem.OverNights.ToString)
            If Not ItemNode Is Nothing Then
                With CaseManager_
                    .Payor.OverNights = CInt(BaseReader.GetAttributeValue(ItemNode, P_Payor))
                    .Receiver.OverNights = CInt(BaseReader.GetAttributeValue(ItemNode, P_Receiver))
                End With
            End If
            ' HealthCareExp
            ItemNode = ItemsNode.SelectSingleNode(BaseReader.CaseItem.HealthCareExp.ToString)
            If Not ItemNode Is Nothing Then
                With CaseManager_
                    .Payor.HealthExp = CInt(BaseReader.GetAttributeValue(ItemNode, P_Payor))
                    .Receiver.HealthExp = CInt(BaseReader.GetAttributeValue(ItemNode, P_Receiver))
                End With
            End If
            ' ChildCareExp
            ItemNode = ItemsNode.SelectSingleNode(BaseReader.CaseItem.ChildCareExp.ToString)

            If Not ItemNode Is Nothing Then
                With CaseManager_
                    .Payor.ChildExp = CInt(BaseReader.GetAttributeValue(ItemNode, P_Payor))
                    .Receiver.ChildExp = CInt(BaseReader.GetAttributeValue(ItemNode, P_Receiver))
                End With
            End If

        End If
    End Sub

    ''' <summary>
    ''' ReadNode only chooses which importer version to use: ExportIncome decides when present,
    ''' otherwise ExportAL does. With just ExportAL present, that node picks the importer and
    ''' ExportIncome is skipped.
    ''' </summary>
    Friend Overrides Sub ImportCISData()
        Dim IncomeNode As XmlNode
        Dim AssetLiabilityNode As XmlNode
        Dim ReadNode As XmlNode
        Dim ValdaLorNode As XmlNode
        Dim CISBoVer As BaseImportFromCIS

        ValdaLorNode = xmlDoc.SelectSingleNode(VALDALOR_NODE)
        IncomeNode = Nothing
        AssetLiabilityNode = Nothing
        ReadNode = Nothing

        IncomeNode = ValdaLorNode.SelectSingleNode("ExportIncome")
        ReadNode = IncomeNode
        AssetLiabilityNode = ValdaLorNode.SelectSingleNode("ExportAL")
        If ReadNode Is Nothing Then
            ReadNode = AssetLiabilityNode
        End If

        If Not ReadNode Is Nothing Then
            CISBoVer = GetImportCISVerBO(ReadNode)

            If Not CISBoVer Is Nothing Then
                If Not IncomeNode Is Nothing Then
                    CISBoVer.LoadIncome(IncomeNode)
                    ' The nodes are removed only after a successful load and only when an importer
                    ' was found; if GetImportCISVerBO returns Nothing, both stay in the document.
                    ValdaLorNode.RemoveChild(IncomeNode)
                End If

                If Not AssetLiabilityNode Is Nothing Then
                    CISBoVer.LoadAssetLiability(AssetLiabilityNode)
                    ValdaLorNode.RemoveChild(AssetLiabilityNode)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' ReportID picks the element: CSP reads c_AlimonyChildPaymentReport, AB reads
    ''' c_ReceiverAlimonyBudgetReport, and any other value leaves xNdACPReport Nothing so nothing
    ''' loads.
    ''' </summary>
    Protected Overrides Sub LoadAlimonyChildPaymentReport(ByVal ReportID As CDFEnum.AliVsCSReport)
        Dim ValdaLorNode As XmlNode
        Dim DFNode As XmlNode
        Dim xNdACPReport As XmlNode
        xNdACPReport = Nothing

        DFNode = Nothing
        ValdaLorNode = xmlDoc.SelectSingleNode(VALDALOR_NODE)
        DFNode = ValdaLorNode.SelectSingleNode(DF_NODE)

        If Not DFNode Is Nothing Then
            Select Case ReportID
                Case CDFEnum.AliVsCSReport.CSP
                    xNdACPReport = DFNode.SelectSingleNode(c_AlimonyChildPaymentReport)
                Case CDFEnum.AliVsCSReport.AB
                    xNdACPReport = DFNode.SelectSingleNode(c_ReceiverAlimonyBudgetReport)
            End Select
            If Not xNdACPReport Is Nothing Then

                ' Both parameter sets come from the same report element, child support first and
                ' then alimony, and each is tagged with the same ReportID.
                Me.LoadACPReportParams(xNdACPReport, CDFEnum.AliCSPaymentParamType.ChildSupportParam, ReportID)
                Me.LoadACPReportParams(xNdACPReport, CDFEnum.AliCSPaymentParamType.AlimonyParam, ReportID)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the tradeoff report into AlimonyChildTradeoffBO. Once the tradeoff element exists,
    ''' its ChildSupportParam and AlimonyParam child elements (named by enum ToString) are required,
    ''' because they are read without a Nothing check.
    ''' </summary>
    Protected Overrides Sub LoadAlimonyChildTradeoffReport()
        Dim ValdaLorNode As XmlNode
        Dim DFNode As XmlNode
        Dim xNdACTradeoff As XmlNode
        Dim xNdChildSupport As XmlNode
        Dim xNdAlimony As XmlNode

        ' Intitialize
        xNdACTradeoff = Nothing
        DFNode = Nothing

        ValdaLorNode = xmlDoc.SelectSingleNode(VALDALOR_NODE)
        DFNode = ValdaLorNode.SelectSingleNode(DF_NODE)

        If Not DFNode Is Nothing Then
            xNdACTradeoff = DFNode.SelectSingleNode(c_AlimonyChildTradeoffReport)
            If Not xNdACTradeoff Is Nothing Then

                xNdChildSupport = Nothing
                xNdAlimony = Nothing

                With CaseManager_.AlimonyChildTradeoffBO
                    .AnalysisSteps = CInt(BaseReader.GetAttributeValue(xNdACTradeoff, c_NumAnalysisSteps))
                    ' CBool accepts "True"/"False" or numeric text, with any nonzero number
                    ' counting as True.
                    .FixedChildSupportFlag = CBool(BaseReader.GetAttributeValue(xNdACTradeoff, c_FixedCSFlag))

                    xNdChildSupport = xNdACTradeoff.SelectSingleNode(CDFEnum.AliCSPaymentParamType.ChildSupportParam.ToString)
                    .ChildSupportPayFrequencyID = CInt(BaseReader.GetAttributeValue(xNdChildSupport, "PaymentFrequencyID"))
                    .ChildSupportAmt = CDbl(BaseReader.GetAttributeValue(xNdChildSupport, "AliCSValue"))

                    xNdAlimony = xNdACTradeoff.SelectSingleNode(CDFEnum.AliCSPaymentParamType.AlimonyParam.ToString)
                    .AlimonyPayFrequencyID = CInt(BaseReader.GetAttributeValue(xNdAlimony, "PaymentFrequencyID"))
                    .AlimonyAmt = CDbl(BaseReader.GetAttributeValue(xNdAlimony, "AliCSValue"))
                    ' Only alimony carries a from/to amount range; child support has just a
                    ' frequency and an amount.
                    .AlimonyFromAmt = CDbl(BaseReader.GetAttributeValue(xNdAlimony, c_AliFromAmt))
                    .AlimonyToAmt = CDbl(BaseReader.GetAttributeValue(xNdAlimony, c_AliToAmt))
                End With
            End If
        End If
    End Sub



    ' Only One Calculator is in Recap(1) but this version purposefully expand to each Calanclaot
    Protected Sub LoadCalculators()
        ' Each calculator loader walks the XML path again on its own, so an absent calculator
        ' element is skipped without affecting the other three.
        Me.LoadMPPV()
        Me.LoadAlimonyRecapture()
        Me.LoadPensionValue()
        Me.LodeDateDuration()
    End Sub

    ''' <summary>
    ''' Fills MultiPaymentPresentValueBO from the MPPV element under Calculators_NODE. Rates and
    ''' amounts convert with CDbl, while type, duration and payable codes convert with CInt, so each
    ''' present attribute must hold numeric text.
    ''' </summary>
    Private Sub LoadMPPV()
        Dim ValdaLorNode As XmlNode
        Dim CalculatorNode As XmlNode
        Dim MPPVNode As XmlNode
        Dim DFNode As XmlNode

        CalculatorNode = Nothing
        DFNode = Nothing
        ValdaLorNode = Nothing
        MPPVNode = Nothing
        ValdaLorNode = xmlDoc.SelectSingleNode(VALDALOR_NODE)
        DFNode = ValdaLorNode.SelectSingleNode(DF_NODE)

        If Not DFNode Is Nothing Then
            CalculatorNode = DFNode.SelectSingleNode(Calculators_NODE)

            If Not CalculatorNode Is Nothing Then
                MPPVNode = CalculatorNode.SelectSingleNode(MPPV_NODE)

                If Not MPPVNode Is Nothing Then
                    With CaseManager_.MultiPaymentPresentValueBO
                        .PaymentAmount = CDbl(BaseReader.GetAttributeValue(MPPVNode, Ca_PaymentAmount))
                        .PaymentType = CInt(BaseReader.GetAttributeValue(MPPVNode, Ca_PaymentType))
                        .PaymentDuration = CInt(BaseReader.GetAttributeValue(MPPVNode, Ca_PaymentDuration))
                        .PaymentDurationType = CInt(BaseReader.GetAttributeValue(MPPVNode, Ca_PaymentDurationType))
                        .ProbabilityContinuation = CDbl(BaseReader.GetAttributeValue(MPPVNode, Ca_ProbabilityContinuation))
                        .PayableType = CInt(BaseReader.GetAttributeValue(MPPVNode, Ca_payabletype))
                        .PayorMarginalFedTaxRate = CDbl(BaseReader.GetAttributeValue(MPPVNode, Ca_PayorMarginalFedTaxRate))
                        .PayorMarginalStateTaxRate = CDbl(BaseReader.GetAttributeValue(MPPVNode, Ca_PayorMarginalStateTaxRate))
                        .RecieverMarginalFedTaxRate = CDbl(BaseReader.GetAttributeValue(MPPVNode, Ca_RecieverMarginalFedTaxRate))
                        .RecieverMarginalStateTaxRate = CDbl(BaseReader.GetAttributeValue(MPPVNode, Ca_RecieverMarginalStateTaxRate))
                        .PayorPreTaxInterestRateAssumption = CDbl(BaseReader.GetAttributeValue(MPPVNode, Ca_PayorPreTaxInterestRateAssumption))
                        .RecieverPreTaxInterestRateAssumption = CDbl(BaseReader.GetAttributeValue(MPPVNode, Ca_RecieverPreTaxInterestRateAssumption))
                    End With
                End If

            End If

        End If
    End Sub


    Private Sub LoadAlimonyRecapture()
        Dim ValdaLorNode As XmlNode
        Dim DFNode As XmlNode
        Dim CalculatorNode As XmlNode

        Dim AR_CalculatorNode As XmlNode
        DFNode = Nothing
        CalculatorNode = Nothing
        ValdaLorNode = Nothing
        AR_CalculatorNode = Nothing

        ValdaLorNode = xmlDoc.SelectSingleNode(VALDALOR_NODE)

        DFNode = ValdaLorNode.SelectSingleNode(DF_NODE)

        If Not DFNode Is Nothing Then
            CalculatorNode = DFNode.SelectSingleNode(Calculators_NODE)

            If Not CalculatorNode Is Nothing Then
                AR_CalculatorNode = CalculatorNode.SelectSingleNode(AlimonyRecapture_NODE)

                If Not AR_CalculatorNode Is Nothing Then

                    With CaseManager_.AlimonyRecaptureBO
                        ' The yearly proposed amounts go through CInt, which rounds half to even,
                        ' so "1000.5" becomes 1000 and "1001.5" becomes 1002.
                        .Y1ProposedPaymentAmount = CInt(BaseReader.GetAttributeValue(AR_CalculatorNode, Ca1_Y1ProposedPaymentAmount))
                        .Y2ProposedPaymentAmount = CInt(BaseReader.GetAttributeValue(AR_CalculatorNode, Ca1_Y2ProposedPaymentAmount))
                        .Y3ProposedPaymentAmount = CInt(BaseReader.GetAttributeValue(AR_CalculatorNode, Ca1_Y3ProposedPaymentAmount))
                        .PayorMarginalFedTaxRate = CDbl(BaseReader.GetAttributeValue(AR_CalculatorNode, Ca1_PayorMarginalFedTaxRate))
                        .PayorMarginalStateTaxRate = CDbl(BaseReader.GetAttributeValue(AR_CalculatorNode, Ca1_PayorMarginalStateTaxRate))
                        .ReceiverMarginalFedTaxRate = CDbl(BaseReader.GetAttributeValue(AR_CalculatorNode, Ca1_ReceiverMarginalFedTaxRate))
                        .ReceiverMarginalStateTaxRate = CDbl(BaseReader.GetAttributeValue(AR_CalculatorNode, Ca1_ReceiverMarginalStateTaxRate))
                    End With

                End If

            End If
        End If
    End Sub

    Private Sub LoadPensionValue()
        Dim ValdaLorNode As XmlNode
        Dim CalculatorNode As XmlNode
        Dim PensionNode As XmlNode
        Dim DFNode As XmlNode

        CalculatorNode = Nothing
        DFNode = Nothing
        ValdaLorNode = Nothing
        PensionNode = Nothing
        ValdaLorNode = xmlDoc.SelectSingleNode(VALDALOR_NODE)
        DFNode = ValdaLorNode.SelectSingleNode(DF_NODE)

        If Not DFNode Is Nothing Then
            CalculatorNode = DFNode.SelectSingleNode(Calculators_NODE)

            If Not CalculatorNode Is Nothing Then
                PensionNode = CalculatorNode.SelectSingleNode(PensionValue_NODE)

                If Not PensionNode Is Nothing Then
                    With CaseManager_.PensionValueBO
                        .PensionEstFor = CInt(BaseReader.GetAttributeValue(PensionNode, Ca2_PensionEstFor))
                        ' CDate parses the text with the current culture, so the stored dates must
                        ' be in a format that culture recognises.
                        .EqtDisCutOffDt = CDate(BaseReader.GetAttributeValue(PensionNode, Ca2_EqtDisCutOffDt))
                        .ValuationDt = CDate(BaseReader.GetAttributeValue(PensionNode, Ca2_ValuationDt))
                        .PlanEntryDt = CDate(BaseReader.GetAttributeValue(PensionNode, Ca2_PlanEntryDt))
                        .RetirementAge = CInt(BaseReader.GetAttributeValue(PensionNode, Ca2_RetirementAge))
                        .MonthlyPensionAmt = CDbl(BaseReader.GetAttributeValue(PensionNode, Ca2_MonthlyPensionAmt))
                        .CostOfLivingAdj = CDbl(BaseReader.GetAttributeValue(PensionNode, Ca2_CostOfLivingAdj))
                        .PreRetireInterestRateAssumption = CDbl(BaseReader.GetAttributeValue(PensionNode, Ca2_PreRetireInterestRateAssumption))
                        .PostRetireInterestRateAssumption = CDbl(BaseReader.GetAttributeValue(PensionNode, Ca2_PostRetireInterestRateAssumption))
                        .ExpectancyTable = CInt(BaseReader.GetAttributeValue(PensionNode, Ca2_ExpectancyTable))
                        .ConvertureFactor = CDbl(BaseReader.GetAttributeValue(PensionNode, Ca2_ConvertureFactor))
                    End With
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills DateDurationBO with a start date, an end date and a flag saying whether the end day
    ''' counts; the dates follow the same culture-dependent CDate rule as the pension dates.
    ''' </summary>
    Private Sub LodeDateDuration()
        Dim ValdaLorNode As XmlNode
        Dim CalculatorNode As XmlNode
        Dim DateNode As XmlNode
        Dim DFNode As XmlNode

        DFNode = Nothing
        CalculatorNode = Nothing
        ValdaLorNode = Nothing
        DateNode = Nothing
        ValdaLorNode = xmlDoc.SelectSingleNode(VALDALOR_NODE)
        DFNode = ValdaLorNode.SelectSingleNode(DF_NODE)

        If Not DFNode Is Nothing Then
            CalculatorNode = DFNode.SelectSingleNode(Calculators_NODE)

            If Not CalculatorNode Is Nothing Then
                DateNode = CalculatorNode.SelectSingleNode(DateDuration_NODE)

                If Not DateNode Is Nothing Then

                    With CaseManager_.DateDurationBO
                        .StartDt = CDate(BaseReader.GetAttributeValue(DateNode, Ca3_StartDate))
                        .EndDt = CDate(BaseReader.GetAttributeValue(DateNode, Ca3_EndDate))
                        .IncludeEndDate = CBool(BaseReader.GetAttributeValue(DateNode, Ca3_IncludeEndDate))
                    End With
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the lifestyle-analysis data from three nesting levels: each child of the LSA
    ''' element becomes an account-name row, each grandchild a statement row and each
    ''' great-grandchild a transaction row. The rows are added to the tables returned by
    ''' LifeStyleAnalyzerBO, and then the summary is refreshed.
    ''' </summary>
    Private Sub LoadLSA()
        Dim ValdaLorNode As XmlNode
        Dim DFNode As XmlNode
        Dim LSANode As XmlNode

        ' Initialize
        LSANode = Nothing

        ValdaLorNode = Nothing
        ValdaLorNode = xmlDoc.SelectSingleNode(VALDALOR_NODE)

        DFNode = Nothing
        DFNode = ValdaLorNode.SelectSingleNode(DF_NODE)

        If Not DFNode Is Nothing Then
            LSANode = DFNode.SelectSingleNode(LSA_NODE)
            If Not LSANode Is Nothing Then

                Dim iListName As XmlNode
                Dim iActName As XmlNode
                Dim iTrans As XmlNode
                Dim ActNameTable As DataTable
                Dim StTable As DataTable
                Dim TransTable As DataTable
                Dim StRow As DataRow
                Dim TransRow As DataRow
                Dim ActNameRow As DataRow

                Dim LSAExpFor As ElbeZa.CIS.Common.ExpenseFor

                ' The LSAFor attribute is required: GetNamedItem returns Nothing when it is
                ' absent, and reading .Value then fails. Converting a string to the enum goes
                ' through its numeric value, so the text must be a number, e.g. "1".
                LSAExpFor = CType(LSANode.Attributes.GetNamedItem(LSAFor).Value, ElbeZa.CIS.Common.ExpenseFor)
                CaseManager_.LifeStyleAnalyzerBO.LSAnalysis4 = LSAExpFor
                ActNameTable = CaseManager_.LifeStyleAnalyzerBO.AccountName
                StTable = CaseManager_.LifeStyleAnalyzerBO.Statement()
                TransTable = CaseManager_.LifeStyleAnalyzerBO.Transaction()

                StRow = Nothing
                TransRow = Nothing
                ActNameRow = Nothing

                ' Children are not filtered by element name. Links between the tables come from
                ' the ID attributes copied into each row, not from the XML nesting, which only
                ' decides the target table.
                For Each iListName In LSANode.ChildNodes
                    ActNameRow = ActNameTable.NewRow
                    LoadAccountsRow(iListName, ActNameRow)
                    ActNameTable.Rows.Add(ActNameRow)
                    For Each iActName In iListName.ChildNodes

                        StRow = StTable.NewRow
                        LoadStatementsRow(iActName, StRow)
                        StTable.Rows.Add(StRow)
                        For Each iTrans In iActName.ChildNodes
                            TransRow = TransTable.NewRow
                            LoadTransactionsRow(iTrans, TransRow)
                            TransTable.Rows.Add(TransRow)
                        Next
                    Next
                Next
                ' Marks every loaded row as Unchanged, so change tracking treats the loaded data
                ' as a baseline rather than as newly added rows.
                ActNameTable.AcceptChanges()
                StTable.AcceptChanges()
                TransTable.AcceptChanges()
                ' Called only after all three tables are filled, so the summary sees the complete
                ' data.
                CaseManager_.LifeStyleAnalyzerBO.RefereshSummary()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The column-name constants double as the XML attribute names. Values arrive as strings, and a
    ''' typed column converts them on assignment, rejecting text that does not convert.
    ''' </summary>
    Private Sub LoadAccountsRow(ByVal ItemNode As XmlNode, _
                                ByVal ActNameRow As DataRow)
        ActNameRow(colAcNameID) = BaseReader.GetAttributeValue(ItemNode, colAcNameID)
        ActNameRow(colAcTypeID) = BaseReader.GetAttributeValue(ItemNode, colAcTypeID)
        ActNameRow(colDescription) = BaseReader.GetAttributeValue(ItemNode, colDescription)
    End Sub

    Private Sub LoadStatementsRow(ByVal ItemNode As XmlNode, _
                                  ByVal StRow As DataRow)
        StRow(colStatementID) = BaseReader.GetAttributeValue(ItemNode, colStatementID)
        StRow(colAcNameID) = BaseReader.GetAttributeValue(ItemNode, colAcNameID)
        StRow(colStatementDate) = BaseReader.GetAttributeValue(ItemNode, colStatementDate)
        ' The balance columns use literal names that differ from the attribute-name constants used
        ' for the lookup.
        StRow("StatementBeginingBalance") = BaseReader.GetAttributeValue(ItemNode, colStatementBegBalance)
        StRow("StatementEndingBalance") = BaseReader.GetAttributeValue(ItemNode, colStatementEndBalance)
    End Sub
    ''' <summary>
    ''' Despite its parameter name, this receives a transaction row from LoadLSA. The statement ID
    ''' it copies is what ties the transaction to its statement row.
    ''' </summary>
    Private Sub LoadTransactionsRow(ByVal ItemNode As XmlNode, _
                                    ByVal ActNameRow As DataRow)
        ActNameRow(colTransID) = BaseReader.GetAttributeValue(ItemNode, colTransID)
        ActNameRow(colStatementID) = BaseReader.GetAttributeValue(ItemNode, colStatementID)
        ActNameRow(colTransDate) = BaseReader.GetAttributeValue(ItemNode, colTransDate)
        ActNameRow(colPayee) = BaseReader.GetAttributeValue(ItemNode, colPayee)
        ActNameRow(colAmount) = BaseReader.GetAttributeValue(ItemNode, colAmount)
        ActNameRow(colCategory) = BaseReader.GetAttributeValue(ItemNode, colCategory)
        ActNameRow(colTransType) = BaseReader.GetAttributeValue(ItemNode, colTransType)
        ActNameRow(colExemptFlag) = BaseReader.GetAttributeValue(ItemNode, colExemptFlag)
        ActNameRow(colMemo) = BaseReader.GetAttributeValue(ItemNode, colMemo)
    End Sub
End Class
