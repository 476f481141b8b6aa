' Shows a read-only grid of state tax figures for a payor and a receiver, with a fixed footer of
' computed totals beneath it. The constructor only builds an empty grid. RefreshControl must then
' be called: it first fetches the data provider and case manager and binds the summary view, and
' only then rebuilds the footer. That order matters because the footer summaries look up columns
' that exist only after binding, and they wrap the payor and receiver taken from the cached case
' manager. Six helpers each add one footer row, placing a caption, two computed values and a blank
' notes cell under the four columns the layout handler shows.
Option Strict On
Imports ElbeZa.Registrar
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.Constants
Imports ElbeZa.CDF.BO
Imports ElbeZa.Utility
Imports System.Math
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Namespace Controls
''' <summary>
''' RefreshControl, exposed through ICDFControl, is the only path that loads data; construction
''' alone fetches nothing.
''' </summary>
Public Class ucStateSummary
  Inherits UserControl
  Implements ICDFControl

  ''' <summary>
  ''' Fetched lazily on the first refresh and kept for the life of the control.
  ''' </summary>
  Private moDataProvider_ As IDataProvider
  ''' <summary>
  ''' Captured once together with the provider, so later refreshes keep using this same case
  ''' manager; every StateSummary is built from its Payor and Receiver.
  ''' </summary>
  Private CaseManager_ As BO.CaseManager

  ''' <summary>
  ''' WithEvents lets the Handles clause on the layout handler follow whichever grid instance is
  ''' currently assigned, including one created by a later InitSummaryGrid.
  ''' </summary>
  Private WithEvents grdSummary_ As UltraGrid
  ''' <summary>
  ''' Created on the first refresh and reused; the grid's DataSource is pointed at it on every
  ''' refresh.
  ''' </summary>
  Private WithEvents SummaryDataBinder_ As BindingSource

  Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

    InitSummaryGrid()

  End Sub

  ''' <summary>
  ''' Binding comes first because AddGridSummary looks up band columns by key and reads
  ''' CaseManager_, and neither is available before RefreshSummaryGrid has run.
  ''' </summary>
  Public Sub RefreshControl() Implements ICDFControl.RefreshControl
    RefreshSummaryGrid()
    ' Rebuilds the footer on every call, so the StateSummary objects are recreated against the
    ' current payor and receiver.
    AddGridSummary()
  End Sub


  ''' <summary>
  ''' On the first call grdSummary_ is Nothing, so the Contains check fails and nothing is removed.
  ''' On any later call the old grid is detached before a fresh one replaces it.
  ''' </summary>
  Private Sub InitSummaryGrid()
    If Controls.Contains(grdSummary_) Then
      Controls.Remove(grdSummary_)
    End If

    ' Assigning the WithEvents field rewires InitializeLayout to this new instance.
    grdSummary_ = New UltraGrid
    InitGrid(grdSummary_)
    Me.Controls.Add(grdSummary_)
    With grdSummary_
      .Dock = DockStyle.Fill
      ' Docking with Fill and moving to the front of the z-order makes the grid take whatever
      ' space other docked controls on the user control leave free.
      .BringToFront()
    End With
  End Sub

  ''' <summary>
  ''' Assumes band 0 already has DataItemDesc, PayorValue, ReceiverValue and Notes columns, which is
  ''' only true once the grid has been bound.
  ''' </summary>
  Private Sub AddGridSummary()
    Dim band As UltraGridBand = grdSummary_.DisplayLayout.Bands(0)
    With band
      ' Clearing first keeps repeated refreshes from stacking a second set of footer rows onto the
      ' old ones.
      If .Summaries.Count > 0 Then
        .Summaries.Clear()
      End If

      ' The caption area stays visible but has no text of its own; the per-row captions come from
      ' the DataItemDesc summaries.
      .SummaryFooterCaption = ""
    End With

    With grdSummary_.DisplayLayout.Override
      .SummaryFooterCaptionVisible = DefaultableBoolean.True
      ' BottomFixed pins the footer at the bottom of the grid area instead of letting it scroll
      ' away with the rows.
      .SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
    End With

    ' Summaries placed under the same column stack in the order they are added, so the call order
    ' here is the row order of the footer. Each helper adds exactly one summary to each of the
    ' four columns, which keeps caption, payor, receiver and notes on the same row. Adding an
    ' extra summary to a single column would push that column's later rows out of line.
    AddStandardDeductionSummary(band)
    AddStateExemptionSummary(band)
    AddAdditionalStandardDeductionSummary(band)
    AddTaxableIncomeSummary(band)
    AddTaxCreditGridSummary(band)
    AddStateTaxSummary(band)
  End Sub

  ''' <summary>
  ''' Footer row for standard deductions. The other five helpers follow the same four-summary
  ''' pattern and differ only in keys, caption text and StateSummaryType.
  ''' </summary>
  Private Sub AddStandardDeductionSummary(ByVal band As UltraGridBand)
    Dim spReceiver, spPayor As Infragistics.Win.UltraWinGrid.SummarySettings

    ' GridSummaryCaption is passed as the custom calculator. Because DisplayFormat has no {0}
    ' placeholder, the cell shows the literal caption text.
    With band.Summaries.Add("StandardDedCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                   New GridSummaryCaption, band.Columns("DataItemDesc"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
      .DisplayFormat = "State Deductions: "
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
    ' StateSummary receives the party and the kind of figure, and the grid asks it for the value
    ' shown under the Payor column.
    spPayor = band.Summaries.Add("PayorStandardDed", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                      New StateSummary(CaseManager_.Payor, StateSummary.StateSummaryType.StandardDeduction), band.Columns("PayorValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
    With spPayor
      ' Uses thousands separators, no decimals and parentheses for negatives: 2500 shows as 2,500
      ' and -2500 as (2,500).
      .DisplayFormat = "{0:#,##0;(#,##0)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With

    spReceiver = band.Summaries.Add("ReceiverStandardDed", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                          New StateSummary(CaseManager_.Receiver, StateSummary.StateSummaryType.StandardDeduction), band.Columns("ReceiverValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
    With spReceiver
      .DisplayFormat = "{0:#,##0;(#,##0)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With

    ' Filler that gives the Notes column a cell on this row, with the same white background and
    ' dark-blue text as the caption.
    With band.Summaries.Add("StandardDedNotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                   New GridSummaryCaption, band.Columns("Notes"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
      ' A single space makes the cell render blank while still taking the row's appearance.
      .DisplayFormat = Space(1)
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
  End Sub

  ''' <summary>
  ''' Same layout as the standard deduction row, using StateExemptions for both parties.
  ''' </summary>
  Private Sub AddStateExemptionSummary(ByVal band As UltraGridBand)
    Dim spReceiver, spPayor As Infragistics.Win.UltraWinGrid.SummarySettings

    With band.Summaries.Add("StateExemptionCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                   New GridSummaryCaption, band.Columns("DataItemDesc"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
      .DisplayFormat = "State Exemptions: "
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With

    spPayor = band.Summaries.Add("PayorStateExemption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                               New StateSummary(CaseManager_.Payor, StateSummary.StateSummaryType.StateExemptions), band.Columns("PayorValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
    With spPayor
      .DisplayFormat = "{0:#,##0;(#,##0)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With


      spReceiver = band.Summaries.Add("ReceiverStateExemption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                   New StateSummary(CaseManager_.Receiver, StateSummary.StateSummaryType.StateExemptions), band.Columns("ReceiverValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
      With spReceiver
        .DisplayFormat = "{0:#,##0;(#,##0)}"
        .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
      End With

    With band.Summaries.Add("StateExemptionNotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                   New GridSummaryCaption, band.Columns("Notes"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
      .DisplayFormat = Space(1)
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
  End Sub

  ''' <summary>
  ''' Same layout, using AdjustmentsDeductions for both parties.
  ''' </summary>
  Private Sub AddAdditionalStandardDeductionSummary(ByVal band As UltraGridBand)
    Dim spReceiver, spPayor As Infragistics.Win.UltraWinGrid.SummarySettings

    With band.Summaries.Add("AddStandardDedCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                 New GridSummaryCaption, band.Columns("DataItemDesc"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
      .DisplayFormat = "Additional State Standard Deductions/Reductions: "
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
    spPayor = band.Summaries.Add("PayorAddStandardDed", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                             New StateSummary(CaseManager_.Payor, StateSummary.StateSummaryType.AdjustmentsDeductions), band.Columns("PayorValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
      With spPayor
        .DisplayFormat = "{0:#,##0;(#,##0)}"
        .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
      End With

      spReceiver = band.Summaries.Add("ReceiverAddStandardDed", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                    New StateSummary(CaseManager_.Receiver, StateSummary.StateSummaryType.AdjustmentsDeductions), band.Columns("ReceiverValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
      With spReceiver
        .DisplayFormat = "{0:#,##0;(#,##0)}"
        .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
      End With

    With band.Summaries.Add("AddStandardDedNotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                   New GridSummaryCaption, band.Columns("Notes"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
      .DisplayFormat = Space(1)
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
  End Sub

  ''' <summary>
  ''' Same layout, using TaxableIncome for both parties.
  ''' </summary>
  Private Sub AddTaxableIncomeSummary(ByVal band As UltraGridBand)
    Dim spReceiver, spPayor As Infragistics.Win.UltraWinGrid.SummarySettings
    With band.Summaries.Add("TaxableIncomeCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                   New GridSummaryCaption, band.Columns("DataItemDesc"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
      .DisplayFormat = "State Taxable Income: "
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
    spPayor = band.Summaries.Add("PayorTaxableIncome", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                             New StateSummary(CaseManager_.Payor, StateSummary.StateSummaryType.TaxableIncome), band.Columns("PayorValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
    With spPayor
      .DisplayFormat = "{0:#,##0;(#,##0)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With

    spReceiver = band.Summaries.Add("ReceiverTaxableIncome", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                    New StateSummary(CaseManager_.Receiver, StateSummary.StateSummaryType.TaxableIncome), band.Columns("ReceiverValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
    With spReceiver
      .DisplayFormat = "{0:#,##0;(#,##0)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With

    With band.Summaries.Add("TaxableIncomeNotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                   New GridSummaryCaption, band.Columns("Notes"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
      .DisplayFormat = Space(1)
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
  End Sub

  ''' <summary>
  ''' Same layout, using TaxCredits for both parties.
  ''' </summary>
  Private Sub AddTaxCreditGridSummary(ByVal band As UltraGridBand)
    Dim spReceiver, spPayor As Infragistics.Win.UltraWinGrid.SummarySettings
    With band.Summaries.Add("TaxCreditCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                   New GridSummaryCaption, band.Columns("DataItemDesc"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
      .DisplayFormat = "Total Tax Credit: "
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
    spPayor = band.Summaries.Add("PayorTaxCredit", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                        New StateSummary(CaseManager_.Payor, StateSummary.StateSummaryType.TaxCredits), band.Columns("PayorValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
    With spPayor
      .DisplayFormat = "{0:#,##0;(#,##0)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With

    spReceiver = band.Summaries.Add("ReceiverTaxCredit", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                   New StateSummary(CaseManager_.Receiver, StateSummary.StateSummaryType.TaxCredits), band.Columns("ReceiverValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
    With spReceiver
      .DisplayFormat = "{0:#,##0;(#,##0)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With

    With band.Summaries.Add("TaxCreditNotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                   New GridSummaryCaption, band.Columns("Notes"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
      .DisplayFormat = Space(1)
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
  End Sub

  ''' <summary>
  ''' Same layout, using StateTax. Because it is added last, it becomes the bottom footer row.
  ''' </summary>
  Private Sub AddStateTaxSummary(ByVal band As UltraGridBand)
    Dim spReceiver, spPayor As Infragistics.Win.UltraWinGrid.SummarySettings
    With band.Summaries.Add("StateTaxCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                   New GridSummaryCaption, band.Columns("DataItemDesc"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
      .DisplayFormat = "State Tax: "
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
    spPayor = band.Summaries.Add("PayorStateTax", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                        New StateSummary(CaseManager_.Payor, StateSummary.StateSummaryType.StateTax), band.Columns("PayorValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
    With spPayor
      .DisplayFormat = "{0:#,##0;(#,##0)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With

    spReceiver = band.Summaries.Add("ReceiverStateTax", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                   New StateSummary(CaseManager_.Receiver, StateSummary.StateSummaryType.StateTax), band.Columns("ReceiverValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
    With spReceiver
      .DisplayFormat = "{0:#,##0;(#,##0)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With

    With band.Summaries.Add("StateTaxNotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                                  New GridSummaryCaption, band.Columns("Notes"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
      .DisplayFormat = Space(1)
      With .Appearance
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With
  End Sub

  Private Sub RefreshSummaryGrid()
    ' One-time setup: the provider, binder and case manager are obtained together on the first
    ' refresh and reused afterwards.
    If moDataProvider_ Is Nothing Then
      ' The plugin is looked up by type name and cast with CType, so a plugin that does not
      ' implement IDataProvider raises InvalidCastException here.
      moDataProvider_ = CType(Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
      Me.SummaryDataBinder_ = New BindingSource()
      CaseManager_ = moDataProvider_.CaseManager
    End If

    ' The view comes from the cached case manager, so CaseManager_ must already be set when this
    ' line runs.
    BindView(Me.SummaryDataBinder_, CaseManager_.DataItemsObject.SummaryDataView)
    ' Assigning DataSource makes the grid raise InitializeLayout, which configures the columns
    ' that AddGridSummary then refers to.
    grdSummary_.DataSource = Me.SummaryDataBinder_
  End Sub

#Region "Event Handlers"
  ''' <summary>
  ''' Runs whenever the grid lays out a new data source. It shows four columns of band 0 and hides
  ''' everything else.
  ''' </summary>
  Private Sub grdSummary__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdSummary_.InitializeLayout
    ' Because every column is hidden first, any extra field in the summary view stays out of sight
    ' unless it is unhidden below.
    For Each column As UltraGridColumn In e.Layout.Bands(0).Columns
      column.Hidden = True
    Next
    'Data Item Description Column
    With e.Layout.Bands(0).Columns("DataItemDesc")
      .Header.Caption = "Description"
      ' VisiblePosition values 0 to 3 fix the left-to-right order Description, Payor, Receiver,
      ' Notes, which matches the footer columns used in AddGridSummary.
      .Header.VisiblePosition = 0
      .Header.Appearance.FontData.Bold = DefaultableBoolean.True
      .Hidden = False
      .Width = 300
      .CellAppearance.ForeColorDisabled = Color.Black
      ' NoEdit keeps the description read-only, and ForeColorDisabled keeps its text black rather
      ' than greyed.
      .CellActivation = Activation.NoEdit
    End With

    'Payor Value Column
    With e.Layout.Bands(0).Columns("PayorValue")
      .Header.Caption = "Payor"
      .Header.VisiblePosition = 1
      .Header.Appearance.FontData.Bold = DefaultableBoolean.True
      .Hidden = False
      .Width = 100
      .CellAppearance.TextHAlign = HAlign.Right
      ' Same number pattern as the footer values, so -1200 displays as (1,200).
      .Format = "#,##0;(#,##0)"
      ' Edit mask for the value cell: {LOC} takes separators from the current locale, a leading
      ' sign is allowed, and there are up to ten digit positions.
      .MaskInput = "{LOC}-nnnnnnnnnn"
      .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
      .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
      ' A null prompt character leaves unfilled mask positions blank instead of showing
      ' placeholder characters.
      .PromptChar = ControlChars.NullChar
    End With

    'Receiver Value Column
    With e.Layout.Bands(0).Columns("ReceiverValue")
      .Header.Caption = "Receiver"
      .Header.VisiblePosition = 2
      .Header.Appearance.FontData.Bold = DefaultableBoolean.True
      .Hidden = False
      .Width = 100
      .CellAppearance.TextHAlign = HAlign.Right
      .Format = "#,##0;(#,##0)"
      .MaskInput = "{LOC}-nnnnnnnnnn"
      .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
      .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
      .PromptChar = ControlChars.NullChar
    End With

    'Notes Column
    With e.Layout.Bands(0).Columns("Notes")
      .Header.Caption = "Notes"
      .Header.VisiblePosition = 3
      .Header.Appearance.FontData.Bold = DefaultableBoolean.True
      .Hidden = False
      ' Notes behaves like the description column: it is read-only and its text stays black.
      .CellAppearance.ForeColorDisabled = Color.Black
      .CellActivation = Activation.NoEdit
    End With
  End Sub
#End Region
End Class
End Namespace
