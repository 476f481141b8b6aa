' A user control that lists state adjustment and deduction items in an Infragistics grid, with
' Description, Payor, Receiver and Notes columns and a fixed footer of custom totals. The
' constructor builds the empty grid, but the data provider, binding source and case manager are
' fetched only on the first RefreshControl, which binds the data and then rebuilds the footer
' summaries. Cell edits toggle the provider's UserChangedData flag and are re-raised to the host
' as AfterCellUpdate. Whether each value cell can be edited is decided per row from that row's
' state and disable-flag columns.
Imports ElbeZa.Plugin
Imports ElbeZa.Registrar

Imports ElbeZa.CDF.Enum
Imports ElbeZa.CDF.BO

Imports Infragistics.Shared
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

Namespace Controls
Public Class ucStateAdjustmentDeductionGrid

    Implements ICDFControl

#Region " Member Variables "
    ''' <summary>
    ''' Resolved on the first refresh. The edit handlers below also read it to set UserChangedData.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.CDF.Data.IDataProvider
    Private CaseManager_ As CaseManager

#End Region

#Region " Events "
    ''' <summary>
    ''' Raised after each grid cell update so the hosting form can react. It carries no arguments.
    ''' </summary>
    Public Event AfterCellUpdate()

#End Region

#Region " Properties "
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below follow whichever grid instance
    ''' InitAdjItemDedGrid assigns.
    ''' </summary>
    Private WithEvents grdAdjItemDed_ As UltraGrid
    Private WithEvents AdjItemDedDataBinder_ As BindingSource

#End Region

#Region " Constructors "
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitAdjItemDedGrid()
    End Sub

#End Region

#Region " Methods "
    ''' <summary>
    ''' The order matters: binding must come first so CaseManager_ is set and band 0 has its columns
    ''' before AddSummary looks them up by key.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        RefreshAdjItemDedGrid()
        AddSummary()

    End Sub

#Region " Adj Item Ded Grid "
    Private Sub InitAdjItemDedGrid()
        ' Removes any earlier grid so that re-initialising leaves only one grid among the child
        ' controls.
        If Me.Controls.Contains(grdAdjItemDed_) Then
            Me.Controls.Remove(grdAdjItemDed_)
        End If

        grdAdjItemDed_ = New UltraGrid
        InitGrid(grdAdjItemDed_)

        Me.Controls.Add(grdAdjItemDed_)
        With grdAdjItemDed_
            .Dock = DockStyle.Fill
            ' Brings the fill-docked grid to the top of the z-order so no other child control
            ' covers it.
            .BringToFront()
        End With

    End Sub

    Private Sub AddSummary()
        Dim band As UltraGridBand = grdAdjItemDed_.DisplayLayout.Bands(0)
        ' The summary keys are fixed, so clearing first stops each refresh from adding another set
        ' of footer cells.
        If band.Summaries.Count > 0 Then band.Summaries.Clear()
        band.SummaryFooterCaption = ""

        With grdAdjItemDed_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = DefaultableBoolean.True
            .SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
        End With

        AddAdjItemDedGridSummary(band)

    End Sub

    Private Sub AddAdjItemDedGridSummary(ByVal band As UltraGridBand)
        ' A custom summary in the Description column whose DisplayFormat has no placeholder. The
        ' footer therefore always shows the literal caption, whatever value the calculator
        ' returns.
        Dim sumCaption As SummarySettings = band.Summaries.Add("TAdjItemDedCaption", _
                                                SummaryType.Custom, _
                                                New GridSummaryCaption, _
                                                band.Columns("DataItemDesc"), _
                                                SummaryPosition.UseSummaryPositionColumn, _
                                                band.Columns("DataItemDesc"))

        With sumCaption
            .DisplayFormat = "Total Adjustments/Deductions: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With


        ' The payor total comes from a StateSummary built for the case's payor with the
        ' AdjustmentsDeductions type. It needs CaseManager_, which exists only after
        ' RefreshAdjItemDedGrid has run.
        Dim sumPayorAdjItemDed As SummarySettings = band.Summaries.Add("PayorAdjItemDed", _
                                                 SummaryType.Custom, _
                                                 New StateSummary(CaseManager_.Payor, StateSummary.StateSummaryType.AdjustmentsDeductions), _
                                                 band.Columns("PayorValue"), _
                                                 SummaryPosition.UseSummaryPositionColumn, _
                                                 band.Columns("PayorValue"))

        With sumPayorAdjItemDed
            ' Positive totals show with thousands separators and negative totals in parentheses.
            ' For example, 1234.6 displays as "1,235" and -1234 as "(1,234)".
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With


        ' Mirrors the payor total, but is computed for the receiver and shown under ReceiverValue.
        Dim sumReceiverAdjItemDed As SummarySettings = band.Summaries.Add("ReceiverAdjItemDed", _
                                                SummaryType.Custom, _
                                                New StateSummary(CaseManager_.Receiver, StateSummary.StateSummaryType.AdjustmentsDeductions), _
                                                band.Columns("ReceiverValue"), _
                                                SummaryPosition.UseSummaryPositionColumn, _
                                                band.Columns("ReceiverValue"))

        With sumReceiverAdjItemDed
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With


        Dim sumAdjItemDedNotes As SummarySettings = band.Summaries.Add("AdjItemDedNotes", _
                                                 SummaryType.Custom, _
                                                 New GridSummaryCaption, _
                                                 band.Columns("Notes"), _
                                                 SummaryPosition.UseSummaryPositionColumn, _
                                                 band.Columns("Notes"))

        With sumAdjItemDedNotes
            ' A single space leaves the Notes footer cell visually blank while it keeps the same
            ' colours as the caption cell.
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With
    End Sub

    Private Sub RefreshAdjItemDedGrid()
        ' On the first call only, the provider is looked up by plug-in name, and a binding source
        ' and the case manager are cached. Later calls reuse them and only rebind the item list.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")
            AdjItemDedDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager
        End If


        ' Rebinds the state adjustment and deduction items, then assigns the binder as the grid's
        ' source, which raises InitializeLayout and InitializeRow.
        BindView(AdjItemDedDataBinder_, CaseManager_.DataItemsObject.StateItemDedAndAdjustmentItems)
        grdAdjItemDed_.DataSource = AdjItemDedDataBinder_
    End Sub

    Private Sub grdAdjItemDed__AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAdjItemDed_.AfterCellUpdate
        RaiseEvent AfterCellUpdate()
    End Sub
    Private Sub grdAdjItemDed__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAdjItemDed_.AfterExitEditMode
        ' Together with CellChange, this keeps the flag True only while a cell is being edited and
        ' resets it when the edit ends.
        moDataProvider_.UserChangedData = False
    End Sub
    Private Sub grdAdjItemDed__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAdjItemDed_.CellChange
        moDataProvider_.UserChangedData = True
    End Sub

    Private Sub grdAdjItemDed__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAdjItemDed_.InitializeLayout
        Dim col As UltraGridColumn
        With e.Layout.Bands(0).Columns
            ' Hides every column, then reveals only the four configured below. Any other column in
            ' the data source stays hidden.
            For Each col In .All
                col.Hidden = True
            Next

            With .Item("DataItemDesc")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 0
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 300
                .CellAppearance.ForeColorDisabled = Color.Black
                .CellActivation = Activation.NoEdit
            End With

            With .Item("PayorValue")
                .Header.Caption = "Payor"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 100
                .CellAppearance.TextHAlign = HAlign.Right
                .Format = "#,##0;(#,##0)"
                ' Allows up to ten digits with locale-specific symbols. A prompt character of
                ' Char.MinValue leaves empty positions blank instead of showing a placeholder.
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Char.MinValue
            End With

            With .Item("ReceiverValue")
                .Header.Caption = "Receiver"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 100
                .CellAppearance.TextHAlign = HAlign.Right
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Char.MinValue
            End With

            With .Item("Notes")
                .Header.Caption = "Notes"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
            End With
        End With
    End Sub

    Private Sub grdAdjItemDed__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdAdjItemDed_.InitializeRow
        Dim band As UltraGridBand = grdAdjItemDed_.DisplayLayout.Bands(0)
        Dim IsSummaryRow As Boolean = False

        ' Runs only the first time a band 0 row is initialised, so later refreshes of the same row
        ' do not recompute editability. By default both value cells are visible and read-only.
        If Not e.ReInitialize AndAlso e.Row.Band Is band Then
            e.Row.Cells("PayorValue").Activation = Activation.NoEdit
            e.Row.Cells("PayorValue").Hidden = False
            e.Row.Cells("ReceiverValue").Activation = Activation.NoEdit
            e.Row.Cells("ReceiverValue").Hidden = False

            ' Rows whose DisableFlag text is true keep both value cells read-only. Otherwise each
            ' side is handled on its own. For example, a row with a PayorState but a DBNull
            ' ReceiverState gets an editable Payor cell and a hidden Receiver cell.
            If e.Row.Cells("DisableFlag").Text = False Then
                'Enable the cells by state
                If e.Row.Cells("PayorState").Value IsNot DBNull.Value Then
                    e.Row.Cells("PayorValue").Activation = Activation.AllowEdit


                Else
                    e.Row.Cells("PayorValue").Hidden = True
                End If

                If e.Row.Cells("ReceiverState").Value IsNot DBNull.Value Then
                    e.Row.Cells("ReceiverValue").Activation = Activation.AllowEdit
                Else
                    e.Row.Cells("ReceiverValue").Hidden = True
                End If
            End If
        End If
    End Sub

    'Special Grid Behavior
    Private Sub grdAdjItemDed__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAdjItemDed_.KeyDown
        ' Keyboard behaviour is delegated to the shared GridKeyDown and GridKeyUp helpers, which
        ' receive this grid along with the sender and event arguments.
        GridKeyDown(grdAdjItemDed_, sender, e)

    End Sub
    Private Sub grdAdjItemDed__KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAdjItemDed_.KeyUp
        GridKeyUp(grdAdjItemDed_, sender, e)
    End Sub

#End Region

#End Region

End Class
End Namespace
