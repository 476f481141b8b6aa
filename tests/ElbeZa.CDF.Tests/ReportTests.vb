Imports ElbeZa.CDF.GUI.Controls


''' <summary>Alimony vs CS reports: tax analysis, the five-case scenarios, the trade-off, NJ child support.</summary>
Public Class ReportTests

    ''' <summary>Payor 100,000 and receiver 30,000 of wages, two young children.</summary>
    Private Shared Function CaseWithChildren() As CaseManager
        ' Every figure below comes from this one case: the wages of both parties and the count of
        ' children under 12.
        Dim Manager As CaseManager = NewCase()
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 100000, 30000)
        Manager.NumChildrenBelow12 = 2
        Return Manager
    End Function

    ''' <summary>
    ''' The payor and receiver values of two case items are taken as a snapshot. Tests compare it
    ''' before and after a calculation to show that the calculation writes nothing back into the
    ''' case.
    ''' </summary>
    Private Shared Function Items45And60(ByVal Manager As CaseManager) As Double()
        Return {ItemValue(Manager, DataItems.DataItem.AlimonyPaidPriorMarriage, "PayorValue"), ItemValue(Manager, DataItems.DataItem.AlimonyPaidPriorMarriage, "ReceiverValue"),
                ItemValue(Manager, DataItems.DataItem.NonTaxableIncome, "PayorValue"), ItemValue(Manager, DataItems.DataItem.NonTaxableIncome, "ReceiverValue")}
    End Function

    <Fact>
    Public Sub TaxAnalysis_ReportShowsTheCaseFigures()
        Dim Manager As CaseManager = NewCase()
        ' The payor alone has wages, so the federal tax row below depends only on that one income.
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 50000, 0)
        Dim Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
        Viewer.LoadTaxAnalysisSummaryReport()
        Dim Tables As List(Of DataTable) = ReportTables(Viewer)
        ' The first data table's first row carries the preparer from the default settings.
        Assert.Equal(Manager.DefaultSettingsBO.Preparer, Tables(0).Rows(0)("Preparer"))
        ' The federal tax row is searched for across every table. Tables without a Description
        ' column are skipped, so reading the column cannot fail.
        Dim FedTax As DataRow = Tables.SelectMany(Function(t) t.Rows.Cast(Of DataRow)).First(Function(r) r.Table.Columns.Contains("Description") AndAlso CStr(r("Description")) = "Federal Tax (pre AMT)")
        Assert.Equal(6345.0, CDbl(FedTax("PayorValue")))
        ' ClearReport leaves the viewer with no data tables.
        Viewer.ClearReport()
        Assert.Empty(ReportTables(Viewer))
    End Sub

    <Fact>
    Public Sub Scenarios_AutoCalculatedChildSupport_FiveCaseReport_CaseUnchanged()
        Dim Manager As CaseManager = CaseWithChildren()
        Dim Before() As Double = Items45And60(Manager)
        ' The grid is built for one report type, and RefreshControl binds it to the case's payment
        ' data.
        Dim Grid As New ucAlimonyChildSupportPayParamGrid(CDFEnum.AliVsCSReport.A_CS_PaySummary)
        Grid.RefreshControl()
        Dim Alimony As DataRow = Manager.AlimonyChildPaymentBO.GetRow(CDFEnum.AliCSPaymentParamType.AlimonyParam)
        ' Yearly alimony in the five cases is 0, 10000, 20000, 30000 and 40000.
        Alimony("PaymentFrequencyID") = CDFEnum.PaymentFrequency.Yearly
        For i As Integer = 1 To 5
            Alimony("Case" & i) = (i - 1) * 10000
        Next
        ' The auto-calculate button works out child support for each of the five alimony cases.
        Click(Grid, "TSCalcSC")
        Dim CS As AliCSPaymentReport.PaymentCase = Grid.ChildSupportData
        ' The child support takes the alimony's frequency.
        Assert.Equal(CDFEnum.PaymentFrequency.Yearly, CS.Frequency)
        Assert.True(CS.Value(0) > 0)
        ' More alimony from the payor leaves less income to share: child support falls.
        Assert.True(CS.Value(4) < CS.Value(0))
        ' Working out the scenarios must leave the case's own items as they were.
        Assert.Equal(Before, Items45And60(Manager))

        Dim Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
        ' The report is built from the calculated child support and the grid's alimony cases.
        Viewer.AlimonyChildPayCaseReport(CS, Grid.AlimonyData, CDFEnum.AliVsCSReport.A_CS_PaySummary)
        Dim Main As DataTable = ReportTables(Viewer)(1)
        ' The report's caption is looked for among the string values of the first table's first
        ' row.
        Assert.Equal(CDFEnum.AlimonyChildSupportPaymentReportCaption, ReportTables(Viewer)(0).Rows(0).ItemArray.OfType(Of String).First(Function(s) s = CDFEnum.AlimonyChildSupportPaymentReportCaption))
        Assert.NotEmpty(Main.Rows)
        ' Building the report must not change the case either.
        Assert.Equal(Before, Items45And60(Manager))
    End Sub

    <Fact>
    Public Sub ScenariosAndTradeOff_GeneratedOnABlankCase_CaseStaysUnchanged()
        ' Neither grid is refreshed, so both reports are built from whatever default data the
        ' grids hold on a blank case.
        Dim Manager As CaseManager = NewCase()
        Dim Grid As New ucAlimonyChildSupportPayParamGrid(CDFEnum.AliVsCSReport.A_CS_PaySummary)
        Dim TradeOff As New ucAlimonyChildSupportTradeoffParamGrid
        Using Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
            Viewer.AlimonyChildPayCaseReport(Grid.ChildSupportData, Grid.AlimonyData, CDFEnum.AliVsCSReport.A_CS_PaySummary)
            Assert.False(Manager.IsDirty)
            ' A trade-off run of 5 steps from 0 to 25000 alimony, with child support not fixed.
            Viewer.AliCSTradeoffReport(TradeOff.ChildSupportData, TradeOff.AlimonyData, 5, False, 0, 25000)
            Assert.False(Manager.IsDirty)
        End Using
    End Sub

    <Fact>
    Public Sub ReportPages_TheGenerateButtonTheyReplaceIsDisposed()
        NewCase()
        Dim Plugin As ElbeZa.Plugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.AlimonyVsCS")
        ' The plugin's members are non-public instance properties, so they are read by name
        ' through reflection.
        Dim Member As Func(Of String, Object) = Function(Name) Plugin.GetType.GetProperty(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Plugin, Nothing)
        Dim Nav As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar = CType(Member("ExpBarNav_"), Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        Try
            ' Checking a report item puts a generate button on the page. Moving to another report
            ' item replaces that button.
            Nav.Groups("Report").Items("1").Checked = True
            ' The first page's button is taken before the switch so it can be checked after it.
            Dim First As Button = CType(Member("btnShowReport"), Button)
            Nav.Groups("Report").Items("4").Checked = True
            Assert.True(First.IsDisposed)
        Finally
            ' Case Information again, for the tests that type into it (its item stayed checked); the
            ' last button is disposed, so its tool strip host has none to dispose when Mono unloads
            ' the test domain (README, Known limits under Mono).
            Nav.Groups("Main").Items("1").Checked = False
            Nav.Groups("Main").Items("1").Checked = True
            ' The last generate button is disposed by hand.
            CType(Member("btnShowReport"), Button).Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ReceiverBudget_ScenarioConvergesOnTheBudget()
        Dim Manager As CaseManager = CaseWithChildren()
        Dim Before() As Double = Items45And60(Manager)
        ' The grid is built for the receiver's budget report, and the budgets are set on the
        ' case's receiver budget data.
        Dim Grid As New ucAlimonyChildSupportPayParamGrid(CDFEnum.AliVsCSReport.RALVsCSReport)
        Grid.RefreshControl()
        Dim Budget As DataRow = Manager.ReceiverAlimonyBudgetBO.GetRow(CDFEnum.AliCSPaymentParamType.AlimonyParam)
        Budget("PaymentFrequencyID") = CDFEnum.PaymentFrequency.Yearly
        ' Yearly budgets in the five cases are 45000, 50000, 55000, 60000 and 65000.
        For i As Integer = 1 To 5
            Budget("Case" & i) = 40000 + i * 5000
        Next
        Click(Grid, "TSCalcSC")
        Dim CS As AliCSPaymentReport.PaymentCase = Grid.ChildSupportData
        ' Child support worked out against these budgets must be positive in the first case.
        Assert.True(CS.Value(0) > 0)
        Dim Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
        Viewer.AlimonyChildPayCaseReport(CS, Grid.AlimonyData, CDFEnum.AliVsCSReport.Ali_Rec_PaySummary)
        ' The report converges if its main table has rows, and the case items must stay unchanged.
        Assert.NotEmpty(ReportTables(Viewer)(1).Rows)
        Assert.Equal(Before, Items45And60(Manager))
    End Sub

    ''' <summary>Yearly budgets of 40,000 to 60,000 for the payor, the alimony paid by the receiver.</summary>
    Private Shared Function ReceiverPays() As AliCSPaymentReport.PaymentCase
        ' The five budgets rise by 5000 each, from 40000 to 60000.
        Return New AliCSPaymentReport.PaymentCase With {.Frequency = CDFEnum.PaymentFrequency.Yearly, .PayingParty = CDFEnum.PartyType.Receiver, .Value = {40000, 45000, 50000, 55000, 60000}}
    End Function

    <Fact>
    Public Sub ReceiverBudget_ReceiverPays_ScenarioReportConverges()
        Dim Manager As CaseManager = NewCase()
        ' Here the receiver earns more than the payor: 30000 against 100000.
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 30000, 100000)
        ' Child support is fixed at 5000 a year in all five cases and is paid by the receiver.
        ' Only the alimony side has to converge.
        Dim CS As New AliCSPaymentReport.PaymentCase With {.Frequency = CDFEnum.PaymentFrequency.Yearly, .PayingParty = CDFEnum.PartyType.Receiver, .Value = {5000, 5000, 5000, 5000, 5000}}
        Dim Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
        Viewer.AlimonyChildPayCaseReport(CS, ReceiverPays(), CDFEnum.AliVsCSReport.Ali_Rec_PaySummary)
        Assert.NotEmpty(ReportTables(Viewer)(1).Rows)
    End Sub

    <Fact>
    Public Sub ReceiverBudget_ReceiverPays_AutoCalculatedChildSupportConverges()
        Dim Manager As CaseManager = NewCase()
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 30000, 100000)
        Manager.NumChildrenBelow12 = 2
        ' The empty string is the warning parameter. The result is one child support figure for
        ' each budget case.
        Dim CS As AliCSPaymentReport.PaymentCase = Manager.ChildSupportCalculatorBO.GetChildSupportAmount(CDFEnum.AliVsCSReport.AlimonyByChildSupport, ReceiverPays(), "")
        Assert.True(CS.Value(0) > 0)
    End Sub

    <Fact>
    Public Sub TradeOff_AutoCalculatedChildSupport_StepsTable()
        Dim Manager As CaseManager = CaseWithChildren()
        Dim Before() As Double = Items45And60(Manager)
        Dim Grid As New ucAlimonyChildSupportTradeoffParamGrid
        Grid.RefreshControl()
        ' The trade-off settings live on the case's trade-off object, and the grid's button reads
        ' them from there.
        With Manager.AlimonyChildTradeoffBO
            .AlimonyPayFrequencyID = CDFEnum.PaymentFrequency.Yearly
            .AlimonyAmt = 10000
            ' Auto-calculate takes the alimony's yearly frequency for child support and fills in a
            ' positive amount.
            Click(Grid, "btnAutoCalcCS")
            Assert.Equal(CInt(CDFEnum.PaymentFrequency.Yearly), .ChildSupportPayFrequencyID)
            Assert.True(.ChildSupportAmt > 0)
            Assert.Equal(Before, Items45And60(Manager))
            ' Five steps from 0 to 25000 give 6 rows: 0, 5000, 10000, 15000, 20000 and 25000.
            .AnalysisSteps = 5
            .FixedChildSupportFlag = True
            .AlimonyFromAmt = 0
            .AlimonyToAmt = 25000
            Dim Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
            Viewer.AliCSTradeoffReport(Grid.ChildSupportData, Grid.AlimonyData, .AnalysisSteps, .FixedChildSupportFlag, .AlimonyFromAmt, .AlimonyToAmt)
            Assert.Equal(6, ReportTables(Viewer)(1).Rows.Count)
        End With
        Assert.Equal(Before, Items45And60(Manager))
    End Sub

    <Fact>
    Public Sub TradeOff_RowAgreesWithTheScenarioReport_FiguresUnderTheirHeaders()
        Dim Manager As CaseManager = CaseWithChildren()
        Dim Grid As New ucAlimonyChildSupportPayParamGrid(CDFEnum.AliVsCSReport.A_CS_PaySummary)
        Dim TradeOff As New ucAlimonyChildSupportTradeoffParamGrid
        Grid.RefreshControl()
        TradeOff.RefreshControl()
        Dim Alimony As DataRow = Manager.AlimonyChildPaymentBO.GetRow(CDFEnum.AliCSPaymentParamType.AlimonyParam)
        Alimony("PaymentFrequencyID") = CDFEnum.PaymentFrequency.Yearly
        ' The first scenario case and the trade-off both use 20000 a year in alimony, so the two
        ' reports describe the same situation.
        Alimony("Case1") = 20000
        Manager.AlimonyChildTradeoffBO.AlimonyPayFrequencyID = CDFEnum.PaymentFrequency.Yearly
        Manager.AlimonyChildTradeoffBO.AlimonyAmt = 20000
        Click(Grid, "TSCalcSC")
        Click(TradeOff, "btnAutoCalcCS")
        Dim Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
        Viewer.AlimonyChildPayCaseReport(Grid.ChildSupportData, Grid.AlimonyData, CDFEnum.AliVsCSReport.A_CS_PaySummary)
        ' Row ID 5 of the scenario report's main table is the one whose first-case figures are
        ' compared below.
        Dim Net As DataRow = ReportTables(Viewer)(1).Select("ID = 5")(0)
        ' One step from 20000 to 20000, with child support fixed, gives a single trade-off row.
        Viewer.AliCSTradeoffReport(TradeOff.ChildSupportData, TradeOff.AlimonyData, 1, True, 20000, 20000)
        Dim Row As DataRow = ReportTables(Viewer)(1).Rows(0)
        ' The trade-off row's child support and both disposable figures must match the scenario
        ' report's first case.
        Assert.Equal({Grid.ChildSupportData.Value(0), Net("PayorValue1"), Net("ReceiverValue1")}, {Row("ChildSupport"), Row("PayorDisposable"), Row("ReceiverDisposable")})
        ' The layout file is read straight from the inner report's path, so the check covers the
        ' column's formatting as well as its data.
        Dim Layout As String = IO.File.ReadAllText(Viewer.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Single.LocalReport.ReportPath)
        Assert.Contains("<Value>PayorDisposable</Value><Style><FontWeight>Bold</FontWeight><TextAlign>Right</TextAlign>", Layout)
    End Sub

    <Fact>
    Public Sub AutoCalculate_FailsWithoutChildren_CaseStaysUnchanged()
        Dim Manager As CaseManager = NewCase()
        Dim Grid As New ucAlimonyChildSupportPayParamGrid(CDFEnum.AliVsCSReport.A_CS_PaySummary)
        Dim TradeOff As New ucAlimonyChildSupportTradeoffParamGrid
        Grid.RefreshControl()
        TradeOff.RefreshControl()
        ' Two OK answers are given, one for each refusal: the grid's and the trade-off's.
        Using Answers As New MessageAnswers(DialogResult.OK, DialogResult.OK)
            Click(Grid, "TSCalcSC")
            Click(TradeOff, "btnAutoCalcCS")
            Assert.Equal(2, Answers.Shown.Count)
        End Using
        ' Both failed auto-calculations must leave the blank case unchanged.
        Assert.False(Manager.IsDirty)
    End Sub

    <Fact>
    Public Sub ChildSupport_NoChildrenOrOverTheTable()
        Dim Manager As CaseManager = NewCase()
        Dim Warn As String = ""
        ' With no children in the case, child support cannot be worked out, and the exception text
        ' tells the user where to enter them.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() Manager.ChildSupportCalculatorBO.GetChildSupportAmount(CDFEnum.PaymentFrequency.Yearly, 0, CDFEnum.PartyType.Payor, Warn))
        Assert.Equal("Please enter number of children in Case Information.", ex.Message)
        Manager.NumChildrenBelow12 = 1
        ' 400000 a year is about 7692 a week. That is above the $3600 a week named in the warning.
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 400000, 0)
        ' Above that limit the amount comes back as 0, and the reason is written into the warning
        ' string.
        Assert.Equal(0, Manager.ChildSupportCalculatorBO.GetChildSupportAmount(CDFEnum.PaymentFrequency.Yearly, 0, CDFEnum.PartyType.Payor, Warn))
        Assert.Contains("$3600/week", Warn)
    End Sub
End Class
