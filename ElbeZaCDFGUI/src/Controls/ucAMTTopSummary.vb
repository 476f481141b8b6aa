' Shows a grid of summary data items with Description, Payor, Receiver and Notes columns, and a
' footer row of adjusted gross income totals. The constructor only builds an empty grid, so
' RefreshControl must run before anything appears. The first refresh fetches the data provider
' plugin, creates the binding source and the case manager, and reuses them on every later refresh.
' Each refresh rebinds the grid and rebuilds the footer summaries from scratch. The
' InitializeLayout handler picks which columns show and how they are formatted.
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.GUI.Win


Namespace Controls
Public Class ucAMTTopSummary
    Implements ICDFControl

    ''' <summary>
    ''' Stays Nothing until the first refresh, which is why RefreshSummaryGrid uses it to detect
    ''' first use.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager


#Region " Grid Varibles "
    ''' <summary>
    ''' Created in code rather than by the designer, and declared WithEvents so the InitializeLayout
    ''' handler below attaches to whichever grid is assigned.
    ''' </summary>
    Private WithEvents grdSummary_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents SummaryDataBinder_ As BindingSource
#End Region

#Region " Public Methods "


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call InitSummaryGrid()

    End Sub

    ''' <summary>
    ''' Binding must come first, because AddGridSummary reads band 0 and its columns, and those only
    ''' exist once the grid has a data source.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        Call RefreshSummaryGrid()
        Call AddGridSummary()
    End Sub

#End Region


#Region " Grid Init Functions "

    Private Sub InitSummaryGrid()

        ' If a grid is already held, it is removed first so a second call does not stack two
        ' fill-docked grids in the control.
        If Controls.Contains(grdSummary_) Then Controls.Remove(grdSummary_)

        grdSummary_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        modMain.InitGrid(grdSummary_)

        Controls.Add(grdSummary_)
        With grdSummary_
            .Dock = DockStyle.Fill
            ' Keeps the fill-docked grid at the front of the z-order, above any designer-placed
            ' children.
            .BringToFront()
        End With

    End Sub

    Private Sub RefreshSummaryGrid()
        ' The provider, binding source and case manager are created together on the first call
        ' only. Later calls skip this block and just rebind the view.
        If moDataProvider_ Is Nothing Then

            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")

            SummaryDataBinder_ = New BindingSource()

            CaseManager_ = moDataProvider_.CaseManager()

        End If

        ' The summary view is fetched again on every refresh, so the grid shows the case manager's
        ' current data.
        BindView(SummaryDataBinder_, CaseManager_.DataItemsObject.SummaryDataView())

        ' Setting the data source raises InitializeLayout, which applies the column layout below.
        grdSummary_.DataSource = SummaryDataBinder_

    End Sub

    Private Sub AddGridSummary()
        Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand = grdSummary_.DisplayLayout.Bands(0)

        ' Summaries are cleared first because every refresh adds them again, and otherwise the
        ' footer would repeat.
        If band.Summaries.Count > 0 Then
            band.Summaries.Clear()
        End If

        ' The footer caption is blanked and hidden, so the footer holds only the four summary
        ' cells.
        band.SummaryFooterCaption = ""

        With grdSummary_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            .SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.Bottom
        End With

        Call AGIGridSummary(band)
    End Sub

    Private Sub AGIGridSummary(ByVal band As Infragistics.Win.UltraWinGrid.UltraGridBand)
        Dim ItemCaption As Infragistics.Win.UltraWinGrid.SummarySettings
        Dim PayorSummary As Infragistics.Win.UltraWinGrid.SummarySettings
        Dim ReceiverSummary As Infragistics.Win.UltraWinGrid.SummarySettings
        Dim NotesSummary As Infragistics.Win.UltraWinGrid.SummarySettings

        ' The caption summary sits under the description column. Its DisplayFormat is fixed text,
        ' so that cell always reads as the row label whatever GridSummaryCaption computes.
        ItemCaption = band.Summaries.Add( _
          "AdjustedGICaption", _
          Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
          New GridSummaryCaption(), _
          band.Columns("DataItemDesc"), _
          Infragistics.Win.UltraWinGrid.SummaryPosition.Right, _
          band.Columns("DataItemDesc"))

        With ItemCaption
            .DisplayFormat = "Adjusted Gross Income: "

            .Appearance.ForeColor = Color.DarkBlue
            .Appearance.BackColor = Color.White
        End With

        ' The payor and receiver AGI are computed by FedSummary from each party, not by summing
        ' the grid's cells.
        PayorSummary = band.Summaries.Add( _
              "PayorAdjustedGrossIncome", _
              Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
              New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.AGI), _
              band.Columns("PayorValue"), _
              Infragistics.Win.UltraWinGrid.SummaryPosition.Right, _
              band.Columns("PayorValue"))

        With PayorSummary
            ' With this format, 12345 shows as "12,345" and -12345 shows as "(12,345)".
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        ReceiverSummary = band.Summaries.Add( _
              "ReceiverAdjustedGrossIncome", _
              Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
              New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.AGI), _
              band.Columns("ReceiverValue"), _
              Infragistics.Win.UltraWinGrid.SummaryPosition.Right, _
              band.Columns("ReceiverValue"))

        With ReceiverSummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With


        NotesSummary = band.Summaries.Add( _
                    "AdjustedGINotes", _
                    Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                    New GridSummaryCaption(), _
                    band.Columns("Notes"), _
                    Infragistics.Win.UltraWinGrid.SummaryPosition.Right, _
                    band.Columns("Notes"))

        With NotesSummary
            ' A single space leaves the Notes footer cell visually blank while still giving that
            ' column its styled footer cell.
            .DisplayFormat = Space(1)
            .Appearance.ForeColor = Color.DarkBlue
            .Appearance.BackColor = Color.White
        End With

    End Sub

    Private Sub grdSummary__InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdSummary_.InitializeLayout

        Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn
        ' Every column is hidden first, so only the four columns re-shown below are visible,
        ' whatever else the view holds.
        For Each col In e.Layout.Bands(0).Columns
            col.Hidden = True
        Next


        With e.Layout.Bands(0).Columns("DataItemDesc")
            .Header.Caption = "Description"
            .Header.VisiblePosition = 0
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            .Hidden = False
            .Width = 300
            .CellAppearance.ForeColorDisabled = Color.Black
            ' NoEdit keeps the description read-only, and ForeColorDisabled keeps its text black.
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        End With

        With e.Layout.Bands(0).Columns("PayorValue")
            .Header.Caption = "Payor"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0;(#,##0)"


            ' The mask accepts an optional minus sign and up to ten digits. The null prompt
            ' character keeps unfilled positions from showing placeholders.
            .MaskInput = "{LOC}-nnnnnnnnnn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = Microsoft.VisualBasic.ControlChars.NullChar

        End With


        With e.Layout.Bands(0).Columns("ReceiverValue")
            .Header.Caption = "Receiver"
            .Header.VisiblePosition = 2

            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0;(#,##0)"

            .MaskInput = "{LOC}-nnnnnnnnnn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = Microsoft.VisualBasic.ControlChars.NullChar
        End With

        ' No width is set here, so Notes keeps the grid's default width.
        With e.Layout.Bands(0).Columns("Notes")
            .Header.Caption = "Notes"
            .Header.VisiblePosition = 3

            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .CellAppearance.ForeColorDisabled = Color.Black
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit


        End With

    End Sub

#End Region

End Class
End Namespace
