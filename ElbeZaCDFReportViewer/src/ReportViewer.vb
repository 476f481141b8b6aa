Imports System.IO
Imports System.Security
Imports System.Text
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.[Enum]

''' <summary>
''' The CDF report control. Each Load method takes the tables of its 001 report object and shows them
''' as one report of the reporting control (a title, then a table per data table), which prints it
''' through a preview and exports its pages.
''' </summary>
Public Class ReportViewer
    Inherits UserControl

#Region " Fields "
    ''' <summary>
    ''' The Microsoft reporting control fills this control, and ShowReport feeds it a freshly
    ''' written local report definition on each call.
    ''' </summary>
    Private viewer_ As New Microsoft.Reporting.WinForms.ReportViewer
    ''' <summary>
    ''' Each instance gets its own temporary definition file, named with a new Guid, and every
    ''' ShowReport call on that instance overwrites it.
    ''' </summary>
    Private reportFile_ As String = Path.Combine(Path.GetTempPath(), "ElbeZaCDF-" & Guid.NewGuid.ToString & ".rdlc")
#End Region

    Public Sub New()
        viewer_.Dock = DockStyle.Fill
        Controls.Add(viewer_)
    End Sub

    ''' <summary>
    ''' The data provider plugin is looked up again on every access, so each use in a method
    ''' resolves the case manager anew.
    ''' </summary>
    Private ReadOnly Property CaseManager_() As CaseManager
        Get
            Return CType(Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), Data.IDataProvider).CaseManager
        End Get
    End Property

    ''' <summary>
    ''' The viewer stays hidden until the next ShowReport makes it visible again.
    ''' </summary>
    Public Sub ClearReport()
        viewer_.LocalReport.DataSources.Clear()
        viewer_.Visible = False
    End Sub

    Public Sub LoadTaxAnalysisSummaryReport()
        With CaseManager_.TaxAnalysisReportBO
            ShowReport("Tax Analysis", .GetHeaderData, .GetIncomeSummaryData, .GetFedAdjustmentSummaryData, .GetFedItemDedSummaryData, _
                       .GetFedTaxCreditSummaryData, .GetFederalTaxSummary, .GetStateTaxSummary, .GetTaxSummary, .GetChartDetailData)
        End With
    End Sub

    ''' <summary>
    ''' The five-case scenarios (report 2: alimony and child support, 3: receiver's budget). The
    ''' scenarios write into data items 45 and 60; the case gets its values and dirty flag back.
    ''' </summary>
    Public Sub AlimonyChildPayCaseReport(ByVal ChildSupport As AliCSPaymentReport.PaymentCase, ByVal Alimony As AliCSPaymentReport.PaymentCase, ByVal ReportID As CDFEnum.AliVsCSReport)
        ' The alimony and child-support caption is the default. Only the receiver-based scenario
        ' report switches to the receiver caption.
        Dim Caption As String = CDFEnum.AlimonyChildSupportPaymentReportCaption
        If ReportID = CDFEnum.AliVsCSReport.AlimonyReceiverBasedPaymentScenarios Then Caption = CDFEnum.ReceiverAlimonyReportCaption
        ' The two data items and the dirty flag are captured before LoadData, because the
        ' scenarios write into those items.
        Dim Kept As List(Of Object()) = KeepScenarioItems()
        Dim Dirty As Boolean = CaseManager_.IsDirty
        Try
            With CaseManager_.AliCSPayemtReportBO
                .LoadData(ChildSupport, Alimony, ReportID)
                ShowReport(Caption, .GetHeaderData(Caption), .GetMainSummaryData, .GetFedStateTaxSummaryData, .GetChartDetailData)
            End With
        Finally
            ' Restoring in Finally puts the kept values back even when LoadData or ShowReport
            ' throws.
            RestoreScenarioItems(Kept)
            ' The flag is set after the values are written back, so the case ends with its earlier
            ' dirty state whatever those writes did.
            CaseManager_.MarkDirty = Dirty
        End Try
    End Sub

    ''' <summary>
    ''' The trade-off table over the steps from the alimony From to To amount; data items 45 and 60
    ''' get their values back, the case its dirty flag.
    ''' </summary>
    Public Sub AliCSTradeoffReport(ByVal ChildSupport As AliCSTradeoffReport.UserCase, ByVal Alimony As AliCSTradeoffReport.UserCase, ByVal Steps As Integer, _
                                   ByVal FixedChildSupport As Boolean, ByVal AliFromAmt As Double, ByVal AliToAmt As Double)
        Dim Kept As List(Of Object()) = KeepScenarioItems()
        Dim Dirty As Boolean = CaseManager_.IsDirty
        Try
            With CaseManager_.AliCSTradeoffReportBO
                .LoadData(ChildSupport, Alimony, Steps, FixedChildSupport, AliFromAmt, AliToAmt)
                ShowReport("Alimony & Child Support Trade-off", .GetHeaderData, .GetDetailData)
            End With
        Finally
            RestoreScenarioItems(Kept)
            CaseManager_.MarkDirty = Dirty
        End Try
    End Sub

    Public Sub LoadAssetsLiabilitiesReport()
        With CaseManager_.AssetLiabReportBO
            ShowReport("Assets & Liabilities", .AssetLiabilityReportHeaderData, .AssetLiabilityReportDetailData)
        End With
    End Sub

    Public Sub LoadLSPrintStatReport(ByVal AccountNameID As Guid, ByVal StatementID As Guid, ByVal AccountName As String, ByVal AccountType As String)
        With CaseManager_.LifeStyleAnalyzerBO
            ShowReport("Statement: " & AccountName, .GetLSAPrintStatSummaryData(AccountNameID, StatementID), .GetLSAPrintStatDetailData(AccountNameID, StatementID))
        End With
    End Sub

    Public Sub LoadLSAnalysisReport(ByVal FromDate As Date, ByVal ToDate As Date)
        ShowReport("Life Style Analysis " & FromDate.ToShortDateString & " - " & ToDate.ToShortDateString, _
                   CaseManager_.LifeStyleAnalyzerBO.GetLSASummaryData(FromDate, ToDate))
    End Sub

#Region " Helpers "
    ''' <summary>
    ''' Each entry holds the row itself and its two values, so RestoreScenarioItems can write them
    ''' back to the same row.
    ''' </summary>
    Private Function KeepScenarioItems() As List(Of Object())
        Dim Kept As New List(Of Object())
        ' The filter is built from the enum's integer values, giving a filter of the form
        ' "DataItemID IN (x,y)". Only rows with those two IDs are kept.
        For Each Row As DataRow In CaseManager_.DataItemsObject.DataTable.Select("DataItemID IN (" & CInt(DataItems.DataItem.AlimonyPaidPriorMarriage) & "," & CInt(DataItems.DataItem.NonTaxableIncome) & ")")
            Kept.Add(New Object() {Row, Row("PayorValue"), Row("ReceiverValue")})
        Next
        Return Kept
    End Function

    Private Sub RestoreScenarioItems(ByVal Kept As List(Of Object()))
        For Each Item As Object() In Kept
            CType(Item(0), DataRow)("PayorValue") = Item(1)
            CType(Item(0), DataRow)("ReceiverValue") = Item(2)
        Next
    End Sub

    ''' <summary>
    ''' Writes a report definition with the title and one table (header row of column names, a row
    ''' per data row) for each table that is there, and shows it.
    ''' </summary>
    Private Sub ShowReport(ByVal Title As String, ByVal ParamArray Tables() As DataTable)
        ' Clearing first lets data source names restart at T0, so they match the DataSet names
        ' written below.
        viewer_.LocalReport.DataSources.Clear()
        Dim Body As New StringBuilder, DataSets As New StringBuilder
        ' The title box is 0.35in high, so the first table starts at 0.45in, leaving a 0.1in gap.
        Dim Top As Double = 0.45
        Body.Append(TextBox("Title", Title, 0, 0, 7.5, 0.35, "<FontSize>14pt</FontSize><FontWeight>Bold</FontWeight>"))
        For Each Table As DataTable In Tables
            ' A missing table or one with no columns is skipped entirely: it gets no data source,
            ' no DataSet and no layout space.
            If Table Is Nothing OrElse Table.Columns.Count = 0 Then Continue For
            ' The name comes from the count of data sources already added, so names stay
            ' consecutive after a skipped table. For example, skipping the second of three tables
            ' gives T0 and T1.
            Dim Name As String = "T" & viewer_.LocalReport.DataSources.Count
            viewer_.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(Name, Table))
            ' The 7.5in body width is shared equally, so three columns get 2.5in each.
            Dim Width As Double = 7.5 / Table.Columns.Count
            Dim Columns As New StringBuilder, Header As New StringBuilder, Detail As New StringBuilder, Fields As New StringBuilder
            For i As Integer = 0 To Table.Columns.Count - 1
                Dim Col As DataColumn = Table.Columns(i)
                ' Fields are named by position (F0, F1, …), so the detail expressions never
                ' contain raw column names.
                Fields.AppendFormat("<Field Name=""F{0}""><DataField>{1}</DataField></Field>", i, SecurityElement.Escape(Col.ColumnName))
                ' Invariant culture keeps the decimal point a period, for example 2.5 rather than
                ' 2,5, so the XML stays valid in any locale.
                Columns.AppendFormat("<TableColumn><Width>{0}in</Width></TableColumn>", Width.ToString(Globalization.CultureInfo.InvariantCulture))
                ' Only Double, Decimal and Single count as numeric. Integer columns stay
                ' left-aligned and unformatted.
                Dim Numeric As Boolean = Col.DataType Is GetType(Double) OrElse Col.DataType Is GetType(Decimal) OrElse Col.DataType Is GetType(Single)
                Header.Append(Cell(Name & "H" & i, Col.ColumnName, "<FontWeight>Bold</FontWeight>" & If(Numeric, "<TextAlign>Right</TextAlign>", "")))
                ' The format groups thousands and keeps up to two decimals, so 1234.5 shows as
                ' 1,234.5.
                Detail.Append(Cell(Name & "D" & i, "=Fields!F" & i & ".Value", If(Numeric, "<Format>#,##0.##</Format><TextAlign>Right</TextAlign>", "")))
            Next
            DataSets.AppendFormat("<DataSet Name=""{0}""><Fields>{1}</Fields></DataSet>", Name, Fields)
            Body.AppendFormat("<Table Name=""{0}""><DataSetName>{0}</DataSetName><Top>{1}in</Top><Left>0in</Left><Width>7.5in</Width><Height>0.5in</Height>" & _
                              "<TableColumns>{2}</TableColumns><Header><TableRows><TableRow><Height>0.25in</Height><TableCells>{3}</TableCells></TableRow></TableRows></Header>" & _
                              "<Details><TableRows><TableRow><Height>0.22in</Height><TableCells>{4}</TableCells></TableRow></TableRows></Details></Table>", _
                              Name, Top.ToString(Globalization.CultureInfo.InvariantCulture), Columns, Header, Detail)
            ' Each table is 0.5in high plus a 0.2in gap, so a second table starts at 1.15in.
            Top += 0.7
        Next
        ' The final Top becomes the body height. With every table skipped, the body is 0.45in and
        ' holds only the title.
        File.WriteAllText(reportFile_, "<?xml version=""1.0"" encoding=""utf-8""?><Report xmlns=""http://schemas.microsoft.com/sqlserver/reporting/2005/01/reportdefinition"">" & _
                          "<DataSets>" & DataSets.ToString & "</DataSets><Body><ReportItems>" & Body.ToString & "</ReportItems><Height>" & _
                          Top.ToString(Globalization.CultureInfo.InvariantCulture) & "in</Height></Body><Width>7.5in</Width><PageWidth>8.5in</PageWidth><PageHeight>11in</PageHeight>" & _
                          "<LeftMargin>0.5in</LeftMargin><TopMargin>0.5in</TopMargin><BottomMargin>0.5in</BottomMargin></Report>")
        ' The viewer reads the definition from this path, so the file must be written before the
        ' report is refreshed.
        viewer_.LocalReport.ReportPath = reportFile_
        viewer_.Visible = True
        viewer_.RefreshReport()
    End Sub

    Private Shared Function Cell(ByVal Name As String, ByVal Value As String, ByVal Style As String) As String
        ' Position and size are all zero here, leaving the cell's layout to its table row and
        ' column.
        Return "<TableCell><ReportItems>" & TextBox(Name, Value, 0, 0, 0, 0, Style) & "</ReportItems></TableCell>"
    End Function

    Private Shared Function TextBox(ByVal Name As String, ByVal Value As String, ByVal Left As Double, ByVal Top As Double, ByVal Width As Double, ByVal Height As Double, ByVal Style As String) As String
        Dim Inv As IFormatProvider = Globalization.CultureInfo.InvariantCulture
        ' Escape turns characters such as & in a value into entities, so the title "Assets &
        ' Liabilities" stays well-formed XML. Detail expressions like =Fields!F0.Value pass
        ' through unchanged.
        Return String.Format(Inv, "<Textbox Name=""{0}""><Top>{1}in</Top><Left>{2}in</Left><Width>{3}in</Width><Height>{4}in</Height><Value>{5}</Value><Style>{6}</Style></Textbox>", _
                             Name, Top, Left, Width, Height, SecurityElement.Escape(Value), Style)
    End Function
#End Region

End Class
