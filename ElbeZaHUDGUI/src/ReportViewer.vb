' Shows a ledger report in an embedded report viewer control built when the form loads. The
' control renders a local rdlc file from the Reports folder next to the executable. The ledger's
' client table feeds the main report. A subreport event supplies the transactions table, fetched
' once and reused. A Disabled license status hides the print and export buttons.
Imports System.Data
Imports Microsoft.Reporting.WinForms
Imports ElbeZa.HUD.BO
Imports System.ComponentModel

Public Class ReportViewer

#Region "Variables Declaration"
    Private LedgerBO_ As Ledger 'HUD.Ledger
    Private TransactionsDetailsData As DataTable
    Public Enum LedgerReportName
        Summary = 1
    End Enum
    Private ReportToRun_ As LedgerReportName
    ''' <summary>
    ''' Read only in LoadReport, where Disabled turns off printing and exporting.
    ''' </summary>
    Private LedgerLicStatus_ As HUDKey.clsMain.HUDModStatus
#End Region

#Region "Constructors"
    Public Sub New(ByVal LedgerBO As ElbeZa.HUD.BO.Ledger, ByVal Report As LedgerReportName, ByVal LedgerLicStatus As HUDKey.clsMain.HUDModStatus)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        LedgerBO_ = LedgerBO
        ReportToRun_ = Report
        LedgerLicStatus_ = LedgerLicStatus
    End Sub
#End Region

#Region " Event Procedures"

    Private Sub ReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor

            LoadReport()

        Catch ex As Exception
            ' The exception is rethrown to the caller, while the Finally still restores the
            ' cursor.
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Helper Routines"
    Private Sub LoadReport()
        ' A new viewer is created on each load. Because the field is wired with Handles, assigning
        ' it also connects the Print handler.
        ReportViewer_ = New Microsoft.Reporting.WinForms.ReportViewer

        With Me.ReportViewer_
            .Dock = DockStyle.Fill
        End With
        Dim DSource As ReportDataSource
        Dim FileLocation As String

        ' Only Summary is handled, so any other value leaves the panel empty.
        Select Case ReportToRun_
            Case LedgerReportName.Summary
                'Set the report data sources and data.
                'Create the Report DataSource.
                'first parameter is taken from report(right click and select dataset you will find name there)
                DSource = New ReportDataSource("ElbeZa_HUD_Reports_LedgerClient", LedgerBO_.ClientDataTable)

                With Me.ReportViewer_
                    .ShowPrintButton = IIf(LedgerLicStatus_ = HUDKey.clsMain.HUDModStatus.Disabled, False, True)
                    .ShowExportButton = IIf(LedgerLicStatus_ = HUDKey.clsMain.HUDModStatus.Disabled, False, True)
                    .ProcessingMode = ProcessingMode.Local
                    FileLocation = Application.StartupPath
                    ' This guarantees exactly one separator. For example, a startup path of C:\App
                    ' becomes C:\App\Reports\LedgerSummary.rdlc.
                    If Not FileLocation.EndsWith("\") Then FileLocation = FileLocation & "\"
                    .LocalReport.ReportPath = FileLocation & "Reports\LedgerSummary.rdlc"
                    ' Registered before RefreshReport so the subreport finds its data on the first
                    ' render.
                    AddHandler ReportViewer_.LocalReport.SubreportProcessing, New SubreportProcessingEventHandler(AddressOf TransactionsSubreportProcessingEventHandler)
                    .LocalReport.DataSources.Add(DSource)

                    ' The viewer is placed in the panel before refreshing so it renders docked to
                    ' fill it.
                    pnlRV_.Controls.Add(Me.ReportViewer_)
                    .RefreshReport()

                End With
        End Select
    End Sub

    Public Sub TransactionsSubreportProcessingEventHandler(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)
        ' The subreport can be processed many times during one render. Caching the table means the
        ' transactions are fetched from the ledger only once.
        If TransactionsDetailsData Is Nothing Then
            TransactionsDetailsData = LedgerBO_.Transactions.DataTable
        End If
        ' The name must match the dataset declared in the subreport definition.
        e.DataSources.Add(New ReportDataSource("ElbeZa_HUD_Reports_LedgerTransactions", TransactionsDetailsData))
    End Sub

    Private Sub ReportViewer__Print(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer_.Print
    End Sub

#End Region

End Class
