' Shows and edits the manual GFE charge lines of one Purchase for a single tolerance category in a
' grid, with a toolbar above it. The constructor only builds the toolbar and an empty grid;
' RefreshControl must be called to bind the tolerance's data view through a BindingSource.
' Rebinding fires InitializeLayout, which picks and formats the visible columns. For the 10%
' category, refresh also builds footer summaries and a print option combo bound to GroupManualGFE.
' For the no-tolerance category, InitializeRow highlights rows. Adds, deletes and committed cell
' edits go to the GroupManualGFE business object.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.BO.grpManualGFE
Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.GUI.GFEManualSummary
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class ucManualGfeTolGrid
    Implements IHUDControl

#Region "CONST"
    ''' <summary>
    ''' Summary keys shared by AddTenTolDiffGridSummary and grdGFE__SummaryValueChanged; only
    ''' summaries with these keys are recolored.
    ''' </summary>
    Private Const GFE_DIFF_AMT As String = "GFEDiffAmt"
    Private Const GFE_DIFF_PCT As String = "GFEDiffPercent"
    ''' <summary>
    ''' Name given to the Add toolbar item and matched in ToolStripGrid__ItemClicked; the separator,
    ''' label and combo have no matching name, so clicks on them do nothing.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    ''' <summary>
    ''' Key of the unbound button column inserted in InitializeLayout, also reused as the
    ''' confirmation box caption.
    ''' </summary>
    Const ColDelete As String = "Delete"
#End Region

#Region "Private VARs"
    ''' <summary>
    ''' Owner of GroupManualGFE, the source of the rows, the summary values and the print option
    ''' binding.
    ''' </summary>
    Private ParentBO_ As Purchase
    ''' <summary>
    ''' Stays Nothing until the first RefreshManualGFEGrid call, so InitGfeHudNegativeDiffPrintCombo
    ''' can only run after that.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Selects which rows the data view holds, the Description header text, and whether 10%
    ''' summaries or row highlighting apply.
    ''' </summary>
    Private Tolerance_ As ManualGfeTolType
#End Region

#Region "PreoPERTIES"
    ''' <summary>
    ''' WithEvents lets the Handles clauses below follow whatever instance is assigned, including
    ''' each new grid made by InitGFEGrid.
    ''' </summary>
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdGFE_ As UltraGrid
    Private WithEvents GFEDataBinder_ As BindingSource
    ''' <summary>
    ''' Only created for the 10% tolerance; every use of it is guarded by the same tolerance test.
    ''' </summary>
    Private WithEvents tsPrintOpt_ As ToolStripComboBox

#End Region

#Region "CTRO"
    Public Sub New(ByVal Parent As Purchase, ByVal Tolerance As ManualGfeTolType)
        MyBase.New()
        InitializeComponent()

        ParentBO_ = Parent
        Tolerance_ = Tolerance

        ' One binder is reused for the life of the control; each refresh just swaps its
        ' DataSource.
        GFEDataBinder_ = New BindingSource()
        InitControl()

    End Sub
#End Region

#Region "Shared"
    Public Overloads Sub RefreshControl() Implements IHUDControl.RefreshControl
        RefreshManualGFEGrid()
        ' The binding order matters: RefreshManualGFEGrid rebinds the grid first, so the
        ' Description, GFEAmount and HUDAmount columns exist when AddGridSummary references them.
        ' It also sets moDataProvider_ before the combo is filled.
        If Tolerance_ = ManualGfeTolType.GFE_10pct Then
            AddGridSummary()
            InitGfeHudNegativeDiffPrintCombo()
            With tsPrintOpt_.ComboBox
                ' Bindings are cleared before adding because RefreshControl can run many times,
                ' and WinForms rejects a second binding to the same SelectedValue property.
                .DataBindings.Clear()
                ' OnPropertyChanged writes the chosen PrintID to GfeHudNegPrintOption as soon as
                ' the selection changes, not when focus leaves the combo.
                .DataBindings.Add("SelectedValue", Me.ParentBO_.GroupManualGFE, "GfeHudNegPrintOption", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Commits any pending edit in the active row to the bound view, so the business object holds
    ''' it before its data is cached.
    ''' </summary>
    Public Sub SaveToCache()
        If Not grdGFE_.ActiveRow Is Nothing Then grdGFE_.ActiveRow.Update()
    End Sub
#End Region

#Region "PRIVATE METHODS"
    ''' <summary>
    ''' Builds the toolbar once from the constructor; the 10% category also gets a label and a fixed
    ''' 80-pixel print option combo.
    ''' </summary>
    Private Sub InitGridToolStrip()

        ToolStripGrid_ = New ToolStrip
        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        'Add 
        Dim tsItem As ToolStripItem = ToolStripGrid_.Items.Add("Add New", CType(Registrar.Instance.GetImage("imgAdd"), Image))
        tsItem.Name = MenuAdd

        If Tolerance_ = ManualGfeTolType.GFE_10pct Then
            Dim Separator1 As New ToolStripSeparator()
            ToolStripGrid_.Items.Add(Separator1)

            Dim tsItemDescription As New ToolStripLabel("Print option if GFE-HUD increase is negative: ")
            ToolStripGrid_.Items.Add(tsItemDescription)

            tsPrintOpt_ = New ToolStripComboBox
            With tsPrintOpt_
                .AutoSize = False
                .Width = 80
            End With
            ToolStripGrid_.Items.Add(tsPrintOpt_)
        End If

        ' The toolbar is added before the grid. The grid is docked Fill and brought to front, so
        ' it docks last and takes the space below the toolbar.
        Controls.Add(ToolStripGrid_)
    End Sub
    ''' <summary>
    ''' Fills the combo only while it has no items, so later refreshes do not query the provider
    ''' again. If the list comes back empty, the query repeats on the next refresh.
    ''' </summary>
    Private Sub InitGfeHudNegativeDiffPrintCombo()
        If tsPrintOpt_.ComboBox.Items.Count = 0 Then
            Dim dt As DataTable = moDataProvider_.GetGfeHudNegativeDiffPrintList
            With tsPrintOpt_.ComboBox
                .DropDownStyle = ComboBoxStyle.DropDownList
                .DataSource = dt
                .DisplayMember = "Description"
                .ValueMember = "PrintID"
            End With
        End If
    End Sub
    ''' <summary>
    ''' The toolbar must be created first so its Top docking and the grid's Fill docking lay out as
    ''' described above.
    ''' </summary>
    Private Sub InitControl()
        InitGridToolStrip()
        InitGFEGrid()
    End Sub
    ''' <summary>
    ''' Replaces any existing grid with a new one; assigning the WithEvents field moves all grid
    ''' handlers to the new instance.
    ''' </summary>
    Private Overloads Sub InitGFEGrid()

        If Me.Controls.Contains(grdGFE_) Then
            Me.Controls.Remove(grdGFE_)
        End If


        grdGFE_ = New UltraGrid

        'Init layout and override controls
        InitGrid()

        Controls.Add(grdGFE_)

        'PHOENIX-2107 per requested
        With grdGFE_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            .DisplayLayout.Bands(0).UseRowLayout = True
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub
    ''' <summary>
    ''' New rows may be added in the grid, but built-in deletion is off; rows are removed only
    ''' through the Delete button column and GroupManualGFE.Delete.
    ''' </summary>
    Public Sub InitGrid()

        With grdGFE_.DisplayLayout

            With .Override
                .AllowAddNew = AllowAddNew.Yes
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False

                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.Word
                .HeaderClickAction = HeaderClickAction.Select
                .CellPadding = 0

                .ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand

                .RowSelectors = Infragistics.Win.DefaultableBoolean.True

                .RowAlternateAppearance.BackColor = Color.LightBlue
                .RowSizing = RowSizing.AutoFixed

            End With
            ' Tab on the last cell moves focus out of the grid instead of wrapping to the first
            ' row.
            .TabNavigation = TabNavigation.NextControlOnLastCell


            'general
            With .Appearance
                .BackColor = Color.White
            End With

        End With
    End Sub
    ''' <summary>
    ''' Rebinds the grid to a fresh data view for the current tolerance, fetching the data provider
    ''' from the registrar on first use.
    ''' </summary>
    Private Sub RefreshManualGFEGrid()

        'Restore tables to default states.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider")
        End If

        Dim View As System.Data.DataView = ParentBO_.GroupManualGFE.GetDataView(Tolerance_)
        ' The binder hands its own filter to the view it is given, so it takes the view's.
        GFEDataBinder_.Filter = View.RowFilter
        GFEDataBinder_.DataSource = View


        'hook to the data source
        grdGFE_.DataSource = Nothing
        grdGFE_.DataSource = GFEDataBinder_

    End Sub

#End Region

#Region "PRIVATE: EVENTS"

    ''' <summary>
    ''' Commits the row each time a cell leaves edit mode, so the business object and summaries see
    ''' the value without waiting for a row change.
    ''' </summary>
    Private Sub grdGFE__AfterExitEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles grdGFE_.AfterExitEditMode
        grdGFE_.ActiveRow.Update()
    End Sub
    ''' <summary>
    ''' Handles the Delete button. The deleted row is the binder's current item, identified by its
    ''' LineID Guid. The confirmation defaults to No, and any failure from Delete is shown in a
    ''' message box rather than raised.
    ''' </summary>
    Private Sub grdGFE__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdGFE_.ClickCellButton
        Dim sColumnKey As String = e.Cell.Column.Key

        Select Case sColumnKey

            Case ColDelete
                Try
                    Dim msg As String = "Delete selected record. Continue?"
                    If MessageBox.Show(msg, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Dim dr As DataRow = CType(GFEDataBinder_.Current, DataRowView).Row
                        Dim guidDelete As Guid = dr("LineID")

                        ParentBO_.GroupManualGFE.Delete(guidDelete)

                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

                Finally
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Hides every column from the data view, then shows only the inserted Delete button column and
    ''' the Description, LineNum, GFEAmount and HUDAmount columns. Any other view column stays
    ''' hidden, and the four named columns must exist in the view.
    ''' </summary>
    Private Sub grdGFE__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdGFE_.InitializeLayout
        Dim band As UltraGridBand = e.Layout.Bands(0)

        'Hide all column
        With band.Columns
            Dim e2 As Infragistics.Win.UltraWinGrid.ColumnEnumerator = CType(.GetEnumerator(), Infragistics.Win.UltraWinGrid.ColumnEnumerator)
            While e2.MoveNext()
                CType(e2.Current, Infragistics.Win.UltraWinGrid.UltraGridColumn).Hidden = True
            End While

            With .Insert(0, ColDelete)
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = CType(Registrar.Instance().GetImage("imgDelete"), Image)
                .Width = 25
                .TabStop = False
                .Hidden = False
            End With

            'Description
            With .Item("Description")
                ' Header text depends on Tolerance_; see GetDescriptionHeaderText.
                .Header.Caption = GetDescriptionHeaderText(Tolerance_)
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .CellAppearance.ForeColorDisabled = Color.Black
                .Width = 270
            End With

            'LineNum
            With .Item("LineNum")
                .Header.Caption = "HUD Ref"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .CellAppearance.ForeColorDisabled = Color.Black
                .Width = 60
            End With

            'GFEAmount
            With .Item("GFEAmount")
                .Header.Caption = "GFE Amount"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 80
                .CellAppearance.TextHAlign = HAlign.Right
                ' Positive values show with grouping and two decimals, negatives in parentheses;
                ' for example -1234.5 displays as (1,234.50).
                .Format = "#,##0.00;(#,##0.00)"
                ' The input mask allows a leading minus, up to ten integer digits and two decimal
                ' places.
                .MaskInput = "{LOC}-nnnnnnnnnn.nn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Nothing
                .NullText = "0.00"
            End With

            'HUDAmount
            With .Item("HUDAmount")
                ' Same display and input format as GFEAmount, but with a black disabled-text color
                ' like Description and LineNum.
                .Header.Caption = "POC+HUD Total"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 80
                .CellAppearance.ForeColorDisabled = Color.Black
                .CellAppearance.TextHAlign = HAlign.Right
                .Format = "#,##0.00;(#,##0.00)"
                .MaskInput = "{LOC}-nnnnnnnnnn.nn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Nothing
                .NullText = "0.00"
            End With
        End With

    End Sub

    ''' <summary>
    ''' Runs when a row is created and again when its values change, so highlighting follows edits.
    ''' Only first-band rows are handled.
    ''' </summary>
    Private Sub grdGFE__InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdGFE_.InitializeRow

        Dim band As UltraGridBand = grdGFE_.DisplayLayout.Bands(0)

        If e.Row.Band Is band Then

            SetRowCells(e.Row)

        End If
    End Sub

    ''' <summary>
    ''' Key handling is delegated to the shared Friend routines in the KEY EVENTS region.
    ''' </summary>
    Private Sub grdGFE__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdGFE_.KeyDown
        Me.GridKeyDown(grdGFE_, sender, e)
    End Sub
    Private Sub grdGFE__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdGFE_.KeyUp
        Me.GridKeyUp(grdGFE_, sender, e)
    End Sub

    ''' <summary>
    ''' Only the two difference summaries of the 10% category are recolored. Errors while coloring
    ''' are swallowed so summary updates do not break the grid.
    ''' </summary>
    Private Sub grdGFE__SummaryValueChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.SummaryValueChangedEventArgs) Handles grdGFE_.SummaryValueChanged
        Try
            If Tolerance_ = ManualGfeTolType.GFE_10pct Then
                Select Case e.SummaryValue.Key
                    Case GFE_DIFF_AMT, GFE_DIFF_PCT
                        Me.SetSummaryCellColor(e)
                    Case Else
                        'do nothing
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A blank summary value gets gray. Otherwise the background is salmon when GroupManualGFE
    ''' reports the 10% tolerance exceeded, and gray when it does not. A Nothing value leaves the
    ''' color unchanged.
    ''' </summary>
    Private Sub SetSummaryCellColor(ByVal e As SummaryValueChangedEventArgs)
        If Not e.SummaryValue.Value Is Nothing Then
            If e.SummaryValue.Value.ToString.Trim.Length = 0 Then
                e.SummaryValue.SummarySettings.Appearance.BackColor = System.Drawing.Color.LightGray
            Else
                If ParentBO_.GroupManualGFE.IsTenTolerancePercentOver Then
                    e.SummaryValue.SummarySettings.Appearance.BackColor = System.Drawing.Color.LightSalmon
                Else
                    e.SummaryValue.SummarySettings.Appearance.BackColor = System.Drawing.Color.LightGray
                End If
            End If
        End If
    End Sub

#End Region

#Region "KEY EVENTS"
    ''' <summary>
    ''' Set in GridKeyDown when an Up or Down arrow forced the cell out of edit mode; read and reset
    ''' by GridKeyUp.
    ''' </summary>
    Dim PutBackInEditMode As Boolean = False

    ''' <summary>
    ''' Pressing Up or Down inside an editing cell first leaves edit mode, so the arrow moves to
    ''' another row instead of changing the value. For a drop-down list cell this only happens while
    ''' the list is closed, so arrows still move through an open list.
    ''' </summary>
    Friend Sub GridKeyDown(ByVal grid_ As UltraGrid, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Try

            If (e.KeyCode = Keys.Down Or (e.KeyCode = Keys.Up)) AndAlso Not (grid_.ActiveCell Is Nothing) Then

                'if active cell is combo, up down key strooke will\ automatically change contenct
                If grid_.ActiveCell.IsInEditMode Then
                    If (grid_.ActiveCell.StyleResolved = ColumnStyle.DropDownList) Then
                        If Not grid_.ActiveCell.DroppedDown Then
                            PutBackInEditMode = True
                            grid_.PerformAction(UltraGridAction.ExitEditMode)
                        End If
                    Else
                        PutBackInEditMode = True
                        grid_.PerformAction(UltraGridAction.ExitEditMode)
                    End If
                End If

            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Finishes the arrow-key move started in GridKeyDown by putting the newly active cell back
    ''' into edit mode, then clears the flag so ordinary key releases do nothing.
    ''' </summary>
    Friend Sub GridKeyUp(ByVal grid_ As UltraGrid, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Try
            If PutBackInEditMode Then
                PutBackInEditMode = False
                grid_.PerformAction(UltraGridAction.EnterEditMode)
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Misc."

    ''' <summary>
    ''' Only the no-tolerance category is highlighted. Non-numeric or empty amounts count as 0. For
    ''' example, HUD 150 with GFE 100 turns both cells salmon, HUD 50 with a blank GFE does too, and
    ''' equal amounts stay white.
    ''' </summary>
    Private Sub SetRowCells(ByVal gRow As UltraGridRow)

        Dim dHudAmout As Double
        Dim dGFEAmout As Double

        Select Case Me.Tolerance_
            Case ManualGfeTolType.GFE_NoTolerance
                'PHOENIX-943 Highlight rows when hudamount > GFE amount
                dHudAmout = 0
                dGFEAmout = 0
                If IsNumeric(gRow.Cells("HUDAmount").Value) Then
                    dHudAmout = gRow.Cells("HUDAmount").Value
                End If
                If IsNumeric(gRow.Cells("GFEAmount").Value) Then
                    dGFEAmout = gRow.Cells("GFEAmount").Value
                End If
                If (dHudAmout > dGFEAmout) Then
                    gRow.Cells("HUDAmount").Appearance.BackColor = System.Drawing.Color.LightSalmon
                    gRow.Cells("GFEAmount").Appearance.BackColor = System.Drawing.Color.LightSalmon
                Else
                    gRow.Cells("HUDAmount").Appearance.BackColor = System.Drawing.Color.White
                    gRow.Cells("GFEAmount").Appearance.BackColor = System.Drawing.Color.White
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Returns the Description header for the tolerance; an unlisted tolerance gives an empty
    ''' header.
    ''' </summary>
    Private Function GetDescriptionHeaderText(ByVal Tolerance As ManualGfeTolType) As String
        Dim sHeader As String = ""
        Select Case Tolerance
            Case ManualGfeTolType.GFE_NoTolerance
                sHeader = "Charges That Cannot Increase"
            Case ManualGfeTolType.GFE_10pct
                sHeader = "Charges That in Total Cannot Increase More Than 10%"
            Case ManualGfeTolType.GFE_NoLimit
                sHeader = "Charges That Can Change"
            Case Else
                'do nothing
        End Select

        Return sHeader
    End Function

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked

        Dim msg As String = ""

        Select Case e.ClickedItem.Name

            Case MenuAdd 'Adding a new item

                Try
                    ' Adds the new line through the business object for this tolerance; any
                    ' exception is shown in a message box.
                    ParentBO_.GroupManualGFE.AddNew(Tolerance_)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                End Try
        End Select

    End Sub
#End Region

#Region "PHOENIX-331 ADD GRID SUMMARY"

    ''' <summary>
    ''' Rebuilds all footer summaries on every 10% refresh; clearing first avoids duplicate keys
    ''' from an earlier refresh. The footer is fixed at the bottom of the grid.
    ''' </summary>
    Private Sub AddGridSummary()

        Dim band As UltraGridBand = grdGFE_.DisplayLayout.Bands(0)
        ' Clearing any previous custom driven summary
        If band.Summaries.Count > 0 Then
            band.Summaries.Clear()
        End If

        'remove the alternate dark gray row lines caused by displaying summaries in a small band
        band.SummaryFooterCaption = ""
        With grdGFE_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = DefaultableBoolean.True
            .SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
        End With

        'PHOENIX-207 Manual GFE Fix the final total GFE Column to be a specific value
        AddTenTolTotalGridSummary(band)

        AddTenTolDiffGridSummary(band)

    End Sub
    ''' <summary>
    ''' Builds the totals line: a caption under Description, the GFE total under GFEAmount and the
    ''' HUD total under HUDAmount. The totals are computed by GFEManualSummary from GroupManualGFE,
    ''' not by the grid.
    ''' </summary>
    Private Sub AddTenTolTotalGridSummary(ByVal band As UltraGridBand)
        ' With no {0} placeholder, the DisplayFormat text is the caption itself.
        Dim summarySettings_tenPctTotalCaption As SummarySettings = band.Summaries.Add("TotalCaption", SummaryType.Custom, New HUD.GUI.GridSummaryCaption(), band.Columns("Description"), SummaryPosition.UseSummaryPositionColumn, band.Columns("Description"))
        With summarySettings_tenPctTotalCaption
            .DisplayFormat = "Total: "
            '-------------------------------------------
            With .Appearance
                .TextHAlign = HAlign.Right
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White

            End With
        End With
        'GFE Total
        Dim summarySettings_tenPctTotGFE As SummarySettings = band.Summaries.Add("GFETotAmt", SummaryType.Custom, New HUD.GUI.GFEManualSummary(Me.ParentBO_.GroupManualGFE, GFEManualSummaryType.GFETotal), band.Columns("GFEAmount"), SummaryPosition.UseSummaryPositionColumn, band.Columns("GFEAmount"))
        With summarySettings_tenPctTotGFE
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        'POC Total
        Dim summarySettings_tenPctHudTot As SummarySettings = band.Summaries.Add("HudTotAmt", SummaryType.Custom, New HUD.GUI.GFEManualSummary(Me.ParentBO_.GroupManualGFE, GFEManualSummaryType.HudTotal), band.Columns("HUDAmount"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HUDAmount"))
        With summarySettings_tenPctHudTot
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With


    End Sub
    ''' <summary>
    ''' Builds the difference line under the totals line: a caption, the dollar difference under
    ''' GFEAmount, and the percent difference under HUDAmount. Their keys are the constants matched
    ''' in grdGFE__SummaryValueChanged.
    ''' </summary>
    Private Sub AddTenTolDiffGridSummary(ByVal band As UltraGridBand)
        Dim summarySettings_tenPctDiffCaption As SummarySettings = band.Summaries.Add("DiffCaption", SummaryType.Custom, New HUD.GUI.GridSummaryCaption(), band.Columns("Description"), SummaryPosition.UseSummaryPositionColumn, band.Columns("Description"))
        With summarySettings_tenPctDiffCaption
            .DisplayFormat = "Increase between GFE and HUD-1 Charges: " ''PHOENIX_416
            '-------------------------------------------
            With .Appearance
                .TextHAlign = HAlign.Right
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White


            End With
        End With

        'GFE Diff in dollar
        Dim summarySettings_tenPctDiffGFEAmt As SummarySettings = band.Summaries.Add(GFE_DIFF_AMT, SummaryType.Custom, New HUD.GUI.GFEManualSummary(Me.ParentBO_.GroupManualGFE, GFEManualSummaryType.DiffAmt), band.Columns("GFEAmount"), SummaryPosition.UseSummaryPositionColumn, band.Columns("GFEAmount"))
        With summarySettings_tenPctDiffGFEAmt
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        'GFE Diff in percent
        Dim summarySettings_tenPctDiffGFEPercent As SummarySettings = band.Summaries.Add(GFE_DIFF_PCT, SummaryType.Custom, New HUD.GUI.GFEManualSummary(Me.ParentBO_.GroupManualGFE, GFEManualSummaryType.DiffPercent), band.Columns("HUDAmount"), SummaryPosition.UseSummaryPositionColumn, band.Columns("HUDAmount"))

        ' The percent value uses the same two-decimal number format as the amounts, with no
        ' percent sign added.
        With summarySettings_tenPctDiffGFEPercent
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

    End Sub
#End Region


End Class
