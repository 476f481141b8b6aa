' A user control that shows a purchase's GFE group data in an Infragistics grid with a category
' band ("TolCat") over a detail band ("RelateID"), plus a print-option combo and add and delete
' actions. The constructor stores the parent Purchase and builds an unbound grid, and
' RefreshControl binds it to ParentBO_.GroupGFE.GFEDS, rebuilds the footer summaries, binds the
' combo and expands every row. InitializeLayout shapes both bands, and InitializeRow hands each
' detail row to SetRowCells, which sets editability, tolerance dropdown contents and highlight
' colours. Tolerance edits, additions and deletions go to the business object and then call
' RefreshControl, so the grid is rebuilt from the data rather than patched. GridKeyDown and
' GridKeyUp share PutBackInEditMode so that arrow-key row moves keep editing.
Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.BO
Imports System.Text.RegularExpressions
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel

Public Class ucGFE
    Implements IHUDControl

#Region " Class data... "

    ''' <summary>
    ''' Summary keys used twice: when AddTenTolDiffGridSummary adds the difference summaries, and in
    ''' SummaryValueChanged to choose which summary values get recoloured.
    ''' </summary>
    Private Const GFE_DIFF_AMT As String = "GFEDiffAmt"
    Private Const GFE_DIFF_PCT As String = "GFEDiffPercent"

    ''' <summary>
    ''' Key of the unbound button column that InitializeLayout inserts. ClickCellButton and
    ''' SetRowCells look it up by this key, and it is also the caption of the delete confirmation
    ''' dialog.
    ''' </summary>
    Private Const ColDelete As String = "Delete"

    ''' <summary>
    ''' Purchase whose GroupGFE supplies the bound DataSet, the summary calculations and the add and
    ''' delete operations. It is set in the constructor and must not be Nothing by the time
    ''' RefreshControl runs.
    ''' </summary>
    Private ParentBO_ As BO.Purchase

    ''' <summary>
    ''' Fetched lazily on the first RefreshGFEGrid. The combo loader and the GetTolerance helpers
    ''' use it, so those only work once a refresh has run.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

    ''' <summary>
    ''' Declared WithEvents so the handlers below stay attached when InitGFEGrid assigns a new grid
    ''' instance.
    ''' </summary>
    Private WithEvents grdGFE_ As UltraGrid

    Private WithEvents GFEDataBinder_ As BindingSource

    ''' <summary>
    ''' Set by GridKeyDown when an Up or Down arrow forces the active cell out of edit mode.
    ''' GridKeyUp reads it and clears it.
    ''' </summary>
    Private PutBackInEditMode As Boolean = False

#End Region

#Region " Constructor... "


    ''' <summary>
    ''' Leaves the grid unbound. The host must call RefreshControl before any data, summaries or
    ''' data provider are available.
    ''' </summary>
    Public Sub New(ByVal Parent As HUD.BO.Purchase)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ParentBO_ = Parent
        InitGFEGrid()

    End Sub

#End Region


    ''' <summary>
    ''' Full rebuild of binding, summaries and combo. It also runs after a tolerance edit, an add
    ''' and a delete.
    ''' </summary>
    Public Sub RefreshControl() Implements IHUDControl.RefreshControl
        RefreshGFEGrid()

    End Sub

#Region " Methods... "

    Private Sub InitGFEGrid()
        ' Drops any earlier grid so repeated calls do not stack grids inside the panel.
        If PnlGrid_.Controls.Contains(grdGFE_) Then
            PnlGrid_.Controls.Remove(grdGFE_)
        End If
        grdGFE_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        InitGrid()
        PnlGrid_.Controls.Add(grdGFE_)
        With grdGFE_
            'Turn auto fit columns ON 12/11/2008
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            ' Row layout mode is switched on for band 0 only. Fill docking plus BringToFront keeps
            ' the grid over any other panel children.
            .DisplayLayout.Bands(0).UseRowLayout = True
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Turns off the grid's built-in delete, so removal goes only through the Delete button column
    ''' and GroupGFE.Delete. Adding rows through the grid is allowed.
    ''' </summary>
    Private Sub InitGrid()
        With grdGFE_.DisplayLayout
            With .Override
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
                .CellPadding = 0
                .ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                .ExpansionIndicator = Infragistics.Win.UltraWinGrid.ShowExpansionIndicator.Never
            End With
            .MaxRowScrollRegions = 1

            .RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
            ' Tab moves focus to the next control instead of cycling through the cells.
            .TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl

            .Appearance.BackColor = Color.White
        End With
    End Sub


    Private Sub RefreshGFEGrid()
        If moDataProvider_ Is Nothing Then
            ' DirectCast throws if the registered plugin does not implement IDataProvider.
            moDataProvider_ = DirectCast(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), IDataProvider)
        End If
        ' A new BindingSource is made on every refresh, so nothing from the previous binding
        ' carries over.
        GFEDataBinder_ = New BindingSource
        GFEDataBinder_.DataSource = ParentBO_.GroupGFE.GFEDS

        ' Clearing the source first makes the next assignment rebind from scratch, so
        ' InitializeLayout and InitializeRow run again on the current data.
        grdGFE_.DataSource = Nothing
        grdGFE_.DataSource = GFEDataBinder_
        ' Must come after binding, because the "RelateID" band it reads only exists once the grid
        ' is bound.
        AddGridSummary()

        ' The combo list is filled before the SelectedValue binding is added, so the bound value
        ' has items to match.
        InitGfeHudNegativeDiffPrintCombo()
        With tsPrintOpt_.ComboBox
            ' Clearing avoids stacking a duplicate binding on each refresh. OnPropertyChanged
            ' writes a new selection into GfeHudNegPrintOption at once, not when focus leaves.
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", ParentBO_.GroupGFE, "GfeHudNegPrintOption", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' ExpandAll(True) also expands descendants, so every detail row under every category is
        ' visible.
        grdGFE_.Rows.ExpandAll(True)
        ' The filter is created only once, because the grid instance is kept across refreshes.
        If grdGFE_.CreationFilter Is Nothing Then grdGFE_.CreationFilter = New RemoveGfeSummaryCreationFilter()

    End Sub

    ''' <summary>
    ''' Loads the list only while the combo is empty. An empty table from the provider therefore
    ''' means the provider is queried again on each refresh.
    ''' </summary>
    Private Sub InitGfeHudNegativeDiffPrintCombo()
        If tsPrintOpt_.ComboBox.Items.Count = 0 Then
            Dim dt = moDataProvider_.GetGfeHudNegativeDiffPrintList()
            With tsPrintOpt_.ComboBox
                .DropDownStyle = ComboBoxStyle.DropDownList
                .DataSource = dt
                .DisplayMember = "Description"
                .ValueMember = "PrintID"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds a new ValueList from the provider's TID/Description rows, passing IncludeNone
    ''' through. SetRowCells calls this per row, so each row costs one provider query and gets its
    ''' own list.
    ''' </summary>
    Private Function GetToleranceCompleteList(ByVal IncludeNone As Boolean) As Infragistics.Win.ValueList
        Dim lstToleranceCategories As New Infragistics.Win.ValueList
        Dim tbToleranceCategories As DataTable = moDataProvider_.GetToleranceCompleteList(IncludeNone)

        For Each dr As DataRow In tbToleranceCategories.Rows
            lstToleranceCategories.ValueListItems.Add(dr("TID"), CStr(dr("Description")))
        Next
        Return lstToleranceCategories
    End Function

    ''' <summary>
    ''' Same construction as GetToleranceCompleteList, but sourced from the 900-group tolerance
    ''' list.
    ''' </summary>
    Private Function GetTolerance900GrpList(ByVal IncludeNone As Boolean) As Infragistics.Win.ValueList
        Dim lstToleranceCategories As New Infragistics.Win.ValueList
        Dim tbToleranceCategories As DataTable = moDataProvider_.GetTolerance900GrpList(IncludeNone)

        For Each dr As DataRow In tbToleranceCategories.Rows
            lstToleranceCategories.ValueListItems.Add(dr("TID"), CStr(dr("Description")))
        Next
        Return lstToleranceCategories
    End Function

    ''' <summary>
    ''' Same construction, sourced from the basic non-zero tolerance list used for the fixed
    ''' 800-style rows.
    ''' </summary>
    Private Function GetToleranceBasicNonZeroList(ByVal IncludeNone As Boolean) As Infragistics.Win.ValueList
        Dim lstToleranceCategories As New Infragistics.Win.ValueList
        Dim tbToleranceCategories As DataTable = moDataProvider_.GetToleranceBasicNonZeroList(IncludeNone)

        For Each dr As DataRow In tbToleranceCategories.Rows
            lstToleranceCategories.ValueListItems.Add(dr("TID"), CStr(dr("Description")))
        Next
        Return lstToleranceCategories
    End Function

    ''' <summary>
    ''' CellChange fires while the cell is still being edited, so Update commits the row to the
    ''' DataSet first. The rebuild that follows would otherwise discard the pending value. The
    ''' rebuild refreshes the summaries and the SetRowCells colouring for the new tolerance.
    ''' </summary>
    Private Sub grdGFE__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdGFE_.CellChange
        If e.Cell.Column.Key = "ToleranceID" Then
            e.Cell.Row.Update()
            '12/11/2008
            RefreshControl()
        End If
    End Sub

    ''' <summary>
    ''' Handles the Delete button column. Other button columns are ignored.
    ''' </summary>
    Private Sub grdGFE__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdGFE_.ClickCellButton
        Select Case e.Cell.Column.Key
            Case ColDelete
                Dim RefreshTabs As Boolean = False
                Dim TargetRow As DataRow
                Dim targetLineID As System.Guid

                Try
                    Dim strconfirm As String = "Delete selected record. Continue?"
                    Dim result As DialogResult = MessageBox.Show(strconfirm, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If result = DialogResult.Yes Then
                        ' Set before the delete is attempted, so the Finally block rebuilds the
                        ' grid even when Delete throws after the user confirmed.
                        RefreshTabs = True
                        ' ListObject is a DataRowView because the grid is bound to a DataSet
                        ' through a BindingSource. A failed cast is caught and shown as a message.
                        TargetRow = CType(e.Cell.Row.ListObject, DataRowView).Row
                        targetLineID = CType(TargetRow("LineID"), System.Guid)
                        ParentBO_.GroupGFE.Delete(targetLineID)

                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    If RefreshTabs Then RefreshControl()
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Looks up both bands by key, so the layout throws if the bound data lacks "TolCat" or
    ''' "RelateID". Category rows show only their bold red Description with no header. Detail rows
    ''' get the column set configured below.
    ''' </summary>
    Private Sub grdGFE__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdGFE_.InitializeLayout
        Dim bnd As UltraGridBand = e.Layout.Bands.Item("TolCat")
        Dim RelBnd As UltraGridBand = e.Layout.Bands.Item("RelateID")
        Dim ColColl As ColumnsCollection = RelBnd.Columns
        bnd.ColHeadersVisible = False
        Dim col As UltraGridColumn

        With bnd.Columns("TolCatID")
            .Hidden = True
        End With

        With bnd.Columns("Description")
            .Hidden = False
            .CellClickAction = CellClickAction.RowSelect
            .CellAppearance.FontData.Bold = DefaultableBoolean.True
            .CellAppearance.ForeColor = Color.Red
            .CellAppearance.BackColor = Color.LightGray
        End With

        ' Hides every detail column first, so only the columns explicitly configured below appear.
        ' Any other data column stays hidden.
        Dim ucCol As Infragistics.Win.UltraWinGrid.ColumnEnumerator = ColColl.GetEnumerator
        While ucCol.MoveNext
            col = ucCol.Current
            col.Hidden = True
        End While

        ' The unbound Delete column goes at index 0 and VisiblePosition 0, ahead of Description.
        ' Its image comes from the registrar's "imgDelete" entry.
        col = ColColl.Insert(0, ColDelete)
        With col
            .Header.Caption = " "
            .Header.VisiblePosition = 0
            .Style = ColumnStyle.Button
            .ButtonDisplayStyle = ButtonDisplayStyle.Always
            .CellButtonAppearance.Image = ElbeZa.Registrar.Instance().GetImage("imgDelete")
            .Width = 25
            .TabStop = False
            .Hidden = False
        End With

        With ColColl.Item("Description")
            .Header.Caption = "Description".ToString
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .CellAppearance.ForeColorDisabled = Color.Black
            .Width = 270

        End With

        With ColColl.Item("ToleranceID")
            .Header.Caption = "Tolerance"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            ' The dropdown items are not set here. SetRowCells assigns a ValueList to each cell.
            .Style = ColumnStyle.DropDownList
            .ButtonDisplayStyle = ButtonDisplayStyle.Always
            .CellAppearance.ForeColorDisabled = Color.Black
            .Width = 120
        End With

        With ColColl.Item("Reference")
            .Header.Caption = "GFE Ref"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .CellAppearance.ForeColorDisabled = Color.Black
            .Width = 60
        End With

        With ColColl.Item("LineNum")
            .Header.Caption = "HUD Ref"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .CellAppearance.ForeColorDisabled = Color.Black
            .Width = 60
        End With

        With ColColl.Item("POCAmount")
            .Header.Caption = "POC Amount"
            .Header.VisiblePosition = 5
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 80
            .CellAppearance.TextHAlign = HAlign.Right
            ' The positive/negative format shows -1234.5 as (1,234.50). The mask accepts a sign,
            ' up to ten integer digits and two decimals.
            .Format = "#,##0.00;(#,##0.00)"
            .MaskInput = "{LOC}-nnnnnnnnnn.nn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            ' A null prompt character leaves empty mask positions blank while editing.
            .PromptChar = ControlChars.NullChar
            .NullText = "0.00"
        End With

        With ColColl.Item("HUDAmount")
            .Header.Caption = "HUD Amount"
            .Header.VisiblePosition = 6
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 80
            .CellAppearance.ForeColorDisabled = Color.Black
            .CellAppearance.TextHAlign = HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .MaskInput = "{LOC}-nnnnnnnnnn.nn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ControlChars.NullChar
            .NullText = "0.00"
        End With
        With ColColl.Item("GFEAmount")
            .Header.Caption = "GFE Amount"
            .Header.VisiblePosition = 7
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 80
            .CellAppearance.TextHAlign = HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .MaskInput = "{LOC}-nnnnnnnnnn.nn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ControlChars.NullChar
            .NullText = "0.00"
        End With

        ' Shown read-only through NoEdit, so its value is only ever displayed from the data.
        With ColColl.Item("Total")
            .Header.Caption = "POC+HUD Total"
            .Header.VisiblePosition = 8
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True

            .Hidden = False
            .Width = 80
            .CellAppearance.ForeColorDisabled = Color.Black
            .CellAppearance.TextHAlign = HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .MaskInput = "{LOC}-nnnnnnnnnn.nn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ControlChars.NullChar
            .CellActivation = Activation.NoEdit
            .NullText = "0.00"
        End With

    End Sub

    ''' <summary>
    ''' Only detail-band rows are configured. Category rows keep the band-level settings from
    ''' InitializeLayout.
    ''' </summary>
    Private Sub grdGFE__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdGFE_.InitializeRow
        Dim relBand As UltraGridBand = grdGFE_.DisplayLayout.Bands("RelateID")
        If e.Row.Band Is relBand Then
            SetRowCells(e.Row)
        End If

    End Sub


    ''' <summary>
    ''' Both key handlers delegate to the Friend helpers, which take the grid as a parameter.
    ''' </summary>
    Private Sub grdGFE__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdGFE_.KeyDown
        GridKeyDown(grdGFE_, sender, e)

    End Sub

    Private Sub grdGFE__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdGFE_.KeyUp
        GridKeyUp(grdGFE_, sender, e)
    End Sub

    ''' <summary>
    ''' Errors are swallowed so a colouring failure cannot interrupt summary calculation.
    ''' </summary>
    Private Sub grdGFE__SummaryValueChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.SummaryValueChangedEventArgs) Handles grdGFE_.SummaryValueChanged
        Try
            Select Case e.SummaryValue.Key
                Case GFE_DIFF_AMT, GFE_DIFF_PCT
                    SetSummaryCellColor(e)
            End Select

        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' The colour depends on GroupGFE.IsTenTolerancePercentOver, not on the summary value itself. A
    ''' blank value goes grey, and a Nothing value leaves the previous colour. Appearance is on
    ''' SummarySettings, so the whole summary is recoloured, not a single cell.
    ''' </summary>
    Private Sub SetSummaryCellColor(ByVal e As Infragistics.Win.UltraWinGrid.SummaryValueChangedEventArgs)
        If e.SummaryValue.Value Is Nothing Then Exit Sub
        If e.SummaryValue.Value.ToString.Trim.Length = 0 Then ' blank values
            e.SummaryValue.SummarySettings.Appearance.BackColor = Color.LightGray
        ElseIf ParentBO_.GroupGFE.IsTenTolerancePercentOver Then
            e.SummaryValue.SummarySettings.Appearance.BackColor = Color.LightSalmon
        Else
            e.SummaryValue.SummarySettings.Appearance.BackColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' On Up or Down during an edit, leaves edit mode so the grid can move to the adjacent row, and
    ''' flags a re-entry for GridKeyUp. Dropdown-list cells leave edit mode only while their list is
    ''' closed. With the list open, the arrows stay with the list.
    ''' </summary>
    Friend Sub GridKeyDown(ByVal grid_ As UltraGrid, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
                If Not grid_.ActiveCell Is Nothing AndAlso grid_.ActiveCell.IsInEditMode Then
                    If grid_.ActiveCell.StyleResolved = ColumnStyle.DropDownList Then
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
    ''' Runs after the grid has moved the active row, so edit mode resumes in the newly active cell.
    ''' The flag is cleared first so a failure cannot repeat the re-entry.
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

    ''' <summary>
    ''' Sets per-row editability, the tolerance ValueList, Delete button visibility and the
    ''' category-b highlight from the row's RowTag and GrpTag and the manual-compare flag.
    ''' </summary>
    Private Sub SetRowCells(ByVal gRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Dim MakeReadOnlyHUDandTol As Boolean = False

        Dim isAllHUDReadOnly As Boolean = False
        Dim setToleranceType As Boolean = False
        Dim isManualComparison As Boolean = ParentBO_.GroupGFE.ManualCompare

        ' Appending "" turns DBNull or Nothing into an empty string, so the IsNullOrEmpty test
        ' covers rows without a tag.
        Dim rowtag As String = CType(gRow.Cells("RowTag").Value & "", String)
        Dim grptag As String = CType(gRow.Cells("GrpTag").Value & "", String)
        'ignore tag values of expanded rows
        If String.IsNullOrEmpty(rowtag) Or isManualComparison Then
            isAllHUDReadOnly = True
            MakeReadOnlyHUDandTol = False
            gRow.Cells("Description").Activation = Activation.AllowEdit
            gRow.Cells("ToleranceID").Activation = Activation.AllowEdit
            gRow.Cells("Reference").Activation = Activation.AllowEdit
            gRow.Cells("LineNum").Activation = Activation.AllowEdit
            gRow.Cells("HUDAmount").Activation = Activation.AllowEdit
        Else
            MakeReadOnlyHUDandTol = True
            gRow.Cells("Description").Activation = Activation.NoEdit
            gRow.Cells("Reference").Activation = Activation.NoEdit
            gRow.Cells("LineNum").Activation = Activation.NoEdit
            gRow.Cells("HUDAmount").Activation = Activation.NoEdit

            ' For a tagged row, true only for the listed fixed row tags or any row in the 900
            ' group. True here keeps the tolerance dropdown editable below.
            isAllHUDReadOnly = ((rowtag = grpGFE.FixedRowTag.BrokerCommission_800_03.ToString) Or _
                                (rowtag = grpGFE.FixedRowTag.DiscountPoints_800_01.ToString) Or _
                                (rowtag = grpGFE.FixedRowTag.OriginationFee_800_02.ToString) Or _
                                (rowtag = grpGFE.FixedRowTag.WarehouseLenderCredit_800_03.ToString) Or _
                                (rowtag = grpGFE.FixedRowTag.UnderwriterCommission_800_04.ToString) Or _
                                (rowtag = grpGFE.FixedRowTag.ProcessingFee_800_05.ToString) Or _
                                (rowtag = grpGFE.FixedRowTag.SellerCredit_1_200.ToString) Or _
                                (rowtag = grpGFE.FixedRowTag.BorrowerCredit_108.ToString) Or _
                                (rowtag = grpGFE.FixedRowTag.AdjustmentDescription1_901.ToString) Or _
                                (rowtag = grpGFE.FixedRowTag.Adjustment2_902.ToString) Or _
                                (grptag = grpGFE.GroupTag.AdjustmentsAndOtherCredits_900.ToString))
        End If

        ' The checks run in order: manual compare or untagged gets the complete list with None,
        ' group 1100 gets it without None, 901/902 or group 900 gets the 900 list, and the fixed
        ' 800-style, seller and borrower rows get the basic non-zero list.
        If isAllHUDReadOnly Then
            'Validate incase it is really one of the fixed 800 items
            If isManualComparison Then
                gRow.Cells("ToleranceID").ValueList = GetToleranceCompleteList(True)
            Else
                If String.IsNullOrEmpty(rowtag) Then  '' customer charges 
                    gRow.Cells("ToleranceID").ValueList = GetToleranceCompleteList(True)
                ElseIf grptag = grpGFE.GroupTag.TransactionCharges_1100.ToString Then
                    gRow.Cells("ToleranceID").ValueList = GetToleranceCompleteList(False)
                ElseIf (rowtag = grpGFE.FixedRowTag.AdjustmentDescription1_901.ToString) Or (rowtag = grpGFE.FixedRowTag.Adjustment2_902.ToString) Or _
                                (grptag = grpGFE.GroupTag.AdjustmentsAndOtherCredits_900.ToString) Then
                    gRow.Cells("ToleranceID").ValueList = GetTolerance900GrpList(True)
                ElseIf (rowtag = grpGFE.FixedRowTag.BrokerCommission_800_03.ToString) Or _
                    (rowtag = grpGFE.FixedRowTag.DiscountPoints_800_01.ToString) Or _
                    (rowtag = grpGFE.FixedRowTag.OriginationFee_800_02.ToString) Or _
                    (rowtag = grpGFE.FixedRowTag.WarehouseLenderCredit_800_03.ToString) Or _
                    (rowtag = grpGFE.FixedRowTag.UnderwriterCommission_800_04.ToString) Or _
                    (rowtag = grpGFE.FixedRowTag.ProcessingFee_800_05.ToString) Or _
                    (rowtag = grpGFE.FixedRowTag.SellerCredit_1_200.ToString) Or _
                    (rowtag = grpGFE.FixedRowTag.BorrowerCredit_108.ToString) Then

                    gRow.Cells("ToleranceID").ValueList = GetToleranceBasicNonZeroList(True)
                End If

            End If

            gRow.Cells("ToleranceID").Activation = Activation.AllowEdit


        Else
            ' A locked tolerance still gets the complete list, so its stored ID can display its
            ' description.
            gRow.Cells("ToleranceID").ValueList = GetToleranceCompleteList(True)
            gRow.Cells("ToleranceID").Activation = Activation.NoEdit
        End If

        ' Hidden exactly when the row took the locked branch, meaning a tagged row outside manual
        ' compare.
        gRow.Cells(ColDelete).Hidden = MakeReadOnlyHUDandTol


        ' Applies only to rows with a parent row, and colours only tolerance category b. For
        ' example, Total 1,050 against GFEAmount 1,000 turns both cells salmon, while 1,000
        ' against 1,000 sets them white. A non-numeric value counts as 0.
        If Not gRow.ParentRow Is Nothing Then
            Dim ct As grpGFE.GfeTolCategoryType = CType(gRow.Cells("TolCatID").Value, grpGFE.GfeTolCategoryType)
            Dim totAmt, pocAmt As Double

            Select Case ct
                Case grpGFE.GfeTolCategoryType.b
                    pocAmt = 0
                    totAmt = 0
                    If IsNumeric(gRow.Cells("Total").Value) Then totAmt = CType(gRow.Cells("Total").Value, Double)
                    If IsNumeric(gRow.Cells("GFEAmount").Value) Then pocAmt = CType(gRow.Cells("GFEAmount").Value, Double)
                    If totAmt > pocAmt Then
                        gRow.Cells("Total").Appearance.BackColor = Color.LightSalmon
                        gRow.Cells("GFEAmount").Appearance.BackColor = Color.LightSalmon
                    Else
                        gRow.Cells("Total").Appearance.BackColor = Color.White
                        gRow.Cells("GFEAmount").Appearance.BackColor = Color.White
                    End If

            End Select

        End If


    End Sub

    ''' <summary>
    ''' Called on every refresh, so existing summaries are cleared first and the same keys are added
    ''' to an empty collection.
    ''' </summary>
    Private Sub AddGridSummary()

        Dim RelBand = grdGFE_.DisplayLayout.Bands("RelateID")

        If RelBand.Summaries.Count > 0 Then RelBand.Summaries.Clear()

        ' The footer caption is hidden. The caption texts are supplied as GridSummaryCaption
        ' summaries in the Description column instead.
        RelBand.SummaryFooterCaption = ""

        With grdGFE_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            .SummaryDisplayArea = SummaryDisplayAreas.Bottom
        End With

        AddTenTolTotalGridSummary(RelBand)
        AddTenTolDiffGridSummary(RelBand)

    End Sub

    ''' <summary>
    ''' Each Add takes a key, a custom calculator, a source column and a position column. The
    ''' "Total: " caption sits under HUDAmount. The GFE and POC+HUD totals come from GFESummary over
    ''' GroupGFE and sit under their own columns.
    ''' </summary>
    Private Sub AddTenTolTotalGridSummary(ByVal band As UltraGridBand)

        ' Add summary for the band (not group). Place it in the first cell.
        Dim ssCap As SummarySettings = band.Summaries.Add("TotalCaption", SummaryType.Custom, New GridSummaryCaption, band.Columns("Description"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("HUDAmount"))
        With ssCap
            .DisplayFormat = "Total: "
            With .Appearance
                .TextHAlign = Infragistics.Win.HAlign.Right
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        ' Add summary for the band (not group). Place it in the first cell.
        Dim ss As SummarySettings = band.Summaries.Add("GFETotAmt", SummaryType.Custom, New GFESummary(ParentBO_.GroupGFE, GFESummary.GFESummaryType.GFETotal), band.Columns("GFEAmount"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("GFEAmount"))
        With ss
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        Dim ssTot As SummarySettings = band.Summaries.Add("TotTotAmt", SummaryType.Custom, New GFESummary(ParentBO_.GroupGFE, GFESummary.GFESummaryType.TotalTotal), band.Columns("Total"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Total"))
        With ssTot
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

    End Sub

    ''' <summary>
    ''' The difference row places its caption under Description, the amount under ToleranceID and
    ''' the percent under Reference. Their keys match the constants, so SummaryValueChanged
    ''' recolours the amount and percent.
    ''' </summary>
    Private Sub AddTenTolDiffGridSummary(ByVal band As UltraGridBand)

        ' Add summary for the band (not group). Place it in the first cell.
        Dim ssCap As SummarySettings = band.Summaries.Add("DiffCaption", SummaryType.Custom, New GridSummaryCaption, band.Columns("Description"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Description"))
        With ssCap
            .DisplayFormat = "Increase between GFE and HUD-1 Charges: "
            With .Appearance
                .TextHAlign = Infragistics.Win.HAlign.Right
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        Dim ssAmt As SummarySettings = band.Summaries.Add(GFE_DIFF_AMT, SummaryType.Custom, New GFESummary(ParentBO_.GroupGFE, GFESummary.GFESummaryType.DiffAmt), band.Columns("GFEAmount"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("ToleranceID"))
        With ssAmt
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        Dim ssPct As SummarySettings = band.Summaries.Add(GFE_DIFF_PCT, SummaryType.Custom, New GFESummary(ParentBO_.GroupGFE, GFESummary.GFESummaryType.DiffPercent), band.Columns("Total"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Reference"))
        With ssPct
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

    End Sub

    ''' <summary>
    ''' The type of the new line comes from the active row's category. RefreshControl in Finally
    ''' rebuilds the grid even when AddNew throws.
    ''' </summary>
    Private Sub tsADD__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsADD_.Click
        Try
            Dim newToleranceType As grpGFE.ToleranceType = GetSelectedRowToleranceType()
            ParentBO_.GroupGFE.AddNew(newToleranceType)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            RefreshControl()
        End Try
    End Sub

    'Section800:=formID=1000
    '2. the active row header type is Section800 then the new row is HUD
    '3.  the active row header type is Section900 then the new row is HUD

    Private Function GetSelectedRowToleranceType() As grpGFE.ToleranceType
        'this function uses ActiveRow and the grptagtype to add the correct tolerance type 
        'if tag exists for an expanded row then ignore... but we need the parent tag!!!!!
        Dim ret As grpGFE.ToleranceType = grpGFE.ToleranceType.HUD900

        ' Defaults to HUD900 when there is no active row, the category is not one of the four, or
        ' reading TolCatID fails. Otherwise c maps to HUD900, d to HUD1000, a to HUD800 and b to
        ' POC. Category and detail rows both carry TolCatID, so either can be active.
        Try
            If Not grdGFE_.ActiveRow Is Nothing Then
                Dim gDr As DataRow = CType(grdGFE_.ActiveRow.ListObject, DataRowView).Row
                Select Case CInt(gDr("TolCatID"))
                    Case grpGFE.GfeTolCategoryType.c
                        ret = grpGFE.ToleranceType.HUD900
                    Case grpGFE.GfeTolCategoryType.d
                        ret = grpGFE.ToleranceType.HUD1000
                    Case grpGFE.GfeTolCategoryType.a
                        ret = grpGFE.ToleranceType.HUD800
                    Case grpGFE.GfeTolCategoryType.b
                        ret = grpGFE.ToleranceType.POC '1100
                End Select
            End If

        Catch ex As Exception

        End Try
        Return ret

    End Function

#End Region

End Class
