' Shows the adjustment-category AMT data items in a grid with Payor and Receiver value columns,
' plus four fixed footer lines of AMT totals for each side. The constructor only builds and docks
' an empty grid; RefreshControl must run before data or summaries appear, because it fetches the
' data provider and case manager on first use, binds the data, then rebuilds the summaries from
' columns that exist only after binding. Grid events set the provider's UserChangedData flag while
' a cell is edited, pass cell updates on to the host, and decide for each row which value cells
' can be edited.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CDF.Data
Imports System.Windows.Forms

Namespace Controls
Public Class ucAMTAdjustmentGrid
    Implements ICDFControl

#Region "Events"

    ''' <summary>
    ''' Raised with no arguments after any grid cell is updated, so listeners must re-read the data
    ''' themselves to learn what changed.
    ''' </summary>
    Public Event AfterCellUpdate()

#End Region


#Region "Class Level Variables"

    ''' <summary>
    ''' Set on the first RefreshAdjustmentsGrid call and kept afterwards; the CellChange and
    ''' AfterExitEditMode handlers write its UserChangedData flag.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Supplies the adjustment data items and the Payor and Receiver objects handed to every
    ''' AMTSummary, so it must be set before AddGridSummary runs.
    ''' </summary>
    Private CaseManager_ As CaseManager

#End Region

#Region "Properties"

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whatever grid is assigned here,
    ''' including the new one built in InitAdjustmentGrid.
    ''' </summary>
    Private WithEvents grdAdjustments_ As UltraGrid
    ''' <summary>
    ''' Created once together with the provider and reused, so later refreshes rebind through the
    ''' same BindingSource the grid already uses.
    ''' </summary>
    Private WithEvents AdjustmentDataBinder_ As BindingSource

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Builds the grid but binds nothing; the host calls RefreshControl to load data.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        InitAdjustmentGrid()
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Binding comes first because the summaries look up band columns by name (DataItemDesc,
    ''' PayorValue, ReceiverValue, Notes) and need CaseManager_, both of which exist only after the
    ''' refresh.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        Call RefreshAdjustmentsGrid()
        Call AddGridSummary()
    End Sub

#End Region

#Region "Private Methods"

    '----------------------------------------------------------------------------------
    'Refreshes the data being displayed in the control
    '----------------------------------------------------------------------------------
    Private Sub RefreshAdjustmentsGrid()
        ' True only on the first call, so the plugin lookup, binder and case manager are set up
        ' once per control.
        If moDataProvider_ Is Nothing Then
            ' Looks the provider up by plugin name from the registrar and keeps it as an
            ' IDataProvider.
            moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider")
            AdjustmentDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager
        End If

        ' Passes the binder and the Adjustment-category AMT data items to BindView; the binder
        ' then becomes the grid's data source.
        BindView(Me.AdjustmentDataBinder_, CaseManager_.DataItemsObject.AMTDataItems(CDFEnum.Category.Adjustment))
        ' Assigning the data source makes the grid raise InitializeLayout and InitializeRow, which
        ' set the columns and per-row editing below.
        Me.grdAdjustments_.DataSource = Me.AdjustmentDataBinder_
    End Sub
    '----------------------------------------------------------------------------------
    'Initializes the control
    '----------------------------------------------------------------------------------
    Private Sub InitAdjustmentGrid()

        ' Removes an earlier grid so repeated calls do not stack grids; on the constructor's call
        ' the field is still Nothing and Contains returns False.
        If Me.Controls.Contains(Me.grdAdjustments_) Then Me.Controls.Remove(Me.grdAdjustments_)

        ' A fresh grid each time, handed to InitGrid for settings that cannot be bound.
        grdAdjustments_ = New UltraGrid
        'initialize properties that are non-bindable
        InitGrid(grdAdjustments_)

        'add the newly created grid onto the control
        Me.Controls.Add(grdAdjustments_)
        With grdAdjustments_
            ' Fill docking plus BringToFront makes the grid cover the whole control above any
            ' other child control.
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    '----------------------------------------------------------------------------------
    'Adds summaries to the adjustments grid
    '----------------------------------------------------------------------------------
    Private Sub AddGridSummary()

        ' Band 0 is the only band the layout and row handlers configure.
        Dim oBand As UltraGridBand = Me.grdAdjustments_.DisplayLayout.Bands(0)

        ' Each refresh adds the same summary keys again, so any summaries from an earlier refresh
        ' are cleared first.
        If oBand.Summaries.Count > 0 Then
            oBand.Summaries.Clear()
        End If
        ' The footer caption is left empty; the labels come from the caption summaries placed in
        ' the Description column.
        oBand.SummaryFooterCaption = ""

        With Me.grdAdjustments_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = DefaultableBoolean.True
            ' BottomFixed keeps the total lines visible at the foot of the grid while rows scroll.
            .SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
        End With

        ' The four calls add their summaries to the same columns in this order, which sets the
        ' top-to-bottom order of the footer lines.
        AddTotalAMTIncomeGridSummary(oBand)
        AddAMTExemptionGridSummary(oBand)
        AddSubjectToAMTIncomeGridSummary(oBand)
        AddTentativeAMTGridSummary(oBand)
    End Sub

    ''' <summary>
    ''' Adds one footer line: a label in Description, the Payor and Receiver totals in their value
    ''' columns, and a blank in Notes; the next three methods repeat this pattern with other keys
    ''' and AMTSummaryType values.
    ''' </summary>
    Private Sub AddTotalAMTIncomeGridSummary(ByVal band As Infragistics.Win.UltraWinGrid.UltraGridBand)

        Dim colAmtSummary, colReceiverAmtSummary As SummarySettings
        ' A custom summary using GridSummaryCaption, whose DisplayFormat holds the fixed label
        ' text; each summary key must differ from every other key in the band.
        With band.Summaries.Add("TotAMTIncomeCaption", SummaryType.Custom, New GridSummaryCaption(), band.Columns.Item("DataItemDesc"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("DataItemDesc"))
            .DisplayFormat = "Total AMT Income: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' The Payor value comes from an AMTSummary built over CaseManager_.Payor with the
        ' TotalAmtIncome type, shown under the PayorValue column.
        colAmtSummary = band.Summaries.Add("PayorAMTIncome", SummaryType.Custom, New AMTSummary(CaseManager_.Payor, AMTSummary.AMTSummaryType.TotalAmtIncome), band.Columns.Item("PayorValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("PayorValue"))
        With colAmtSummary
            ' Positive and negative sections: 12345 shows as "12,345", -12345 as "(12,345)", and 0
            ' as "0".
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        ' Same as the Payor total but over CaseManager_.Receiver, placed under ReceiverValue.
        colReceiverAmtSummary = band.Summaries.Add("ReceiverAMTIncome", SummaryType.Custom, New AMTSummary(CaseManager_.Receiver, AMTSummary.AMTSummaryType.TotalAmtIncome), band.Columns.Item("ReceiverValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("ReceiverValue"))
        With colReceiverAmtSummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("TotAMTIncomeNotes", SummaryType.Custom, New GridSummaryCaption(), band.Columns.Item("Notes"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("Notes"))
            ' A single space so the Notes footer cell shows blank, in the same colours as the
            ' label.
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

    ''' <summary>
    ''' Second footer line, using the AMTExemptions summary type for both sides.
    ''' </summary>
    Private Sub AddAMTExemptionGridSummary(ByVal band As Infragistics.Win.UltraWinGrid.UltraGridBand)

        Dim colAmtSummary, colReceiverAmtSummary As SummarySettings
        With band.Summaries.Add("TotAMTExemptCaption", SummaryType.Custom, New GridSummaryCaption(), band.Columns.Item("DataItemDesc"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("DataItemDesc"))
            .DisplayFormat = "AMT Exemption: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        colAmtSummary = band.Summaries.Add("PayorAMTExempt", SummaryType.Custom, New AMTSummary(CaseManager_.Payor, AMTSummary.AMTSummaryType.AMTExemptions), band.Columns.Item("PayorValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("PayorValue"))
        With colAmtSummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        colReceiverAmtSummary = band.Summaries.Add("ReceiverAMTExempt", SummaryType.Custom, New AMTSummary(CaseManager_.Receiver, AMTSummary.AMTSummaryType.AMTExemptions), band.Columns.Item("ReceiverValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("ReceiverValue"))
        With colReceiverAmtSummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("TotAMTExemptNotes", SummaryType.Custom, New GridSummaryCaption(), band.Columns.Item("Notes"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

    ''' <summary>
    ''' Third footer line, using the IncomeSubjectToAMT summary type for both sides.
    ''' </summary>
    Private Sub AddSubjectToAMTIncomeGridSummary(ByVal band As Infragistics.Win.UltraWinGrid.UltraGridBand)

        Dim colAmtSummary, colReceiverAmtSummary As SummarySettings
        With band.Summaries.Add("TotSubjectToAMTIncomeCaption", SummaryType.Custom, New GridSummaryCaption(), band.Columns.Item("DataItemDesc"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("DataItemDesc"))
            .DisplayFormat = "AMT Income Subject to AMT: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        colAmtSummary = band.Summaries.Add("PayorSubjectToAMTIncome", SummaryType.Custom, New AMTSummary(CaseManager_.Payor, AMTSummary.AMTSummaryType.IncomeSubjectToAMT), band.Columns.Item("PayorValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("PayorValue"))
        With colAmtSummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        colReceiverAmtSummary = band.Summaries.Add("ReceiverSubjectToAMTIncome", SummaryType.Custom, New AMTSummary(CaseManager_.Receiver, AMTSummary.AMTSummaryType.IncomeSubjectToAMT), band.Columns.Item("ReceiverValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("ReceiverValue"))
        With colReceiverAmtSummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("TotSubjectToAMTIncomeNotes", SummaryType.Custom, New GridSummaryCaption(), band.Columns.Item("Notes"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

    ''' <summary>
    ''' Fourth footer line, using the TentativeAMT summary type for both sides.
    ''' </summary>
    Private Sub AddTentativeAMTGridSummary(ByVal band As Infragistics.Win.UltraWinGrid.UltraGridBand)

        Dim colAmtSummary, colReceiverAmtSummary As SummarySettings
        With band.Summaries.Add("TentativeAMTaxCaption", SummaryType.Custom, New GridSummaryCaption(), band.Columns.Item("DataItemDesc"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("DataItemDesc"))
            .DisplayFormat = "Tentative AMT: "
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        colAmtSummary = band.Summaries.Add("PayorTentativeAMTax", SummaryType.Custom, New AMTSummary(CaseManager_.Payor, AMTSummary.AMTSummaryType.TentativeAMT), band.Columns.Item("PayorValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("PayorValue"))
        With colAmtSummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        colReceiverAmtSummary = band.Summaries.Add("ReceiverTentativeAMTax", SummaryType.Custom, New AMTSummary(CaseManager_.Receiver, AMTSummary.AMTSummaryType.TentativeAMT), band.Columns.Item("ReceiverValue"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("ReceiverValue"))
        With colReceiverAmtSummary
            .DisplayFormat = "{0:#,##0;(#,##0)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        With band.Summaries.Add("TentativeAMTaxNotes", SummaryType.Custom, New GridSummaryCaption(), band.Columns.Item("Notes"), SummaryPosition.UseSummaryPositionColumn, band.Columns.Item("Notes"))
            .DisplayFormat = Space(1)
            With .Appearance
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

    End Sub

#End Region

#Region "Grid Events"

    '------------------------------------------------------------------------------
    'when the user has entered a value for a cell,
    'we perform the necessary calculations
    '------------------------------------------------------------------------------
    Private Sub grdAdjustments__AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAdjustments_.AfterCellUpdate
        ' Passes every grid cell update on to the host without details of the cell.
        RaiseEvent AfterCellUpdate()
    End Sub

    Private Sub grdAdjustments__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAdjustments_.AfterExitEditMode
        ' Clears the flag once editing ends, so UserChangedData is True only between a cell change
        ' and leaving edit mode.
        moDataProvider_.UserChangedData = False
    End Sub

    Private Sub grdAdjustments__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAdjustments_.CellChange
        ' Set on each change inside a cell during editing, before the value is committed.
        moDataProvider_.UserChangedData = True
    End Sub

    '----------------------------------------------------------------------------------
    'Sets the Grids Layout
    '----------------------------------------------------------------------------------
    Private Sub grdAdjustments__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAdjustments_.InitializeLayout
        ' Hides every bound column, then shows only Description, Payor, Receiver and Notes in that
        ' order.
        Dim col As UltraGridColumn
        Dim cols As ColumnsCollection = e.Layout.Bands(0).Columns

        'initially hide all the columns
        With cols.GetEnumerator
            ' Hidden columns such as DisableFlag, AMTFlag, PayorState and ReceiverState stay in
            ' the band, and InitializeRow still reads them.
            While .MoveNext
                col = .Current
                col.Hidden = True
            End While
        End With

        '================================================
        'Description
        '================================================
        With cols.Item("DataItemDesc")
            .Header.Caption = "Description"
            .Header.VisiblePosition = 0
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 300
            ' Keeps disabled description text black instead of the default disabled colour.
            .CellAppearance.ForeColorDisabled = Color.Black
            'make non-editable
            .CellActivation = Activation.NoEdit
        End With

        '================================================
        'Payor Value
        '================================================
        With cols.Item("PayorValue")
            .Header.Caption = "Payor"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = HAlign.Right
            ' Same number format as the footer totals, so cells and totals read alike.
            .Format = "#,##0;(#,##0)"
            ' The n positions limit entry length, and {LOC} makes the mask follow the current
            ' locale's separators.
            .MaskInput = "{LOC}nnnnnnnnnn"
            .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
            ' A null prompt character leaves unfilled mask positions blank while editing.
            .PromptChar = ControlChars.NullChar
        End With
        '================================================
        'Receiver Value
        '================================================
        With cols.Item("ReceiverValue")
            .Header.Caption = "Receiver"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 100
            .CellAppearance.TextHAlign = HAlign.Right
            .Format = "#,##0;(#,##0)"
            .MaskInput = "{LOC}nnnnnnnnnn"
            .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ControlChars.NullChar
        End With

        '================================================
        'Notes
        '================================================
        With cols.Item("Notes")
            ' Notes keeps its default width and activation, so users can edit it on every row.
            .Header.Caption = "Notes"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
        End With
    End Sub
    '----------------------------------------------------------------------------------
    'sets the state of the row activation
    '----------------------------------------------------------------------------------
    Private Sub grdAdjustments__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdAdjustments_.InitializeRow
        ' Value cells start locked and are unlocked only by the rules below.
        Dim band As UltraGridBand = Me.grdAdjustments_.DisplayLayout.Bands(0)
        Dim AMTFlag As Boolean = False

        ' Runs only on a row's first initialization in band 0; a re-initialization after a value
        ' change keeps the activation set the first time.
        If e.ReInitialize = False AndAlso e.Row.Band Is band Then
            e.Row.Cells("PayorValue").Activation = Activation.NoEdit
            e.Row.Cells("ReceiverValue").Activation = Activation.NoEdit

            ' Rows whose DisableFlag text reads True keep both value cells locked.
            If e.Row.Cells("DisableFlag").Text <> True Then

                ' The AMTFlag cell's text is converted to Boolean.
                AMTFlag = e.Row.Cells("AMTFlag").Text

                ' An AMT row unlocks both sides; otherwise each side unlocks only when its state
                ' cell holds a value, so a row with PayorState set and ReceiverState DBNull lets
                ' only Payor be edited.
                If AMTFlag = True Then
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
    End Sub

    Private Sub grdAdjustments__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAdjustments_.KeyDown
        ' Key presses go to the shared GridKeyDown helper along with this grid.
        GridKeyDown(Me.grdAdjustments_, sender, e)
    End Sub

    Private Sub grdAdjustments__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAdjustments_.KeyUp
        ' Key releases go to the shared GridKeyUp helper along with this grid.
        GridKeyUp(Me.grdAdjustments_, sender, e)
    End Sub

#End Region


End Class
End Namespace
