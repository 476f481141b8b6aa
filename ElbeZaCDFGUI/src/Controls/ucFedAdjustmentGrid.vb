' Shows federal adjustment-to-income data items in an UltraGrid with Payor and Receiver value
' columns, plus bottom-pinned summary rows for total adjustments and adjusted gross income. The
' constructor only builds an empty grid. RefreshControl fills it: on its first call it gets the
' data provider and case manager from the registrar, binds the Adjustments items, and then
' rebuilds the summaries, which read the case manager's payor and receiver. The grid's edit events
' set and clear the provider's UserChangedData flag, and each cell update is raised again as this
' control's own AfterCellUpdate.
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Data

Namespace Controls
Public Class ucFedAdjustmentGrid
    Implements ICDFControl

#Region " Constructors "
    Public Sub New()

        InitializeComponent()
        ' Runs after InitializeComponent so the grid is added to a control collection that already
        ' exists; no data is bound until RefreshControl runs.
        InitAdjustmentGrid()

    End Sub
#End Region

#Region " Events "
    Public Event AfterCellUpdate()
#End Region

#Region " Properties "
    ''' <summary>
    ''' Stays Nothing until the first RefreshAdjustmentsGrid call, and that Nothing check is what
    ''' triggers the one-time lookup of the provider, binder and case manager.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

    ''' <summary>
    ''' Declared WithEvents, so when InitAdjustmentGrid assigns a new grid, the Handles clauses
    ''' below attach to it automatically.
    ''' </summary>
    Private WithEvents grdAdjustments_ As UltraGrid
    Private WithEvents AdjustmentDataBinder_ As BindingSource
#End Region

#Region " Public Sub "
    ''' <summary>
    ''' The order matters: the refresh sets CaseManager_ and binds the columns, and the summaries
    ''' need both of them.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        RefreshAdjustmentsGrid()
        AddGridSummary()

    End Sub
#End Region

#Region " Private Sub "
    ''' <summary>
    ''' Removes any grid already hosted before creating a new one, so the control never holds two.
    ''' With Dock Fill and BringToFront, the grid takes the space the other docked controls leave
    ''' free.
    ''' </summary>
    Private Sub InitAdjustmentGrid()

        If Me.Controls.Contains(grdAdjustments_) Then
            Me.Controls.Remove(grdAdjustments_)
        End If
        grdAdjustments_ = New UltraGrid()
        InitGrid(grdAdjustments_)
        Me.Controls.Add(grdAdjustments_)
        With grdAdjustments_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub
    ''' <summary>
    ''' Clears the old summaries first, so repeated refreshes do not add a second set under the same
    ''' keys.
    ''' </summary>
    Private Sub AddGridSummary()

        With grdAdjustments_.DisplayLayout.Bands(0)
            If .Summaries.Count > 0 Then
                .Summaries.Clear()
            End If
            .SummaryFooterCaption = ""
        End With
        ' BottomFixed keeps the total rows visible while the item rows scroll.
        With grdAdjustments_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.True
            .SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
        End With
        AddAdjustmentToIncomeSummary(grdAdjustments_.DisplayLayout.Bands(0))
        AddAGISummary(grdAdjustments_.DisplayLayout.Bands(0))

    End Sub
    ''' <summary>
    ''' Adds one footer line of four summaries. Each summary uses the same column as its source and
    ''' its position, so each value sits under its own column: a caption under the description, the
    ''' payor and receiver category totals under their values, and a blank under Notes.
    ''' </summary>
    Private Sub AddAdjustmentToIncomeSummary(ByVal band As UltraGridBand)

        With band.Summaries.Add("AdjToIncomeCaption", _
                                SummaryType.Custom, _
                                New GridSummaryCaption(), _
                                band.Columns("DataItemDesc"), _
                                SummaryPosition.UseSummaryPositionColumn, _
                                band.Columns("DataItemDesc"))
            ' The format has no {0} placeholder, so the text appears literally whatever the
            ' caption calculator returns.
            .DisplayFormat = "Total Adjustments to Income: "
            With .Appearance
                .ForeColor = System.Drawing.Color.DarkBlue
                .BackColor = System.Drawing.Color.White
            End With
        End With

        With band.Summaries.Add("PayorAdjToIncome", _
                                 SummaryType.Custom, _
                                 New FedCategoryTotalSummary(CaseManager_.Payor, CDFEnum.Category.Adjustments), _
                                 band.Columns("PayorValue"), _
                                 SummaryPosition.UseSummaryPositionColumn, _
                                 band.Columns("PayorValue"))
            ' Rounds to whole numbers and puts negatives in parentheses without a minus sign, so
            ' 12345.6 shows as 12,346 and -2500 shows as (2,500).
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("ReceiverAdjToIncome", _
                                 SummaryType.Custom, _
                                 New FedCategoryTotalSummary(CaseManager_.Receiver, CDFEnum.Category.Adjustments), _
                                 band.Columns("ReceiverValue"), _
                                 SummaryPosition.UseSummaryPositionColumn, _
                                 band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("AdjToIncomeNotes", _
                               SummaryType.Custom, _
                               New GridSummaryCaption(), _
                               band.Columns("Notes"), _
                               SummaryPosition.UseSummaryPositionColumn, _
                               band.Columns("Notes"))
            ' A single space leaves the Notes footer cell visually empty while it keeps the
            ' caption colours, so the footer line reads as one band.
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = System.Drawing.Color.DarkBlue
                .BackColor = System.Drawing.Color.White
            End With
        End With

    End Sub
    ''' <summary>
    ''' Has the same layout as the adjustments footer, but the payor and receiver figures come from
    ''' FedSummary with the AGI type instead of a category total.
    ''' </summary>
    Private Sub AddAGISummary(ByVal band As UltraGridBand)

        With band.Summaries.Add("AdjustedGICaption", _
                                SummaryType.Custom, _
                                New GridSummaryCaption(), _
                                band.Columns("DataItemDesc"), _
                                SummaryPosition.UseSummaryPositionColumn, _
                                band.Columns("DataItemDesc"))
            .DisplayFormat = "Adjusted Gross Income: "
            With .Appearance
                .ForeColor = System.Drawing.Color.DarkBlue
                .BackColor = System.Drawing.Color.White
            End With
        End With

        With band.Summaries.Add("PayorAdjustedGrossIncome", _
                                SummaryType.Custom, _
                                New FedSummary(CaseManager_.Payor, FedSummary.FedSummaryType.AGI), _
                                band.Columns("PayorValue"), _
                                SummaryPosition.UseSummaryPositionColumn, _
                                band.Columns("PayorValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("ReceiverAdjustedGrossIncome", _
                                SummaryType.Custom, _
                                New FedSummary(CaseManager_.Receiver, FedSummary.FedSummaryType.AGI), _
                                band.Columns("ReceiverValue"), _
                                SummaryPosition.UseSummaryPositionColumn, _
                                band.Columns("ReceiverValue"))
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("AdjustedGINotes", _
                               SummaryType.Custom, _
                               New GridSummaryCaption(), _
                               band.Columns("Notes"), _
                               SummaryPosition.UseSummaryPositionColumn, _
                               band.Columns("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = System.Drawing.Color.DarkBlue
                .BackColor = System.Drawing.Color.White
            End With
        End With

    End Sub
    ''' <summary>
    ''' Only the first call resolves the provider plugin by name, creates the binder and caches the
    ''' case manager; later calls reuse them and only rebind the Adjustments category items.
    ''' </summary>
    Private Sub RefreshAdjustmentsGrid()

        If moDataProvider_ Is Nothing Then
            moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider")
            AdjustmentDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager
        End If

        BindView(AdjustmentDataBinder_, CaseManager_.DataItemsObject.FedDataItems(CDFEnum.Category.Adjustments))
        ' Assigning the data source is what drives the grid's InitializeLayout and InitializeRow
        ' handlers below.
        grdAdjustments_.DataSource = AdjustmentDataBinder_

    End Sub
#End Region

#Region " Control Events "
    ''' <summary>
    ''' Passes no arguments on, so a listener learns only that some cell changed.
    ''' </summary>
    Private Sub grdAdjustments__AfterCellUpdate(ByVal sender As Object, _
                                                ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAdjustments_.AfterCellUpdate

        RaiseEvent AfterCellUpdate()

    End Sub
    ''' <summary>
    ''' CellChange sets the flag on each edit keystroke and this clears it when editing ends, so the
    ''' flag is True only while a cell edit is in progress.
    ''' </summary>
    Private Sub grdAdjustments__AfterExitEditMode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdAdjustments_.AfterExitEditMode

        moDataProvider_.UserChangedData = False

    End Sub
    Private Sub grdAdjustments__CellChange(ByVal sender As Object, _
                                           ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAdjustments_.CellChange

        moDataProvider_.UserChangedData = True

    End Sub
    Private Sub grdAdjustments__InitializeLayout(ByVal sender As Object, _
                                                 ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAdjustments_.InitializeLayout


        ' Hides every bound column first, so only the four configured columns show. Flag and state
        ' columns stay hidden but can still be read by InitializeRow.
        Dim columns As ColumnsCollection = e.Layout.Bands(0).Columns
        ' hide all the columns
        Dim c As UltraGridColumn
        For Each c In columns
            c.Hidden = True
        Next c
        With columns("DataItemDesc")
            .Header.Caption = "Description"
            .Header.VisiblePosition = 0
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 300
            .CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
            .CellActivation = Activation.NoEdit
        End With

        ' Allows up to ten digit positions with the locale's number symbols ({LOC}). The prompt
        ' character is the null character, so empty positions show nothing while editing.
        With columns("PayorValue")
            .Header.Caption = "Payor"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = HAlign.Right
            ' Uses the same pattern as the footer totals, so cells and totals format alike, for
            ' example -2500 as (2,500).
            .Format = "#,##0;(#,##0)"
            .MaskInput = "{LOC}nnnnnnnnnn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ChrW(0)
        End With

        With columns("ReceiverValue")
            .Header.Caption = "Receiver"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = HAlign.Right
            .Format = "#,##0;(#,##0)"
            .MaskInput = "{LOC}nnnnnnnnnn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ChrW(0)
        End With

        ' Notes gets no width or activation setting, so the grid's defaults apply to it.
        With columns("Notes")
            .Header.Caption = "Notes"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
        End With
       
    End Sub
    ''' <summary>
    ''' Decides which value cells are editable. Both start read-only. If DisableFlag is True they
    ''' stay that way. Otherwise, if FEDFlag or FICAFlag is set, both become editable; if neither is
    ''' set, each side is editable only when its State cell is not DBNull. For example, with all
    ''' flags False, PayorState holding a value and ReceiverState DBNull, only Payor can be edited.
    ''' </summary>
    Private Sub grdAdjustments__InitializeRow(ByVal sender As Object, ByVal _
                                              e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdAdjustments_.InitializeRow

        Dim bRow As Boolean = False
        With grdAdjustments_.DisplayLayout.Bands(0)

            ' Skipping re-initialization means activation is decided once per row load and is not
            ' recomputed after a value changes.
            If Not e.ReInitialize AndAlso e.Row.Band Is grdAdjustments_.DisplayLayout.Bands(0) Then

                e.Row.Cells("PayorValue").Activation = Activation.NoEdit
                e.Row.Cells("ReceiverValue").Activation = Activation.NoEdit

                'case 20130513-02
                'only dbnull or deleted rows will dissallow data entry for all data items except
                'DataItem.AlimonyOrChildSupportPaid, DataItem.InterestIncome
                If Not CBool(e.Row.Cells("DisableFlag").Text) Then
                    bRow = (CBool(e.Row.Cells("FEDFlag").Text) Or CBool(e.Row.Cells("FICAFlag").Text))

                    If bRow Then
                        e.Row.Cells("PayorValue").Activation = Activation.AllowEdit
                        e.Row.Cells("ReceiverValue").Activation = Activation.AllowEdit

                    Else

                        If e.Row.Cells("PayorState").Value IsNot DBNull.Value Then
                            e.Row.Cells("PayorValue").Activation = Activation.AllowEdit
                        End If

                        If e.Row.Cells("ReceiverState").Value IsNot DBNull.Value Then
                            e.Row.Cells("ReceiverValue").Activation = Activation.AllowEdit
                        End If
                    End If
                End If

            End If
        End With

    End Sub
    ''' <summary>
    ''' Key handling is handed to the shared GridKeyDown helper, which receives this grid along with
    ''' the original sender and arguments.
    ''' </summary>
    Private Sub grdAdjustments__KeyDown(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAdjustments_.KeyDown

        GridKeyDown(grdAdjustments_, sender, e)

    End Sub
    ''' <summary>
    ''' Same hand-off as KeyDown, here to GridKeyUp.
    ''' </summary>
    Private Sub grdAdjustments__KeyUp(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAdjustments_.KeyUp

        GridKeyUp(grdAdjustments_, sender, e)

    End Sub
#End Region

End Class
End Namespace
