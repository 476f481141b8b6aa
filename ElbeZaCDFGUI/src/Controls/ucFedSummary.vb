' Shows a federal tax summary for the payor and the receiver in a grid whose fixed footer carries
' the computed figures. The constructor only builds and docks an empty grid. RefreshControl then
' looks up the data provider on its first call, binds the case manager's summary view, and
' rebuilds the footer. Binding has to come first, because the footer code reads the bound band's
' columns and the case manager captured during binding. When the grid lays out the bound data,
' InitializeLayout hides every column and shows only the description, payor, receiver and notes
' columns in that order, and the footer is built from twelve sections that each pair a caption
' with a payor figure, a receiver figure and a blank notes cell.
Imports ElbeZa.CDF.Enum.CDFEnum
Imports ElbeZa.Utility
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared

Namespace Controls
''' <summary>
''' Implements ICDFControl through RefreshControl, so the hosting code decides when the grid is
''' filled; nothing is bound and no summaries exist until that first call.
''' </summary>
Public Class ucFedSummary
    Implements ICDFControl

    ''' <summary>
    ''' Looked up from the registrar on the first refresh and kept afterwards. Being Nothing is also
    ''' the test RefreshSummaryGrid uses to decide whether its one-time setup still has to run.
    ''' </summary>
    Private moDataProvider_ As Data.IDataProvider
    ''' <summary>
    ''' Taken from the data provider on the first refresh. Every footer calculator is built from its
    ''' Payor or Receiver, so AddGridSummary must not run before RefreshSummaryGrid has set this
    ''' field.
    ''' </summary>
    Private CaseManager_ As BO.CaseManager
    
#Region "Objects"

    ''' <summary>
    ''' Built in code rather than by the designer. Because the field is WithEvents, each new grid
    ''' assigned to it is hooked to grdSummary__InitializeLayout automatically, and the previous
    ''' grid is unhooked.
    ''' </summary>
    Private WithEvents grdSummary_ As UltraWinGrid.UltraGrid
    ''' <summary>
    ''' Created once together with the data provider and reused on every later refresh. BindView
    ''' points it at the current summary view. It stays Nothing until the first refresh.
    ''' </summary>
    Private WithEvents SummaryDataBinder_ As BindingSource

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Leaves the grid empty: no data source is set and no summaries are added until RefreshControl
    ''' runs.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent, so the grid is added to a control collection the
        ' designer code has already filled, and it ends up docked in front of anything placed
        ' there.
        InitSummaryGrid()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Rebinds the data and then rebuilds every footer summary. It can be called repeatedly,
    ''' because the footer is cleared before each rebuild.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        ' Binding must come first. On the first call it creates the data provider and the case
        ' manager, and it gives band 0 the columns that every summary is attached to.
        RefreshSummaryGrid()
        ' Runs after binding, so each calculator is built from the payor and receiver of the case
        ' manager that was just captured.
        AddGridSummary()

    End Sub

    ''' <summary>
    ''' Replaces any existing grid with a fresh one, so calling this again leaves exactly one grid
    ''' in the control instead of stacking several.
    ''' </summary>
    Private Sub InitSummaryGrid()

        ' Removing the old grid first keeps a stale grid from lingering behind the new one in the
        ' control collection.
        If Me.Controls.Contains(grdSummary_) Then
            Me.Controls.Remove(grdSummary_)
        End If

        ' Assigning through the WithEvents field moves the InitializeLayout handler from the old
        ' grid to this one.
        grdSummary_ = New UltraWinGrid.UltraGrid
        ' Shared grid setup is applied first. The Dock and z-order set below are assigned after
        ' it, so they take precedence over anything it sets for those two properties.
        InitGrid(grdSummary_)
        Me.Controls.Add(grdSummary_)
        With grdSummary_
            ' Docking is laid out from the back of the z-order to the front. Bringing the
            ' fill-docked grid to the front therefore lets it take only the space left over by any
            ' other docked controls.
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the footer from scratch: the old summaries are cleared, the footer display options
    ''' are set, and then twelve sections of four summaries each are added in the order of the calls
    ''' below.
    ''' </summary>
    Private Sub AddGridSummary()

        ' Only band 0 receives summaries. Its collection is cleared before the rebuild because
        ' every section re-adds the same fixed keys on each refresh. Without the clear, a second
        ' refresh would try to add all 48 keys a second time.
        Dim band As UltraWinGrid.UltraGridBand = grdSummary_.DisplayLayout.Bands(0)

        ' Remove all the summaries.
        If band.Summaries.Count > 0 Then band.Summaries.Clear()

        ' The footer caption row is shown but given no text, which leaves the caption summaries in
        ' the description column as the only labels.
        band.SummaryFooterCaption = ""
        With grdSummary_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = DefaultableBoolean.True
            ' BottomFixed pins the summary rows below the data rows instead of letting them scroll
            ' away with the data.
            .SummaryDisplayArea = UltraWinGrid.SummaryDisplayAreas.BottomFixed
        End With

        ' Add standard deduction summaries.
        AddStandardDeductionSummary(band)
        ' Each section adds its summaries to the description, payor, receiver and notes columns in
        ' that same order. This keeps the nth summary of every column in the same section, so
        ' reordering these calls moves whole sections together.
        AddAdditionalStandardDeductionSummary(band)
        ' Standard, additional and total standard deductions all use FedSummary. Only the
        ' FedSummaryType argument tells these three sections apart.
        AddTotalStandardDeductionSummary(band)

        ' Add total item deduction summaries.
        AddTotalItemDedSummary(band)

        ' Add applied deduction summaries.
        AddAppliedDedSummary(band)
        ' Applied exemptions share the FedSummary calculator with applied deductions and differ
        ' only in the FedSummaryType they pass.
        AddAppliedExemptionSummary(band)

        ' Add taxable income summaries.
        AddTaxableIncomeSummary(band)

        ' Add tax summaries.
        AddFedTaxSummary(band)
        ' AMT has its own section, placed between the regular federal tax and the total federal
        ' tax sections.
        AddAMTSummary(band)
        AddTotalFedTaxSummary(band)

        ' Other Deduction summaries.
        AddFICADeductionSummary(band)

        ' Add credit summaries.
        AddTaxCreditSummary(band)

    End Sub

#Region " Standard Deduction "

    ''' <summary>
    ''' Add Standard Deduction summaries to Band.
    ''' </summary>
    Private Sub AddStandardDeductionSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("StandardDedCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' The format has no {0} placeholder, so whatever the GridSummaryCaption calculator
            ' returns is never shown. The cell displays only this literal label.
            .DisplayFormat = "Standard Deductions: "
            With .Appearance
                ' Dark blue on white marks the caption cells. Every caption and notes summary in
                ' the footer uses these same two colours.
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorStandardDed", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.Standard), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' The first section formats positive values and the second formats negative ones, with
            ' no decimals. For example, 12345.6 shows as 12,346 and -1500 shows as (1,500), with
            ' parentheses in place of the minus sign.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Uses the same FedSummaryType but takes the Receiver from the case manager. It is placed
        ' under ReceiverValue, so the two parties' figures line up in adjacent columns.
        With band.Summaries.Add("ReceiverStandardDed", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.Standard), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("StandardDedNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            ' Space(1) gives a single blank. The notes cell of this section therefore shows
            ' nothing, but it still carries the caption colours so the footer row stays uniform
            ' across the Notes column.
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Additional Standard Deduction"

    ''' <summary>
    ''' Add Additional Standard Deduction summaries to Band.
    ''' </summary>
    Private Sub AddAdditionalStandardDeductionSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("AddStandardDedCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' Follows the same four-part pattern as the standard section. Its keys carry an Add
            ' prefix, which keeps them distinct from the StandardDed keys in the same collection.
            .DisplayFormat = "Additional Standard Deductions: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorAddStandardDed", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.AdditionStandard), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' Calculated with FedSummaryType.AdditionStandard. Its number format matches every
            ' other value summary in the footer.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' The receiver counterpart of the payor summary above, built from the case manager's
        ' Receiver.
        With band.Summaries.Add("ReceiverAddStandardDed", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.AdditionStandard), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("AddStandardDedNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Total Standard Deduction "

    ''' <summary>
    ''' Add Total Standard Deduction summaries to Band.
    ''' </summary>
    Private Sub AddTotalStandardDeductionSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("TotalStandardDedCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' The total is computed by FedSummary with its own TotalStandardDed type. Nothing in
            ' this control adds together the two sections above it.
            .DisplayFormat = "Total Standard Deductions: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorTotStandardDed", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.TotalStandardDed), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' Negative totals appear in parentheses here as well, so a value of -250 reads (250).
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("ReceiverTotStandardDed", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.TotalStandardDed), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("TotalStandardDedNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            ' The blank notes cell closes this section; its key ends in Notes to avoid clashing
            ' with the caption key.
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Total Itemized Deductions "

    ''' <summary>
    ''' Add Total Itemized Deduction summaries to Band.
    ''' </summary>
    Private Sub AddTotalItemDedSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("TotItemDedCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' Total itemized deductions come from FedCategoryTotalSummary for Category.Deduction
            ' instead of from FedSummary. The tax credit section uses the same calculator with
            ' Category.Credit.
            .DisplayFormat = "Total Itemized Deductions: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorTotItemDed", UltraWinGrid.SummaryType.Custom _
            , New FedCategoryTotalSummary(CaseManager_.Payor, Category.Deduction), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' Right-aligned like the payor column's data cells, so the footer figure sits under
            ' the figures above it.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Uses the Receiver with the same Category.Deduction, so the two columns total the same
        ' category for each party.
        With band.Summaries.Add("ReceiverTotItemDed", UltraWinGrid.SummaryType.Custom _
            , New FedCategoryTotalSummary(CaseManager_.Receiver, Category.Deduction), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("TotItemDedNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Applied Deductions "

    ''' <summary>
    ''' Add Applied Deduction summaries to Band.
    ''' </summary>
    Private Sub AddAppliedDedSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("AppliedDedCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' This caption and the section's three other summaries are keyed AppliedDed, which
            ' keeps them distinct from the itemized deduction keys above.
            .DisplayFormat = "Applied Deductions: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorAppliedDed", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.AppliedDeductions), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' Calculated with FedSummaryType.AppliedDeductions for the payor.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("ReceiverAppliedDed", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.AppliedDeductions), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("AppliedDedNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Applied Personal Exemptions "

    ''' <summary>
    ''' Add Applied Personal Exemption summaries to Band.
    ''' </summary>
    Private Sub AddAppliedExemptionSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("AppliedExemptCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' The label reads Personal Exemptions, while the keys and the FedSummaryType use the
            ' AppliedExempt and AppliedExemptions names.
            .DisplayFormat = "Personal Exemptions: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorAppliedExempt", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.AppliedExemptions), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' The same whole-number format is used, so 4050 shows as 4,050.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("ReceiverAppliedExempt", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.AppliedExemptions), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("AppliedExemptNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Taxable Incomes "

    ''' <summary>
    ''' Add Taxable Income summaries to Band.
    ''' </summary>
    Private Sub AddTaxableIncomeSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("TaxableIncomeCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' Taxable income sits after the deduction and exemption sections and before the tax
            ' sections.
            .DisplayFormat = "Federal Taxable Income: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorTaxableIncome", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.TaxableIncome), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' Calculated with FedSummaryType.TaxableIncome; a negative result is shown in
            ' parentheses rather than with a minus sign.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' The receiver's taxable income comes from a separate FedSummary instance built from the
        ' Receiver.
        With band.Summaries.Add("ReceiverTaxableIncome", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.TaxableIncome), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("TaxableIncomeNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Federal Tax "

    ''' <summary>
    ''' Add Federal Tax summaries to Band.
    ''' </summary>
    Private Sub AddFedTaxSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("FedTaxCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' Regular federal tax gets its own section, separate from AMT and from the total.
            .DisplayFormat = "Federal Tax: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorFedTax", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.FedTax), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' Calculated with FedSummaryType.FedTax for the payor.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("ReceiverFedTax", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.FedTax), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("FedTaxNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Alterantive Minimum Tax "

    ''' <summary>
    ''' Add Alterantive Minimum Tax (AMT) summaries to Band.
    ''' </summary>
    Private Sub AddAMTSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("AMTCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' The AMT section keys all start with AMT, and none of them collides with the FedTax
            ' keys.
            .DisplayFormat = "Alternative Min Tax: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorAMT", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.AMT), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' Calculated with FedSummaryType.AMT, formatted like every other figure in the footer.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("ReceiverAMT", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.AMT), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("AMTNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Total Federal Tax "

    ''' <summary>
    ''' Add Total Federal Tax summaries to Band.
    ''' </summary>
    Private Sub AddTotalFedTaxSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("TotFedTaxCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' The total federal tax section follows both the regular tax and AMT sections.
            .DisplayFormat = "Total Federal Tax: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorTotFedTax", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.TotalFedTax), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' The total comes from FedSummaryType.TotalFedTax; this control does not add the two
            ' preceding figures itself.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("ReceiverTotFedTax", UltraWinGrid.SummaryType.Custom _
            , New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.TotalFedTax), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("TotFedTaxNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " FICA Deduction "

    ''' <summary>
    ''' Add FICA Deduction summaries to Band.
    ''' </summary>
    Private Sub AddFICADeductionSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("FICADeductionCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' FICA totals use FICADeductionTotalSummary, which is given only the person, with no
            ' type or category argument.
            .DisplayFormat = "FICA Deduction: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorFICADeduction", UltraWinGrid.SummaryType.Custom _
            , New FICADeductionTotalSummary(CaseManager_.Payor), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' The payor's FICA figure is placed under PayorValue, like the other payor totals.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' A separate calculator instance is built for the receiver, so the two columns never share
        ' one.
        With band.Summaries.Add("ReceiverFICADeduction", UltraWinGrid.SummaryType.Custom _
            , New FICADeductionTotalSummary(CaseManager_.Receiver), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("FICADeductionNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Tax Credits "

    ''' <summary>
    ''' Add Tax Credit summaries to Band.
    ''' </summary>
    Private Sub AddTaxCreditSummary(ByVal band As UltraWinGrid.UltraGridBand)

        ' Add summary caption.
        With band.Summaries.Add("TaxCreditDedCaption", UltraWinGrid.SummaryType.Custom, New GridSummaryCaption _
            , band.Columns("DataItemDesc"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            ' Tax credits reuse FedCategoryTotalSummary with Category.Credit. This is the last of
            ' the twelve sections added.
            .DisplayFormat = "Federal Tax Credit: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add column totals.
        With band.Summaries.Add("PayorTaxCredit", UltraWinGrid.SummaryType.Custom _
            , New FedCategoryTotalSummary(CaseManager_.Payor, Category.Credit), band.Columns("PayorValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
            ' Uses the same format and alignment as every other payor figure.
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Same category total, built from the Receiver.
        With band.Summaries.Add("ReceiverTaxCredit", UltraWinGrid.SummaryType.Custom _
            , New FedCategoryTotalSummary(CaseManager_.Receiver, Category.Credit), band.Columns("ReceiverValue") _
            , UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Add summary caption.
        With band.Summaries.Add("TaxCreditDedNotes", UltraWinGrid.SummaryType.Custom _
            , New GridSummaryCaption, band.Columns("Notes"), UltraWinGrid.SummaryPosition.UseSummaryPositionColumn _
            , band.Columns("Notes"))
            ' The final blank notes cell; like every other notes summary, it shows a single space.
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region " Fill the Data "

    ''' <summary>
    ''' Runs the one-time setup on the first call, keyed on the data provider still being Nothing,
    ''' and then rebinds on every call. Later calls keep the same provider, binding source and case
    ''' manager, but they reread SummaryDataView each time.
    ''' </summary>
    Private Sub RefreshSummaryGrid()

        If moDataProvider_ Is Nothing Then
            ' Resolves the provider by plugin name from the registrar's single instance. CType
            ' raises InvalidCastException if the plugin is not an IDataProvider, and a Nothing
            ' result fails one line later when CaseManager is read.
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), Data.IDataProvider)
            ' The binding source is created together with the provider, so after the first call
            ' both exist and before it neither does.
            SummaryDataBinder_ = New BindingSource
            ' Captured only once. If the provider later exposes a different case manager, this
            ' control keeps using the first one, including for every footer calculator.
            CaseManager_ = moDataProvider_.CaseManager
        End If
        ' Points the reused binding source at the current summary view. CaseManager_ must already
        ' be set here, which the block above ensures on the first call.
        BindView(SummaryDataBinder_, CaseManager_.DataItemsObject.SummaryDataView)
        ' Once this data source is laid out, InitializeLayout applies the column layout, and band
        ' 0 gets the columns that AddGridSummary looks up by key.
        grdSummary_.DataSource = SummaryDataBinder_

    End Sub

#End Region

#Region " Grid Events "

    ''' <summary>
    ''' Format the grid columns.
    ''' </summary>
    Private Sub grdSummary__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdSummary_.InitializeLayout
        ' Get the column collection.
        With e.Layout.Bands(0).Columns
            ' Every column is hidden first, so any column in the view beyond the four configured
            ' below stays out of sight.
            Dim column As UltraWinGrid.UltraGridColumn
            For Each column In e.Layout.Bands(0).Columns
                column.Hidden = True
            Next

            ' Make the data item description visible and read only.
            With .Item("DataItemDesc")
                ' Each of the four visible columns is looked up by key, so the bound view must
                ' contain DataItemDesc, PayorValue, ReceiverValue and Notes.
                .Header.Caption = "Description"
                ' Positions 0 to 3 set the order Description, Payor, Receiver, Notes, whatever
                ' order the view itself uses.
                .Header.VisiblePosition = 0
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 300
                .CellAppearance.ForeColorDisabled = Color.Black
                ' NoEdit lets the cell be activated but not changed. The value columns below set
                ' no CellActivation here.
                .CellActivation = Activation.NoEdit
            End With

            ' Display the survey data answer values.
            With .Item("PayorValue")
                .Header.Caption = "Payor"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 100
                .CellAppearance.TextHAlign = HAlign.Right
                ' Matches the footer totals, so a cell holding 2500 shows 2,500 and one holding
                ' -300 shows (300).
                .Format = "#,##0;(#,##0)"
                ' This mask governs input while editing: it allows a sign and up to ten digit
                ' places, and {LOC} makes it use the current culture's separators.
                .MaskInput = "{LOC}-nnnnnnnnnn"
                ' IncludeBoth shows both prompts and literals in the displayed text, while
                ' IncludeLiterals keeps only the literals in text copied to the clipboard.
                .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = CChar("")
            End With  ' Payor Value

            ' Display the survey data answer values.
            With .Item("ReceiverValue")
                ' Mirrors the Payor column, so both parties display with the same width,
                ' alignment, format and mask.
                .Header.Caption = "Receiver"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 100
                .CellAppearance.TextHAlign = HAlign.Right
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}-nnnnnnnnnn"
                .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = CChar("")
            End With  ' Receiver Value

            ' Display the data items notes.
            With .Item("Notes")
                ' Notes gets no width here and keeps whatever the grid's layout gives it. Like the
                ' description, it is view-only through NoEdit.
                .Header.Caption = "Notes"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .CellAppearance.ForeColorDisabled = Color.Black
                .CellActivation = Activation.NoEdit
            End With ' Notes

        End With


    End Sub
#End Region

#End Region

End Class
End Namespace
