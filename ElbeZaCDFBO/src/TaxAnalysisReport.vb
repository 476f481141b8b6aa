' Builds the DataTables behind the payor-versus-receiver tax analysis report from the CaseManager
' given to the constructor. GetHeaderData returns one row of case identity, states, filing
' statuses and dependents, and GetChartDetailData returns three payor and receiver pairs for the
' chart. The detail methods list non-zero data items through GetReturnDetailTable, and the summary
' methods emit fixed rows of labelled totals in the Description, PayorValue and ReceiverValue
' layout from InitDetailRetTable. Nothing is computed or cached here: every call copies the Payor
' and Receiver objects' current figures into a new table.
Imports System.Data
Imports ElbeZa.CDF.[Enum]

Public Class TaxAnalysisReport

    'AliVsCSReport

#Region "Class Member Declarations"

    Private ParentBO_ As CaseManager

#End Region

#Region "Class Constructors"

    Friend Sub New(ByVal ParentBO As CaseManager)
        Me.ParentBO_ = ParentBO
    End Sub

#End Region

#Region "Retreival"

    ''' <summary>
    ''' Fills a single header row; the inner With switches the leading dot from the default settings
    ''' to the CaseManager once Preparer is read, so every later field comes from the case.
    ''' </summary>
    Public Function GetHeaderData() As DataTable

        Dim dtRetData As DataTable = InitHeaderRetTable()

        Dim lRowRetData As DataRow

        lRowRetData = dtRetData.NewRow()

        With Me.ParentBO_.DefaultSettingsBO

            lRowRetData("Preparer") = .Preparer

            With Me.ParentBO_
                ' CaseYearID goes into a String column, so it is stored as its text form.
                lRowRetData("TaxYear") = .CaseYearID
                lRowRetData("PayorReceiverName") = Common.GetFormattedPayorReceiverName(.Payor.Name, .Receiver.Name)
                lRowRetData("DocketNum") = .DocketNum
                lRowRetData("FileNum") = .FileNum

                ' State and filing status IDs are turned into display text through the
                ' CaseManager's lookup methods; payor and receiver are looked up separately and
                ' can differ.
                lRowRetData("PayorState") = .GetStateShortDesc(.Payor.TaxStateID)
                lRowRetData("ReceiverState") = .GetStateShortDesc(.Receiver.TaxStateID)

                lRowRetData("PayorTaxFillingStatusDesc") = .GetFilingStatusDesc(.Payor.FillingStatusID)
                lRowRetData("ReceiverTaxFillingStatusDesc") = .GetFilingStatusDesc(.Receiver.FillingStatusID)

                ' Dependent counts land in Int16 columns, so a value outside -32768 to 32767
                ' throws here.
                lRowRetData("PayorNumDepandent") = .PayorNumDepandent
                lRowRetData("ReceiverNumDepandent") = .ReceiverNumDepandent

                lRowRetData("PayorAddiotionalDependentNum") = .PayorAddiotionalDependentNum
                lRowRetData("ReceiverAddiotionalDependentNum") = .ReceiverAddiotionalDependentNum
            End With

        End With

        dtRetData.Rows.Add(lRowRetData)

        Return dtRetData
    End Function

    ''' <summary>
    ''' Produces exactly three rows (gross income, total taxes and net disposable income), each
    ''' pairing the payor's figure with the receiver's; row order is fixed by the order of Rows.Add.
    ''' </summary>
    Public Function GetChartDetailData() As DataTable
        Dim dtRet As DataTable = InitChartTable()
        Dim lRow As DataRow = Nothing
        lRow = dtRet.NewRow()

        With Me.ParentBO_
            lRow("GrpName") = "Gross Income"
            lRow("Payor") = .Payor.FED.GrossIncome
            lRow("Receiver") = .Receiver.FED.GrossIncome
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With Me.ParentBO_
            lRow("GrpName") = "Total Taxes"
            lRow("Payor") = .Payor.TotalTax
            lRow("Receiver") = .Receiver.TotalTax
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With Me.ParentBO_
            lRow("GrpName") = "Net Disposable Income"
            ' DisposalIncome is the same property GetTaxSummary uses for its Disposable Income
            ' row, so the chart and the summary show matching figures.
            lRow("Payor") = .Payor.DisposalIncome
            lRow("Receiver") = .Receiver.DisposalIncome
        End With

        dtRet.Rows.Add(lRow)

        Return dtRet
    End Function

    Public Function GetIncomeDetailData() As DataTable
        ' Income items come from FedFicaStateDataItems for the Income category rather than from
        ' FedDataItems, and are filtered to non-zero rows by GetReturnDetailTable.
        Return GetReturnDetailTable("IncomeDetail", Me.ParentBO_.DataItemsObject.FedFicaStateDataItems(CDFEnum.Category.Income))
    End Function

    Public Function GetFedDetailData(ByVal Category As CDFEnum.Category) As DataTable
        ' Any category can be passed, but the resulting table is always named FedAdjustmentDetail.
        Return GetReturnDetailTable("FedAdjustmentDetail", Me.ParentBO_.DataItemsObject.FedDataItems(Category))
    End Function

    ''' <summary>
    ''' Two rows: gross taxable income from the federal calculation, then from the state
    ''' calculation, with payor and receiver side by side.
    ''' </summary>
    Public Function GetIncomeSummaryData() As DataTable
        Dim dtRet As DataTable = InitDetailRetTable("IncomeSummary")

        Dim lRow As DataRow
        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Gross Federal Taxable Income"
            .Item("PayorValue") = Me.ParentBO_.Payor.FED.GrossIncome
            .Item("ReceiverValue") = Me.ParentBO_.Receiver.FED.GrossIncome
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Gross State Taxable Income"
            .Item("PayorValue") = Me.ParentBO_.Payor.STATE.GrossIncome
            .Item("ReceiverValue") = Me.ParentBO_.Receiver.STATE.GrossIncome
        End With

        dtRet.Rows.Add(lRow)


        Return dtRet
    End Function

    ''' <summary>
    ''' Two rows: total adjustments from the federal calculation, then adjusted gross income read
    ''' from the Payor and Receiver objects themselves.
    ''' </summary>
    Public Function GetFedAdjustmentSummaryData() As DataTable
        Dim dtRet As DataTable = InitDetailRetTable("FedAdjustmentSummary")

        Dim lRow As DataRow
        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Total Adjustments to Income"
            .Item("PayorValue") = Me.ParentBO_.Payor.FED.TotalAdjustment
            .Item("ReceiverValue") = Me.ParentBO_.Receiver.FED.TotalAdjustment
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Adjusted Gross Income (AGI)"
            .Item("PayorValue") = Me.ParentBO_.Payor.AdjustedGrossIncome
            .Item("ReceiverValue") = Me.ParentBO_.Receiver.AdjustedGrossIncome
        End With

        dtRet.Rows.Add(lRow)

        Return dtRet
    End Function

    ''' <summary>
    ''' Single-row table holding the federal itemized deduction totals for both parties.
    ''' </summary>
    Public Function GetFedItemDedSummaryData() As DataTable
        Dim dtRet As DataTable = InitDetailRetTable("FedItemDedSummary")

        Dim lRow As DataRow
        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Total Itemized Deductions (phase-out limitation applied)"
            .Item("PayorValue") = Me.ParentBO_.Payor.FED.TotalItemizedDeduction
            .Item("ReceiverValue") = Me.ParentBO_.Receiver.FED.TotalItemizedDeduction
        End With

        dtRet.Rows.Add(lRow)

        Return dtRet
    End Function

    ''' <summary>
    ''' Single-row table of total federal tax credits; the same figures appear again as the last row
    ''' of GetFederalTaxSummary.
    ''' </summary>
    Public Function GetFedTaxCreditSummaryData() As DataTable
        Dim dtRet As DataTable = InitDetailRetTable("FedTaxCreditSummary")

        Dim lRow As DataRow
        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Total Federal Tax Credits"
            .Item("PayorValue") = Me.ParentBO_.Payor.FED.TotalTaxCredit
            .Item("ReceiverValue") = Me.ParentBO_.Receiver.FED.TotalTaxCredit
        End With

        dtRet.Rows.Add(lRow)


        Return dtRet
    End Function

    ''' <summary>
    ''' Nine rows in fixed order, from standard deductions through AMT and tax credits. FED is cast
    ''' to CalcTypeFed to reach the federal-only properties, so an object of another type throws
    ''' InvalidCastException here.
    ''' </summary>
    Public Function GetFederalTaxSummary() As DataTable
        Dim dtRet As DataTable = InitDetailRetTable("FederalTaxSummary")

        Dim lRow As DataRow


        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Standard Deductions"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).StandardDeduction
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).StandardDeduction
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Additional Standard Deductions"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).AdditionalStandardDeduction
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).AdditionalStandardDeduction
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Total Standard Deductions"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).TotalStandardDeduction
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).TotalStandardDeduction
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Applied Deductions"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).AppliedDeductions
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).AppliedDeductions
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Applied Exemptions (phase-out limitation applied)"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).AppliedExemptions
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).AppliedExemptions
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Federal Taxable Income"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).TaxableIncome
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).TaxableIncome
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            ' This is the tax before AMT; GetTaxSummary reports FederalNetTax instead, so the two
            ' tables can show different federal tax figures.
            .Item("Description") = "Federal Tax (pre AMT)"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).FederalTax
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).FederalTax
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Alternative Minimum Tax (AMT)"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).AlternativeMinTax
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).AlternativeMinTax
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Federal Tax Credits"
            ' TotalTaxCredit is read without the cast because it is available on FED as declared.
            .Item("PayorValue") = Me.ParentBO_.Payor.FED.TotalTaxCredit
            .Item("ReceiverValue") = Me.ParentBO_.Receiver.FED.TotalTaxCredit
        End With

        dtRet.Rows.Add(lRow)

        Return dtRet
    End Function

    ''' <summary>
    ''' Five rows from the state calculation; STATE is cast to CalcTypeState, which throws
    ''' InvalidCastException if the object is of another type.
    ''' </summary>
    Public Function GetStateTaxSummary() As DataTable
        Dim dtRet As DataTable = InitDetailRetTable("StateTaxSummary")

        Dim lRow As DataRow
        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "State Deductions"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.STATE, CalcTypeState).StandardDeductions
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.STATE, CalcTypeState).StandardDeductions
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Additional State Standard Deductions/Reductions"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.STATE, CalcTypeState).AdjustmentsDeductionsTotal
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.STATE, CalcTypeState).AdjustmentsDeductionsTotal
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "State Exemptions"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.STATE, CalcTypeState).StateExemptions
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.STATE, CalcTypeState).StateExemptions
        End With

        dtRet.Rows.Add(lRow)


        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "State Taxable Income"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.STATE, CalcTypeState).StateTaxableIncome
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.STATE, CalcTypeState).StateTaxableIncome
        End With

        dtRet.Rows.Add(lRow)


        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "State Tax"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.STATE, CalcTypeState).StateTax
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.STATE, CalcTypeState).StateTax
        End With

        dtRet.Rows.Add(lRow)

        Return dtRet
    End Function

    ''' <summary>
    ''' Six rows mixing federal, state and person-level figures: federal net tax, state tax, FICA,
    ''' disposable income and both marginal rates.
    ''' </summary>
    Public Function GetTaxSummary() As DataTable
        Dim dtRet As DataTable = InitDetailRetTable("TaxSummary")

        Dim lRow As DataRow
        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Federal Tax"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).FederalNetTax
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).FederalNetTax
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "State Tax"
            ' Repeats the same StateTax figure shown as the last row of GetStateTaxSummary.
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.STATE, CalcTypeState).StateTax
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.STATE, CalcTypeState).StateTax
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "FICA"
            ' FICA is read from the Payor and Receiver objects directly, not from their FED or
            ' STATE calculations.
            .Item("PayorValue") = Me.ParentBO_.Payor.FICADeduction
            .Item("ReceiverValue") = Me.ParentBO_.Receiver.FICADeduction
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Disposable Income"
            .Item("PayorValue") = Me.ParentBO_.Payor.DisposalIncome
            .Item("ReceiverValue") = Me.ParentBO_.Receiver.DisposalIncome
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Marginal Federal Tax Rate (%)"
            ' The percentage shares the Double column with the money amounts, so only the "(%)" in
            ' the description sets this row apart.
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.FED, CalcTypeFed).MarginalTaxRatePercentage
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.FED, CalcTypeFed).MarginalTaxRatePercentage
        End With

        dtRet.Rows.Add(lRow)

        lRow = dtRet.NewRow()

        With lRow
            .Item("Description") = "Marginal State Tax Rate (%)"
            .Item("PayorValue") = CType(Me.ParentBO_.Payor.STATE, CalcTypeState).MarginalTaxRatePercentage
            .Item("ReceiverValue") = CType(Me.ParentBO_.Receiver.STATE, CalcTypeState).MarginalTaxRatePercentage
        End With

        dtRet.Rows.Add(lRow)

        Return dtRet


    End Function

    ''' <summary>
    ''' Copies each data item whose payor or receiver value is non-zero, in the view's current
    ''' order, renaming DataItemDesc to Description. For example, an item with 5000 and 0 is kept
    ''' and one with 0 and 0 is dropped, while an empty view gives an empty table that still has its
    ''' columns.
    ''' </summary>
    Private Function GetReturnDetailTable(ByVal TableName As String, ByVal ItemDataView As System.Data.DataView) As DataTable
        Dim dtRet As DataTable = InitDetailRetTable(TableName)

        Dim lRow As DataRow
        Dim lRowView As DataRowView

        Dim i As Integer

        For i = 0 To ItemDataView.Count - 1
            lRowView = ItemDataView.Item(i)
            ' Both comparisons are evaluated, and a row is kept when either side is non-zero,
            ' negative amounts such as -200 included.
            If ((lRowView("PayorValue") <> 0) Or (lRowView("ReceiverValue") <> 0)) Then

                lRow = dtRet.NewRow()

                lRow("Description") = lRowView("DataItemDesc")
                lRow("PayorValue") = lRowView("PayorValue")
                lRow("ReceiverValue") = lRowView("ReceiverValue")
                dtRet.Rows.Add(lRow)
            End If
            lRowView = Nothing
        Next

        Return dtRet
    End Function

#End Region

#Region "Initializers"
    ''' <summary>
    ''' The common three-column layout used by every detail and summary table in this class; only
    ''' the table name differs between callers.
    ''' </summary>
    Private Function InitDetailRetTable(ByVal TableName As String) As DataTable
        Dim dtRet As New DataTable(TableName)

        With dtRet
            .Columns.Add("Description", Type.GetType("System.String"))
            .Columns.Add("PayorValue", Type.GetType("System.Double"))
            .Columns.Add("ReceiverValue", Type.GetType("System.Double"))
        End With
        Return dtRet
    End Function

    Private Function InitHeaderRetTable() As DataTable
        ' This header table and the chart table from InitChartTable are both named AliVsCS.
        Dim dtRet As New DataTable("AliVsCS")
        With dtRet.Columns
            .Add("Preparer", Type.GetType("System.String"))
            .Add("PayorReceiverName", Type.GetType("System.String"))
            .Add("DocketNum", Type.GetType("System.String"))
            .Add("FileNum", Type.GetType("System.String"))
            .Add("TaxYear", Type.GetType("System.String"))
            .Add("PayorState", Type.GetType("System.String"))
            .Add("ReceiverState", Type.GetType("System.String"))
            .Add("PayorTaxFillingStatusDesc", Type.GetType("System.String"))
            .Add("ReceiverTaxFillingStatusDesc", Type.GetType("System.String"))
            .Add("PayorNumDepandent", Type.GetType("System.Int16"))
            .Add("ReceiverNumDepandent", Type.GetType("System.Int16"))
            .Add("PayorAddiotionalDependentNum", Type.GetType("System.Int16"))
            .Add("ReceiverAddiotionalDependentNum", Type.GetType("System.Int16"))
        End With
        Return dtRet
    End Function

    ''' <summary>
    ''' Chart layout of a group label plus one Double per party, filled by GetChartDetailData.
    ''' </summary>
    Private Function InitChartTable() As DataTable
        Dim dtRet As New DataTable("AliVsCS")

        With dtRet.Columns
            .Add("GrpName", Type.GetType("System.String"))
            .Add("Payor", Type.GetType("System.Double"))
            .Add("Receiver", Type.GetType("System.Double"))
        End With
        Return dtRet
    End Function

#End Region


End Class
