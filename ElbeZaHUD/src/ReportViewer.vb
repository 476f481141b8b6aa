' Builds a report viewer control at run time and shows a local report inside a panel on this form.
' The constructor only stores the ledger object, the report to run and the license status. On Load
' the viewer is created and the ledger's client table is bound to the main report. Transaction
' rows are supplied on demand through the subreport event. When the license status is LOCK_DEMO,
' the print and export buttons are hidden.
Imports System.Windows.Forms

Imports ElbeZa.Ledger.BO
Imports HUDKey

Public Class ReportViewer
    Dim LedgerBO_ As ElbeZa.Ledger.BO.Ledger
    Dim TransactionsDetailsData As DataTable
    Dim ReportToRun_ As LedgerReportName
    Dim LedgerLicStatus_ As HUDKey.clsMain.HUDModStatus
    Public Enum LedgerReportName
        Summary = 1
    End Enum
    Public Sub New(ByVal LedgerBO As ElbeZa.Ledger.BO.Ledger, ByVal Report As LedgerReportName, ByVal LedgerLicStatus As HUDKey.clsMain.HUDModStatus)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LedgerBO_ = LedgerBO
        ReportToRun_ = Report
        LedgerLicStatus_ = LedgerLicStatus

    End Sub

    Private Sub ReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            LoadReport()
        Catch ex As Exception
            ' Rethrows the original exception unchanged. The Finally block still restores the
            ' cursor.
            Throw
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub LoadReport()
        Dim ds As Microsoft.Reporting.WinForms.ReportDataSource
        Dim sPath As String
        ' ReportViewer_ is a WithEvents field (see the Handles clause below), so assigning a new
        ' instance rewires its Print handler to that instance.
        ReportViewer_ = New Microsoft.Reporting.WinForms.ReportViewer

        With ReportViewer_
            .Dock = DockStyle.Fill
        End With

        ' Only Summary is handled. Any other value leaves the panel empty.
        Select Case ReportToRun_
            Case LedgerReportName.Summary
                'Fill the data
                ds = New Microsoft.Reporting.WinForms.ReportDataSource("ElbeZa_HUD_Reports_LedgerClient", LedgerBO_.Client.DataTable)

                With ReportViewer_
                    .ShowPrintButton = Not (LedgerLicStatus_ = HUDKey.clsMain.HUDModStatus.LOCK_DEMO)
                    .ShowExportButton = Not (LedgerLicStatus_ = HUDKey.clsMain.HUDModStatus.LOCK_DEMO)
                    .ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local

                    sPath = Application.StartupPath
                    If Not sPath.EndsWith("\") Then
                        sPath = sPath + "\"
                    End If

                    .LocalReport.ReportPath = sPath + "Reports\LedgerSummary.rdlc"


                    AddHandler ReportViewer_.LocalReport.SubreportProcessing, AddressOf TransactionsSubreportProcessingEventHandler
                    ' The data source name must match the dataset name inside LedgerSummary.rdlc,
                    ' or the report fails to find its data.
                    .LocalReport.DataSources.Add(ds)

                    pnlRV_.Controls.Add(ReportViewer_)
                    .RefreshReport()
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Runs once for each subreport instance while the report renders. The transactions table is
    ''' fetched on the first call and reused on every later call.
    ''' </summary>
    Sub TransactionsSubreportProcessingEventHandler(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        If TransactionsDetailsData Is Nothing Then
            TransactionsDetailsData = LedgerBO_.Transactions.DataTable
        End If
        e.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ElbeZa_HUD_Reports_LedgerTransactions", TransactionsDetailsData))
    End Sub

    Private Sub ReportViewer__Print(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer_.Print

    End Sub
End Class
