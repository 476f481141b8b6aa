' Shows the AMT itemized-deduction data items for the payor and the receiver in a grid that fills
' the control, with a footer row of totals. The constructor builds the grid. RefreshControl must
' then run: on its first call it gets the data provider and case manager, and on every call it
' binds the items through a BindingSource and rebuilds the footer summaries, which read the case
' manager's payor and receiver. Grid events set the provider's UserChangedData flag, re-raise
' AfterCellUpdate to the container, decide for each row which amount cells can be edited, and pass
' key presses to shared grid key handlers.
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.Enum

Namespace Controls
Public Class ucAMTItemDeductionGrid
    Implements ICDFControl

#Region " Events "

    ''' <summary>
    ''' Re-raised without arguments each time the grid reports AfterCellUpdate, so the hosting form
    ''' can respond to edits without handling grid events itself.
    ''' </summary>
    Public Event AfterCellUpdate()

#End Region

#Region " Control Level Variables "
    ''' <summary>
    ''' Obtained on the first refresh and reused afterwards; the edit handlers write its
    ''' UserChangedData flag, so they rely on a refresh having run first.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Assigned from the data provider on the first refresh; it supplies the items to bind and the
    ''' payor and receiver used by the footer totals.
    ''' </summary>
    Private CaseManager_ As CaseManager
#End Region

#Region " Control/Form Objects "

    ''' <summary>
    ''' Created in code rather than by the designer; because it is WithEvents, the Handles clauses
    ''' below follow whichever grid instance is currently assigned.
    ''' </summary>
    Dim WithEvents grdItemDed_ As Infragistics.Win.UltraWinGrid.UltraGrid
    ''' <summary>
    ''' Created once on the first refresh, then pointed at fresh data on each later refresh.
    ''' </summary>
    Private WithEvents ItemDedDataBinder_ As BindingSource
#End Region

#Region " Initialization "

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitAltMinTaxItemsGrid()
    End Sub
#End Region

#Region " Form Event Handlers/Properties "
    ''' <summary>
    ''' Binding must come before the summaries: the footer needs band 0's columns, which exist once
    ''' the data source is set, and it needs CaseManager_, which the first refresh assigns.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        RefreshAltMinTaxItemsGrid()
        AddAMTItemsGridSummary()
    End Sub

#End Region

#Region " Private Methods "

    Private Sub InitAltMinTaxItemsGrid()
        ' Removes any earlier grid so that a repeated call leaves only one grid in the control; on
        ' the first call the field is still Nothing, so nothing is removed.
        If Me.Controls.Contains(grdItemDed_) Then Me.Controls.Remove(grdItemDed_)

        grdItemDed_ = New Infragistics.Win.UltraWinGrid.UltraGrid

        InitGrid(grdItemDed_)

        Me.Controls.Add(grdItemDed_)
        ' Fill docking plus BringToFront makes the grid cover the whole control, above any child
        ' controls placed by the designer.
        With grdItemDed_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub
    Private Sub AddAMTItemsGridSummary()
        With grdItemDed_.DisplayLayout.Bands(0)
            ' Clearing first lets RefreshControl run repeatedly without adding a second set of
            ' summaries under the same keys.
            If .Summaries.Count > 0 Then .Summaries.Clear()
            .SummaryFooterCaption = ""
            With grdItemDed_.DisplayLayout.Override
                .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.True
                .SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.Bottom
            End With
            AddTotalItemDedGridSummary(grdItemDed_.DisplayLayout.Bands(0))
        End With
    End Sub

    Private Sub AddTotalItemDedGridSummary(ByVal band As Infragistics.Win.UltraWinGrid.UltraGridBand)
        Dim pPayorItemDed_ As Infragistics.Win.UltraWinGrid.SummarySettings
        Dim pReceiverItemDed_ As Infragistics.Win.UltraWinGrid.SummarySettings

        ' The caption is a custom summary whose display format has no placeholder, so the footer
        ' cell under Description always shows the fixed label text.
        With band.Summaries.Add("TotItemDedCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("DataItemDesc"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
            .DisplayFormat = "Total AMT Deductions: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Each amount total uses an AMTSummary built for one party and is placed under its own
        ' column; with the format below, a total of -12345.6 shows as (12,346) and 12345 shows as
        ' 12,345.
        pPayorItemDed_ = band.Summaries.Add("PayorItemDed", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New AMTSummary(CaseManager_.Payor, AMTSummary.AMTSummaryType.ItemizedDeductions), band.Columns("PayorValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("PayorValue"))
        With pPayorItemDed_
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        ' Same as the payor total, but built from the receiver and shown under ReceiverValue.
        pReceiverItemDed_ = band.Summaries.Add("ReceiverItemDed", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New AMTSummary(CaseManager_.Receiver, AMTSummary.AMTSummaryType.ItemizedDeductions), band.Columns("ReceiverValue"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ReceiverValue"))
        With pReceiverItemDed_
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

        With band.Summaries.Add("TotItemDedNotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("Notes"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
            ' A single space gives the Notes footer cell blank text drawn in the colours below, so
            ' the styled footer runs across all four visible columns.
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With
    End Sub
    Private Sub RefreshAltMinTaxItemsGrid()
        ' Setup happens on the first refresh only; later refreshes reuse the provider, the binding
        ' source and the case manager and just rebind the current items.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")

            ItemDedDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager()
        End If

        BindView(ItemDedDataBinder_, CaseManager_.DataItemsObject.AMTDataItems(CDFEnum.Category.ItemizedDeductions))
        grdItemDed_.DataSource = ItemDedDataBinder_
    End Sub
#End Region

#Region " Control and Grid Events "


    Private Sub grdItemDed__AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItemDed_.AfterCellUpdate
        RaiseEvent AfterCellUpdate()
    End Sub


    Private Sub grdItemDed__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItemDed_.AfterExitEditMode
        ' Clears the flag that CellChange sets, so UserChangedData is True only from a cell text
        ' change until the user leaves edit mode.
        moDataProvider_.UserChangedData = False
    End Sub

    Private Sub grdItemDed__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItemDed_.CellChange
        moDataProvider_.UserChangedData = True
    End Sub

    Private Sub grdItemDed__InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItemDed_.InitializeLayout
        With e.Layout.Bands(0).Columns
            ' Every column is hidden first, so only the four columns set up below appear, at
            ' visible positions 0 to 3; any other field of the bound items stays hidden.
            For Each oCol As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next

            '***Description column***
            With .Item("DataItemDesc")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 0
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 300
                .CellAppearance.ForeColorDisabled = Color.Black

                ' Description is read-only, and its disabled fore colour is set to black.
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With


            '***Payor Amount column***
            With .Item("PayorValue")
                .Header.Caption = "Payor"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 100
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                ' As an example of the display format, 1234.4 shows as 1,234 and -1234 shows as
                ' (1,234), matching the footer totals.
                .Format = "#,##0;(#,##0)" 'Format does not apply to DateTime columns

                'The following is used to initialize the Input Mask
                .MaskInput = "{LOC}nnnnnnnnnn"
                ' The mask has ten n positions with {LOC}; while editing, prompts and literals are
                ' shown, a copy keeps only literals, and Char.MinValue leaves empty positions
                ' blank.
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals

                .PromptChar = Char.MinValue
            End With


            '***Receiver Amount column***
            With .Item("ReceiverValue")
                ' Uses the same format and mask as the Payor column, so both amount columns edit
                ' and display alike.
                .Header.Caption = "Receiver"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 100
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .Format = "#,##0;(#,##0)"

                'The following is used to initialize the Input Mask
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals

                .PromptChar = Char.MinValue
            End With

            ' Notes keeps the grid's default width and editability.
            With .Item("Notes")
                .Header.Caption = "Notes"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
            End With

        End With


    End Sub

    Private Sub grdItemDed__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItemDed_.InitializeRow
        Dim oBand As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim bActivateCells As Boolean

        oBand = grdItemDed_.DisplayLayout.Bands(0)
        bActivateCells = False
        ' Activation is decided only on a row's first initialization; a reinitialized row keeps
        ' the activation chosen the first time.
        If e.ReInitialize = False Then
            'only load once
            If e.Row.Band Is oBand Then
                'only check if the current band is the first band
                e.Row.Cells("PayorValue").Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                ' Both amount cells start read-only and are opened only by the checks below.
                e.Row.Cells("ReceiverValue").Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                ' DisableFlag and AMTFlag are compared as cell text converted to Boolean. A
                ' disabled row keeps both amounts locked. Otherwise, AMTFlag True opens both
                ' amounts, and when it is False each amount opens only if its own state cell holds
                ' a value. For example, with DisableFlag False, AMTFlag False, PayorState set and
                ' ReceiverState DBNull, only PayorValue can be edited.
                If e.Row.Cells("DisableFlag").Text = False Then
                    bActivateCells = e.Row.Cells("AMTFlag").Text
                    If bActivateCells = True Then
                        e.Row.Cells("PayorValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        e.Row.Cells("ReceiverValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Else
                        If e.Row.Cells("PayorState").Value IsNot DBNull.Value Then
                            e.Row.Cells("PayorValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        End If
                        If e.Row.Cells("ReceiverState").Value IsNot DBNull.Value Then
                            e.Row.Cells("ReceiverValue").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        End If
                    End If
                End If
            End If

        End If

    End Sub
    Private Sub grdItemDed__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItemDed_.KeyDown
        ' Key handling is shared with other grids: the shared routine receives this grid together
        ' with the sender and the key arguments.
        Call GridKeyDown(grdItemDed_, sender, e)
    End Sub
    Private Sub grdItemDed__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItemDed_.KeyUp
        Call GridKeyUp(grdItemDed_, sender, e)
    End Sub

#End Region

End Class
End Namespace
