' Shows the tax-credit state data items in a docked UltraGrid, with editable Payor and Receiver
' amount columns and a fixed totals footer. The constructor builds the grid. RefreshControl then
' binds the data and rebuilds the footer, in that order, because the footer summaries read
' CaseManager_, which is only set on the first refresh. The data provider is fetched lazily on
' that first refresh. So the edit-tracking handlers, which write to moDataProvider_, depend on
' RefreshControl having run before the user edits.
Imports ElbeZa.CDF.Enum

Namespace Controls
    Partial Public Class ucStateTaxCredit
        Implements ICDFControl

        ''' <summary>
        ''' Raised without arguments each time the grid reports a cell update, so the host hears
        ''' about edits without touching the grid.
        ''' </summary>
        Public Event AfterCellUpdate()
        Private moDataProvider_ As ElbeZa.CDF.Data.IDataProvider
        Private CaseManager_ As ElbeZa.CDF.BO.CaseManager
        ''' <summary>
        ''' WithEvents means that assigning a new grid here moves the Handles clauses below onto
        ''' that new instance.
        ''' </summary>
        Private WithEvents grdTaxCredit_ As Infragistics.Win.UltraWinGrid.UltraGrid
        Private WithEvents TaxCreditDataBinder_ As BindingSource

        Public Sub New()
            InitializeComponent()
            InitTaxCreditGrid()
        End Sub

        Public Sub RefreshControl() Implements ICDFControl.RefreshControl
            ' The binding must come first: AddGridSummary builds StateSummary objects from
            ' CaseManager_, which RefreshTaxCreditGrid sets up on the first call.
            RefreshTaxCreditGrid()
            AddGridSummary()
        End Sub

        Private Sub InitTaxCreditGrid()
            ' Takes any earlier grid out of Controls first, so repeated calls replace the grid
            ' rather than stacking grids.
            If Me.Controls.Contains(grdTaxCredit_) Then
                Me.Controls.Remove(grdTaxCredit_)
            End If
            grdTaxCredit_ = New Infragistics.Win.UltraWinGrid.UltraGrid
            InitGrid(grdTaxCredit_)
            Me.Controls.Add(grdTaxCredit_)
            With grdTaxCredit_
                .Dock = DockStyle.Fill
                ' Fill docking plus BringToFront makes the grid cover the whole control, above any
                ' designer-added children.
                .BringToFront()
            End With
        End Sub

        Private Sub AddGridSummary()
            With grdTaxCredit_.DisplayLayout.Bands(0)
                ' Clearing first means each RefreshControl rebuilds the footer instead of adding
                ' another set of summaries.
                If .Summaries.Count > 0 Then
                    .Summaries.Clear()
                End If
                .SummaryFooterCaption = ""
            End With
            With grdTaxCredit_.DisplayLayout.Override
                .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.True
                .SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed
            End With
            TaxCreditDedSummary(grdTaxCredit_.DisplayLayout.Bands(0))
        End Sub

        ''' <summary>
        ''' Adds four custom summaries, each placed under its own column: a caption under
        ''' Description, payor and receiver totals under their value columns, and a blank cell under
        ''' Notes so the footer row looks continuous.
        ''' </summary>
        Private Sub TaxCreditDedSummary(ByVal band As Infragistics.Win.UltraWinGrid.UltraGridBand)
            With band.Summaries.Add("TaxCreditDedCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("DataItemDesc"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
                .DisplayFormat = "Total Tax Credit: "
                With .Appearance
                    .ForeColor = Color.DarkBlue
                    .BackColor = Color.White
                End With
            End With

            ' The total comes from a StateSummary built for the case's payor with the TaxCredits
            ' type. The format shows 1234567 as "1,234,567" and -1500 as "(1,500)".
            With band.Summaries.Add("PayorTaxCredit", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New StateSummary(CaseManager_.Payor, StateSummary.StateSummaryType.TaxCredits), band.Columns("PayorValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
                .DisplayFormat = "{0:#,##0;(#,##0)}"
                .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End With
            With band.Summaries.Add("ReceiverTaxCredit", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New StateSummary(CaseManager_.Receiver, StateSummary.StateSummaryType.TaxCredits), band.Columns("ReceiverValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
                .DisplayFormat = "{0:#,##0;(#,##0)}"
                .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End With

            With band.Summaries.Add("TaxCreditDedNotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("Notes"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
                ' A single space, so the Notes footer cell shows nothing but still takes the
                ' caption styling.
                .DisplayFormat = Space(1)
                With .Appearance
                    .ForeColor = Color.DarkBlue
                    .BackColor = Color.White
                End With
            End With
        End Sub

        Private Sub RefreshTaxCreditGrid()
            ' Runs only on the first refresh. After that, the same provider, binder and case
            ' manager are reused, and only the data list is rebound.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")
                TaxCreditDataBinder_ = New BindingSource
                CaseManager_ = moDataProvider_.CaseManager()
            End If
            ' Rebinds the current list of tax-credit state data items each time, so values changed
            ' elsewhere in the case appear after a refresh.
            BindView(TaxCreditDataBinder_, CaseManager_.DataItemsObject.StateDataItems(CDFEnum.Category.TaxCredit))
            grdTaxCredit_.DataSource = TaxCreditDataBinder_
        End Sub

        Private Sub grdTaxCredit__AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdTaxCredit_.AfterCellUpdate
            RaiseEvent AfterCellUpdate()
        End Sub

        Private Sub grdTaxCredit__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTaxCredit_.AfterExitEditMode
            ' Together with CellChange, this keeps UserChangedData True only while a cell is being
            ' typed into. It drops back to False once editing ends.
            moDataProvider_.UserChangedData = False
        End Sub

        Private Sub grdTaxCredit__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdTaxCredit_.CellChange
            moDataProvider_.UserChangedData = True
        End Sub

        Private Sub grdTaxCredit__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTaxCredit_.InitializeLayout
            ' Every column is hidden first, then only the four shown ones are made visible. Flag
            ' and state columns such as DisableFlag, FEDFlag and PayorState stay bound but unseen,
            ' and InitializeRow still reads them.
            With e.Layout.Bands(0).Columns
                Dim column As Infragistics.Win.UltraWinGrid.UltraGridColumn
                Dim columnEnumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator = .GetEnumerator
                While columnEnumerator.MoveNext
                    column = columnEnumerator.Current
                    column.Hidden = True
                End While
                With .Item("DataItemDesc")
                    .Header.Caption = "Description"
                    .Header.VisiblePosition = 0
                    .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .Hidden = False
                    .Width = 300
                    .CellAppearance.ForeColorDisabled = Color.Black
                    ' The description is read-only. ForeColorDisabled keeps its text black instead
                    ' of greyed.
                    .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                End With

                With .Item("PayorValue")
                    .Header.Caption = "Payor"
                    .Header.VisiblePosition = 1
                    .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .Hidden = False
                    .Width = 100
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                    .Format = "#,##0;(#,##0)"
                    ' The mask allows up to ten digit positions with locale-aware literals. The
                    ' Format above applies only when the cell is displayed, not while it is being
                    ' edited.
                    .MaskInput = "{LOC}nnnnnnnnnn"
                    .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                    ' A null prompt character leaves unfilled digit positions blank instead of
                    ' showing a placeholder glyph.
                    .PromptChar = ControlChars.NullChar
                End With

                With .Item("ReceiverValue")
                    .Header.Caption = "Receiver"
                    .Header.VisiblePosition = 2
                    .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .Hidden = False
                    .Width = 100
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                    .Format = "#,##0;(#,##0)"
                    .MaskInput = "{LOC}nnnnnnnnnn"
                    .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                    .PromptChar = ControlChars.NullChar
                End With

                With .Item("Notes")
                    .Header.Caption = "Notes"
                    .Header.VisiblePosition = 3
                    .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .Hidden = False
                End With
            End With
        End Sub

        Private Sub grdTaxCredit__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdTaxCredit_.InitializeRow
            'activate payor and receiver depending on data item's payor state and receiver state
            Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand
            Dim bFedOrFica As Boolean = False
            band = grdTaxCredit_.DisplayLayout.Bands(0)

            ' Applies only on a row's first initialization, so later value changes don't
            ' re-evaluate editability. Both value cells start read-only and are opened up below.
            If Not e.ReInitialize AndAlso e.Row.Band Is band Then
                e.Row.Cells("PayorValue").Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                e.Row.Cells("ReceiverValue").Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                ' The flag cells' Text must be parseable as Boolean, since CBool throws on any
                ' other text.
                If Not CBool(e.Row.Cells("DisableFlag").Text) Then
                    bFedOrFica = CBool(e.Row.Cells("FEDFlag").Text) Or CBool(e.Row.Cells("FICAFlag").Text)
                    ' A FED or FICA row makes both sides editable, whatever its state columns
                    ' hold.
                    If bFedOrFica Then
                        e.Row.Cells("PayorValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        e.Row.Cells("ReceiverValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Else
                        ' Otherwise each side is editable only when its state cell holds a value.
                        ' Example: DisableFlag False, both FED and FICA flags False, PayorState
                        ' set and ReceiverState DBNull gives an editable Payor cell and a locked
                        ' Receiver cell.
                        If Not e.Row.Cells("PayorState").Value Is DBNull.Value Then
                            e.Row.Cells("PayorValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        End If
                        If Not e.Row.Cells("ReceiverState").Value Is DBNull.Value Then
                            e.Row.Cells("ReceiverValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        End If

                    End If
                End If

            End If
        End Sub

        Private Sub grdTaxCredit__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTaxCredit_.KeyDown
            ' Key handling goes to the shared GridKeyDown and GridKeyUp helpers. This grid is
            ' passed along with the sender.
            GridKeyDown(grdTaxCredit_, sender, e)
        End Sub

        Private Sub grdTaxCredit__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTaxCredit_.KeyUp
            GridKeyUp(grdTaxCredit_, sender, e)
        End Sub
    End Class
End Namespace
