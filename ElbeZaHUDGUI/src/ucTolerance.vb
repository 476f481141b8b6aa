' Shows one tolerance category of a Purchase's GFE charge lines in an UltraGrid, bound through a
' BindingSource to a DataView that GroupGFE returns for that tolerance type. The constructor
' builds the toolbar and grid, but nothing is bound until RefreshControl runs. RefreshGFEGrid
' first obtains the data provider and then binds the grid, so the InitializeRow calls that follow
' can use the provider to build each row's tolerance dropdown. Each row's edit rights, delete
' button and dropdown list depend on its RowTag and GrpTag and on GroupGFE.ManualCompare. Only for
' ToleranceTotal are a print-option combo, bound to GroupGFE, and footer summaries added; the two
' difference summaries are coloured from IsTenTolerancePercentOver.
Imports System.Data
Imports System.Windows.Forms

Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data
Imports ElbeZa.Utility
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.WinGridKeyboardSearchHelper


''' <summary>
''' Fulfils IHUDControl through RefreshControl; the host must call it before the grid shows any
''' rows.
''' </summary>
Public Class ucTolerance
    Inherits System.Windows.Forms.UserControl
    Implements IHUDControl

#Region " Component Designer generated code "

    ''' <summary>
    ''' Parent and Tolerance are stored before InitControl because the toolbar and grid setup both
    ''' branch on Tolerance_.
    ''' </summary>
    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase, ByVal Tolerance As ElbeZa.HUD.BO.grpGFE.ToleranceType)

        'This call is required by the Windows Form Designer.
        ' Initiate Component
        InitializeComponent()

        ' Initiate Business Object
        ParentBO_ = Parent
        Tolerance_ = Tolerance

        ' Assigning the WithEvents field links the binder's events; the binder is given a data
        ' source only later, in RefreshGFEGrid.
        GFEDataBinder_ = New BindingSource

        ' Initiate Control
        InitControl()

    End Sub

#End Region

#Region " GridToolStrip "

    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdGFE_ As UltraWinGrid.UltraGrid
    Private WithEvents GFEDataBinder_ As BindingSource
    ''' <summary>
    ''' Created only for ToleranceTotal and stays Nothing otherwise; RefreshControl touches it only
    ''' in that same case.
    ''' </summary>
    Private WithEvents tsPrintOpt_ As ToolStripComboBox

#End Region

#Region " Members "

    ''' <summary>
    ''' These two keys must match the summary keys added in AddTenTolDiffGridSummary, because
    ''' SummaryValueChanged colours only summaries with these keys.
    ''' </summary>
    Private Const GFE_DIFF_AMT As String = "GFEDiffAmt"
    Private Const GFE_DIFF_PCT As String = "GFEDiffPercent"
    ''' <summary>
    ''' MenuAdd is the name of the toolbar button that ItemClicked looks for; ColDelete is the key
    ''' of the unbound button column and also the confirmation box caption.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const ColDelete As String = "Delete"


    Private ParentBO_ As ElbeZa.HUD.BO.Purchase
    ''' <summary>
    ''' Obtained on first use in RefreshGFEGrid; the value-list builders and the print combo rely on
    ''' it being set by then.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private Tolerance_ As ElbeZa.HUD.BO.grpGFE.ToleranceType
    ''' <summary>
    ''' Set by GridKeyDown when it leaves edit mode on an arrow key, and cleared by GridKeyUp when
    ''' it re-enters edit mode.
    ''' </summary>
    Private PutBackInEditMode As Boolean = False

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Rebinds the grid on every call; for ToleranceTotal it also rebuilds the footer summaries and
    ''' rebinds the print combo, so calling it repeatedly is expected.
    ''' </summary>
    Public Sub RefreshControl() Implements IHUDControl.RefreshControl

        RefreshGFEGrid()

        If Tolerance_ = ElbeZa.HUD.BO.grpGFE.ToleranceType.ToleranceTotal Then
            Me.AddGridSummary()

            ' Runs after RefreshGFEGrid, so moDataProvider_ is already set when the combo list is
            ' loaded.
            Me.InitGfeHudNegativeDiffPrintCombo()
            Dim c As ComboBox = Me.tsPrintOpt_.ComboBox
            ' WinForms refuses a second binding on the same property, so the old SelectedValue
            ' binding is removed before each refresh adds it again.
            c.DataBindings.Clear()
            ' OnPropertyChanged writes the chosen PrintID into GroupGFE.GfeHudNegPrintOption as
            ' soon as the selection changes, rather than when the combo loses focus.
            c.DataBindings.Add("SelectedValue", Me.ParentBO_.GroupGFE, "GfeHudNegPrintOption", False, DataSourceUpdateMode.OnPropertyChanged)
            c = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Commits the active row's pending cell edits to the bound row; it does nothing when no row is
    ''' active.
    ''' </summary>
    Public Sub SaveToCache()

        If grdGFE_.ActiveRow IsNot Nothing Then
            grdGFE_.ActiveRow.Update()
        End If

    End Sub

#End Region

#Region " Init Control & Grid Methods "

    Private Sub InitControl()
        Me.InitGridToolStrip()
        Me.InitGFEGrid()
    End Sub


    ''' <summary>
    ''' The Add button is always created; the separator, label and print combo are added only for
    ''' ToleranceTotal.
    ''' </summary>
    Private Sub InitGridToolStrip()
        Me.ToolStripGrid_ = New System.Windows.Forms.ToolStrip()

        With Me.ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        Dim menuAddNewItem_ As ToolStripItem = Me.ToolStripGrid_.Items.Add("Add New", Registrar.Instance.GetImage("imgAdd"))
        menuAddNewItem_.Name = Me.MenuAdd

        If Tolerance_ = grpGFE.ToleranceType.ToleranceTotal Then
            Dim sep As ToolStripSeparator = Nothing
            sep = New System.Windows.Forms.ToolStripSeparator()
            Me.ToolStripGrid_.Items.Add(sep)

            Dim lblPrintHud As ToolStripLabel = Nothing
            lblPrintHud = New System.Windows.Forms.ToolStripLabel("Print option if GFE-HUD increase is negative: ")
            Me.ToolStripGrid_.Items.Add(lblPrintHud)

            Me.tsPrintOpt_ = New System.Windows.Forms.ToolStripComboBox()
            With Me.tsPrintOpt_
                .AutoSize = False
                .Width = 80
            End With
            Me.ToolStripGrid_.Items.Add(Me.tsPrintOpt_)

        End If

        ' The strip is added before the grid, and InitGFEGrid docks the grid with Fill and brings
        ' it to the front, so the grid takes the space left below the top-docked strip.
        Me.Controls.Add(Me.ToolStripGrid_)
    End Sub

    ''' <summary>
    ''' Once the data table is bound, Items reflects its rows, so the provider is queried only while
    ''' the list is still empty.
    ''' </summary>
    Private Sub InitGfeHudNegativeDiffPrintCombo()
        If Me.tsPrintOpt_.ComboBox.Items.Count = 0 Then
            Dim dt As DataTable = moDataProvider_.GetGfeHudNegativeDiffPrintList()
            Dim c As ComboBox = Me.tsPrintOpt_.ComboBox
            c.DropDownStyle = ComboBoxStyle.DropDownList
            c.DataSource = dt
            c.DisplayMember = "Description"
            c.ValueMember = "PrintID"
            c = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Any earlier grid is removed before a new one is made, so the control never holds two grids.
    ''' </summary>
    Private Sub InitGFEGrid()
        If Me.Controls.Contains(Me.grdGFE_) Then
            Me.Controls.Remove(Me.grdGFE_)
        End If

        grdGFE_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        InitGrid()
        Me.Controls.Add(Me.grdGFE_)

        With Me.grdGFE_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            .DisplayLayout.Bands(0).UseRowLayout = True
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True

            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Adding rows in the grid is allowed, but deleting with the keyboard is not, so rows leave
    ''' only through the Delete button column.
    ''' </summary>
    Public Sub InitGrid()
        With Me.grdGFE_.DisplayLayout
            With .Override
                .AllowAddNew = AllowAddNew.Yes
                .AllowDelete = DefaultableBoolean.False

                .CellAppearance.TextTrimming = TextTrimming.Word

                ' Multi-column sorting on header click is offered only for NONE; every other
                ' tolerance type selects the column instead.
                If Tolerance_ <> grpGFE.ToleranceType.NONE Then
                    .HeaderClickAction = HeaderClickAction.Select
                Else
                    .HeaderClickAction = HeaderClickAction.SortMulti
                End If

                .CellPadding = 0
                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = DefaultableBoolean.True

                .RowAlternateAppearance.BackColor = Color.LightBlue

                .RowSizing = RowSizing.AutoFixed

            End With

            .TabNavigation = TabNavigation.NextControl
            .Appearance.BackColor = Color.White
        End With
    End Sub

    ''' <summary>
    ''' Can be called again; the provider is looked up only once and kept in moDataProvider_.
    ''' </summary>
    Private Sub RefreshGFEGrid()

        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider")
        End If

        Dim View As System.Data.DataView = Me.ParentBO_.GroupGFE.GetDataView(Tolerance_)
        ' The binder hands its own filter to the view it is given, so it takes the view's.
        GFEDataBinder_.Filter = View.RowFilter
        GFEDataBinder_.DataSource = View
        ' Clearing the data source first makes the grid bind afresh even though the same binder is
        ' assigned again, so InitializeLayout and InitializeRow run against the new view.
        Me.grdGFE_.DataSource = Nothing
        Me.grdGFE_.DataSource = GFEDataBinder_

        ' For ToleranceNone and NONE the whole toolbar is hidden, so these lists offer no Add
        ' button.
        Me.ToolStripGrid_.Visible = Not (Tolerance_ = grpGFE.ToleranceType.ToleranceNone) And Not (Tolerance_ = grpGFE.ToleranceType.NONE)

    End Sub


#End Region

#Region " ValueList "

    ''' <summary>
    ''' Each call builds a new ValueList from the provider's TID and Description columns, so every
    ''' row gets its own list instance; IncludeNone is passed straight to the provider.
    ''' </summary>
    Private Function GetToleranceCompleteList(ByVal IncludeNone As Boolean) As ValueList
        Dim vl As New ValueList
        Dim dt As DataTable = moDataProvider_.GetToleranceCompleteList(IncludeNone)
        Dim row As DataRow
        For Each row In dt.Rows
            vl.ValueListItems.Add(row("TID"), CStr(row("Description")))
        Next

        Return vl

    End Function

    ''' <summary>
    ''' Same construction as GetToleranceCompleteList, but from the provider's 900-group list;
    ''' SetRowCells uses it for R904, R905 and T900G rows.
    ''' </summary>
    Private Function GetTolerance900GrpList(ByVal IncludeNone As Boolean) As ValueList
        Dim vl As New ValueList
        Dim dt As DataTable = moDataProvider_.GetTolerance900GrpList(IncludeNone)
        Dim row As DataRow
        For Each row In dt.Rows
            vl.ValueListItems.Add(row("TID"), CStr(row("Description")))
        Next

        Return vl

    End Function
    ''' <summary>
    ''' Same construction again, from the basic non-zero list; SetRowCells uses it for the 1100 and
    ''' 1300 fixed rows it names.
    ''' </summary>
    Private Function GetToleranceBasicNonZeroList(ByVal IncludeNone As Boolean) As ValueList
        Dim vl As New ValueList
        Dim dt As DataTable = moDataProvider_.GetToleranceBasicNonZeroList(IncludeNone)
        Dim row As DataRow
        For Each row In dt.Rows
            vl.ValueListItems.Add(row("TID"), CStr(row("Description")))
        Next

        Return vl
    End Function

#End Region

#Region " Grid Events "

    ''' <summary>
    ''' Commits the row every time a cell leaves edit mode, so GroupGFE sees each change right away;
    ''' this also fires when GridKeyDown forces edit mode to end.
    ''' </summary>
    Private Sub grdGFE__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdGFE_.AfterExitEditMode

        grdGFE_.ActiveRow.Update()

    End Sub

    ''' <summary>
    ''' Only the Delete column's button is handled; clicks on other cell buttons are ignored.
    ''' </summary>
    Private Sub grdGFE__ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdGFE_.ClickCellButton
        ' Handle Mouse Event
        Dim sMsg As String
        Dim drV As DataRowView
        Dim dr As DataRow
        Dim gidLineID As Guid

        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    sMsg = "Delete selected record. Continue?"
                    If MessageBox.Show(sMsg, Me.ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        ' The row to delete is taken from the binder's current position, and its
                        ' LineID Guid is passed to GroupGFE.Delete; any exception from that call
                        ' is shown instead of being thrown.
                        drV = Me.GFEDataBinder_.Current
                        dr = drV.Row
                        gidLineID = dr("LineID")
                        ParentBO_.GroupGFE.Delete(gidLineID)
                    End If
                Catch exc As Exception
                    MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Runs on every rebind; every column starts hidden, so only the columns named below are shown
    ''' and any other column in the view stays out of sight.
    ''' </summary>
    Private Sub grdGFE__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdGFE_.InitializeLayout
        Dim moColumn As UltraWinGrid.UltraGridColumn
        Dim oColumns As UltraWinGrid.ColumnsCollection
        Dim moBand As UltraWinGrid.UltraGridBand

        moBand = e.Layout.Bands(0)

        oColumns = moBand.Columns

        For Each moColumn In oColumns
            With moColumn
                .Hidden = True
            End With
        Next

        ' The unbound Delete column is inserted only if missing, because this handler runs again
        ' after each rebind.
        If Not oColumns.Exists(Me.ColDelete) Then
            oColumns.Insert(0, Me.ColDelete)
        End If
        ' Shown as an always-visible image button, 25 pixels wide, that Tab skips over.
        With oColumns(Me.ColDelete)
            .Header.Caption = " "
            .Header.VisiblePosition = 0
            .Style = UltraWinGrid.ColumnStyle.Button
            .ButtonDisplayStyle = UltraWinGrid.ButtonDisplayStyle.Always

            .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgDelete")
            .Width = 25
            .TabStop = False

            .Hidden = False
        End With

        ' Visible positions 0 to 8 fix the column order; the Description header text depends on
        ' the tolerance type.
        With oColumns.Item("Description")
            .Header.Caption = Me.GetDescriptionHeaderText(Me.Tolerance_)
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False

            .CellAppearance.ForeColorDisabled = Color.Black
            .Width = 300
        End With

        ' Shown as a dropdown list; SetRowCells gives each row its own ValueList and decides
        ' whether the cell can be edited.
        With oColumns.Item("ToleranceID")
            .Header.Caption = "Tolerance"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            .CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
            .Width = 120
        End With

        With oColumns.Item("Reference")
            .Header.Caption = "GFE Ref"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
            .Width = 60
        End With

        ' For NONE, LineNum, HUDAmount and Total are hidden, leaving only the description,
        ' tolerance, GFE reference and the POC and GFE amounts.
        With oColumns.Item("LineNum")
            .Header.Caption = "HUD Ref"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = (Tolerance_ = grpGFE.ToleranceType.NONE)
            .CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
            .Width = 50
        End With

        ' SetRowCells never changes activation for POCAmount or GFEAmount, so these stay editable
        ' on every row.
        With oColumns("POCAmount")
            .Header.Caption = "POC Amount"
            .Header.VisiblePosition = 5
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 60

            .CellAppearance.TextHAlign = HAlign.Right
            ' Positive values show thousands separators and two decimals; negative values show in
            ' parentheses, so -1234.5 displays as (1,234.50).
            .Format = "#,##0.00;(#,##0.00)"
            ' The mask accepts an optional minus sign, up to ten integer digits and two decimals.
            .MaskInput = "{LOC}-nnnnnnnnnn.nn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ChrW(0)
            .NullText = "0.00"
        End With

        With oColumns("HUDAmount")
            .Header.Caption = "HUD Amount"
            .Header.VisiblePosition = 6
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = (Tolerance_ = grpGFE.ToleranceType.NONE)
            .Width = 80
            .CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .MaskInput = "{LOC}-nnnnnnnnnn.nn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ChrW(0)
            .NullText = "0.00"
        End With

        With oColumns("GFEAmount")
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
            .PromptChar = ChrW(0)
            .NullText = "0.00"
        End With

        ' Total is read-only on every row; Tolerance10Perc compares it with GFEAmount in
        ' SetRowCells.
        With oColumns("Total")
            .Header.Caption = "POC+HUD Total"
            .Header.VisiblePosition = 8
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = (Tolerance_ = grpGFE.ToleranceType.NONE)
            .Width = 80
            .CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .MaskInput = "{LOC}-nnnnnnnnnn.nn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ChrW(0)
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .NullText = "0.00"
        End With

    End Sub

    ''' <summary>
    ''' Only rows of the first band are set up; SetRowCells also runs again whenever the grid
    ''' reinitialises a row.
    ''' </summary>
    Private Sub grdGFE__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdGFE_.InitializeRow
        Dim parentBand As UltraWinGrid.UltraGridBand = Me.grdGFE_.DisplayLayout.Bands(0)

        If e.Row.Band Is parentBand Then
            Me.SetRowCells(e.Row)
        End If

    End Sub

    ''' <summary>
    ''' Works together with the KeyUp handler through PutBackInEditMode.
    ''' </summary>
    Private Sub grdGFE__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdGFE_.KeyDown
        '1. Suppress OpenDropDown action for the spacebar, allowing us to set the activecell value w/o dropping a list
        '2. Accommodate arrow key cycling between items in a dropdown list
        ' Ensure that the down and up arrow keys will put the dropdown list in the arrow direction

        GridKeyDown(Me.grdGFE_, sender, e)

    End Sub

    Private Sub grdGFE__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdGFE_.KeyUp
        '2. Accommodate arrow key cycling between items in a dropdown list
        ' Ensure that the down and up arrow keys will put the dropdown list in the arrow direction

        GridKeyUp(Me.grdGFE_, sender, e)

    End Sub

    'Custom summary
    Private Sub grdGFE__SummaryValueChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.SummaryValueChangedEventArgs) Handles grdGFE_.SummaryValueChanged
        ' Only the two difference summaries of the ToleranceTotal grid are coloured; any exception
        ' from the colouring is swallowed.
        Try
            If Me.Tolerance_ = ElbeZa.HUD.BO.grpGFE.ToleranceType.ToleranceTotal Then
                Select Case e.SummaryValue.Key
                    Case GFE_DIFF_AMT, GFE_DIFF_PCT
                        SetSummaryCellColor(e)
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' A null value leaves the colour unchanged and a blank value turns gray. Otherwise the colour
    ''' comes from GroupGFE as a whole, not from this value, so both difference summaries always get
    ''' the same colour.
    ''' </summary>
    Private Sub SetSummaryCellColor(ByVal e As Infragistics.Win.UltraWinGrid.SummaryValueChangedEventArgs)
        If Not e.SummaryValue.Value Is Nothing Then
            If e.SummaryValue.Value.ToString().Trim().Length = 0 Then
                e.SummaryValue.SummarySettings.Appearance.BackColor = System.Drawing.Color.LightGray
            Else
                If Me.ParentBO_.GroupGFE.IsTenTolerancePercentOver() Then
                    e.SummaryValue.SummarySettings.Appearance.BackColor = System.Drawing.Color.LightSalmon
                Else
                    e.SummaryValue.SummarySettings.Appearance.BackColor = System.Drawing.Color.LightGray
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Acts only on Up or Down while the active cell is being edited. An open dropdown keeps the
    ''' key for itself; a closed dropdown or any other editor leaves edit mode, so the key is no
    ''' longer consumed by the editor. Exceptions are swallowed.
    ''' </summary>
    Friend Sub GridKeyDown(ByVal grid_ As UltraGrid, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        '1. Suppress OpenDropDown action for the spacebar, allowing us to set the activecell value w/o dropping a list
        '2. Accommodate arrow key cycling between items in a dropdown list
        ' Ensure that the down and up arrow keys will put the dropdown list in the arrow direction

        Try
            If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) AndAlso _
                Not grid_.ActiveCell Is Nothing AndAlso _
                grid_.ActiveCell.IsInEditMode Then

                If grid_.ActiveCell.StyleResolved = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList Then
                    If Not grid_.ActiveCell.DroppedDown Then
                        Me.PutBackInEditMode = True
                        grid_.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                    End If
                Else
                    Me.PutBackInEditMode = True
                    grid_.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode)
                End If
            End If

        Catch exc As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Completes the pair started in GridKeyDown by re-entering edit mode on whichever cell is
    ''' active once the key is released; the flag is cleared first so this happens once per key
    ''' press.
    ''' </summary>
    Friend Sub GridKeyUp(ByVal grid_ As UltraGrid, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Ensure that the down and up arrow keys will put the dropdown list in the arrow direction
        Try
            If Me.PutBackInEditMode Then
                Me.PutBackInEditMode = False
                grid_.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode)
            End If
        Catch exc As Exception

        End Try
    End Sub

#End Region

#Region " Row Handling methods "

    ''' <summary>
    ''' Sets per-row edit rights, the tolerance dropdown and the delete button. Rows with no RowTag,
    ''' or every row when ManualCompare is on, are fully editable and deletable. Tagged rows have
    ''' their text and HUD fields locked and their delete button hidden. Note that bRowIsEditable
    ''' ends True only for these locked, tagged rows.
    ''' </summary>
    Private Sub SetRowCells(ByVal gRow As UltraGridRow)
        Dim bRowIsType As Boolean = False
        Dim bRowIsEditable As Boolean = False
        Dim bRowIsDeleteable As Boolean = False
        Dim sRowTag As String
        Dim sGrpTag As String
        Dim bManualCompare As Boolean

        bManualCompare = Me.ParentBO_.GroupGFE.ManualCompare
        ' Appending an empty string turns a null cell value into an empty string, so the tag tests
        ' below never see Nothing.
        sRowTag = CStr(gRow.Cells("RowTag").Value & "")
        sGrpTag = CStr(gRow.Cells("GrpTag").Value & "")

        If String.IsNullOrEmpty(sRowTag) Or bManualCompare Then
            bRowIsType = True
            bRowIsEditable = False

            gRow.Cells("Description").Activation = Activation.AllowEdit
            gRow.Cells("ToleranceID").Activation = Activation.AllowEdit
            gRow.Cells("Reference").Activation = Activation.AllowEdit
            gRow.Cells("LineNum").Activation = Activation.AllowEdit
            gRow.Cells("HUDAmount").Activation = Activation.AllowEdit
        Else
            bRowIsEditable = True
            gRow.Cells("Description").Activation = Activation.NoEdit
            gRow.Cells("Reference").Activation = Activation.NoEdit
            gRow.Cells("LineNum").Activation = Activation.NoEdit
            gRow.Cells("HUDAmount").Activation = Activation.NoEdit

            ' For tagged rows the tolerance can still be changed only on the listed fixed rows or
            ' on rows in group T900G; all other tagged rows get a locked tolerance cell.
            bRowIsType = (sRowTag = grpGFE.FixedRowTag.R1302.ToString()) Or _
                            (sRowTag = grpGFE.FixedRowTag.R1303.ToString()) Or _
                            (sRowTag = grpGFE.FixedRowTag.R1304.ToString()) Or _
                            (sRowTag = grpGFE.FixedRowTag.R1305.ToString()) Or _
                            (sRowTag = grpGFE.FixedRowTag.R1306.ToString()) Or _
                            (sRowTag = grpGFE.FixedRowTag.R1307.ToString()) Or _
                            (sRowTag = grpGFE.FixedRowTag.R1101.ToString()) Or _
                            (sRowTag = grpGFE.FixedRowTag.R1103.ToString()) Or _
                            (sRowTag = grpGFE.FixedRowTag.R904.ToString()) Or _
                            (sRowTag = grpGFE.FixedRowTag.R905.ToString()) Or _
                            (sGrpTag = grpGFE.GroupTag.T900G.ToString())
        End If

        ' Init combo
        ' 1. User added row, or group is '800 Loan Costs' then load all tolerances
        ' 2. Other wise, load according to row tag.

        If bRowIsType Then
            ' Order decides the list. For example, an R904 row in group T800 with ManualCompare
            ' off reaches the T800 branch first, so it gets the complete list without the none
            ' entry and never the 900-group list.
            If bManualCompare Then
                gRow.Cells("ToleranceID").ValueList = Me.GetToleranceCompleteList(True)
            ElseIf String.IsNullOrEmpty(sRowTag) Then
                gRow.Cells("ToleranceID").ValueList = Me.GetToleranceCompleteList(True)
            ElseIf sGrpTag = grpGFE.GroupTag.T800.ToString() Then
                gRow.Cells("ToleranceID").ValueList = Me.GetToleranceCompleteList(False)
            ElseIf (sRowTag = grpGFE.FixedRowTag.R904.ToString()) Or _
                    (sRowTag = grpGFE.FixedRowTag.R905.ToString()) Or _
                    (sGrpTag = grpGFE.GroupTag.T900G.ToString()) Then
                gRow.Cells("ToleranceID").ValueList = Me.GetTolerance900GrpList(True)
            ElseIf (sRowTag = grpGFE.FixedRowTag.R1302.ToString()) Or _
                    (sRowTag = grpGFE.FixedRowTag.R1303.ToString()) Or _
                    (sRowTag = grpGFE.FixedRowTag.R1304.ToString()) Or _
                    (sRowTag = grpGFE.FixedRowTag.R1305.ToString()) Or _
                    (sRowTag = grpGFE.FixedRowTag.R1306.ToString()) Or _
                    (sRowTag = grpGFE.FixedRowTag.R1307.ToString()) Or _
                    (sRowTag = grpGFE.FixedRowTag.R1101.ToString()) Or _
                    (sRowTag = grpGFE.FixedRowTag.R1103.ToString()) Then

                gRow.Cells("ToleranceID").ValueList = Me.GetToleranceBasicNonZeroList(True)
            End If

            gRow.Cells("ToleranceID").Activation = Activation.AllowEdit
        Else
            ' Locked rows still get the complete list, including none, so their stored TID
            ' displays as its description.
            gRow.Cells("ToleranceID").ValueList = Me.GetToleranceCompleteList(True)
            gRow.Cells("ToleranceID").Activation = Activation.NoEdit
        End If

        ' The delete button is hidden only on tagged rows outside manual compare.
        gRow.Cells(Me.ColDelete).Hidden = bRowIsEditable

        ' Only Tolerance10Perc colours cells. Any tolerance value not listed here throws, which
        ' makes row initialisation fail for that control.
        Select Case Tolerance_
            Case grpGFE.ToleranceType.NONE
            Case grpGFE.ToleranceType.ToleranceNone
            Case grpGFE.ToleranceType.ToleranceTotal
            Case grpGFE.ToleranceType.ALL
            Case grpGFE.ToleranceType.Tolerance10Perc
                Dim hudTotal As Double = 0.0
                Dim gfeTotal As Double = 0.0
                ' Non-numeric or null amounts count as 0. Example: Total 550.00 against GFEAmount
                ' 500.00 turns both cells salmon; 500.00 against 500.00 leaves both white.
                If IsNumeric(gRow.Cells("Total").Value) Then
                    hudTotal = CDbl(gRow.Cells("Total").Value)
                End If

                If IsNumeric(gRow.Cells("GFEAmount").Value) Then
                    gfeTotal = CDbl(gRow.Cells("GFEAmount").Value)
                End If

                If hudTotal > gfeTotal Then
                    gRow.Cells("Total").Appearance.BackColor = Color.LightSalmon
                    gRow.Cells("GFEAmount").Appearance.BackColor = Color.LightSalmon
                Else
                    gRow.Cells("Total").Appearance.BackColor = Color.White
                    gRow.Cells("GFEAmount").Appearance.BackColor = Color.White
                End If

            Case Else
                Throw New Exception("Invalid Tolerance type.")
        End Select

    End Sub

    ''' <summary>
    ''' Any tolerance value not listed here gets an empty header caption.
    ''' </summary>
    Private Function GetDescriptionHeaderText(ByVal Tolerance As ElbeZa.HUD.BO.grpGFE.ToleranceType) As String
        Dim sHeaderText As String = ""

        Select Case Tolerance
            Case grpGFE.ToleranceType.NONE
                sHeaderText = "Description"
            Case grpGFE.ToleranceType.ToleranceNone
                sHeaderText = "Select Tolerance Requirement"
            Case grpGFE.ToleranceType.Tolerance10Perc
                sHeaderText = "Charges That Cannot Increase"
            Case grpGFE.ToleranceType.ToleranceTotal
                sHeaderText = "Charges That in Total Cannot Increase More Than 10%"
            Case grpGFE.ToleranceType.ALL
                sHeaderText = "Charges That Can Change"
        End Select

        Return sHeaderText
    End Function

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim sOptionSelected As String = ""

        ' Only the Add button reacts; clicks on the label or the print combo do not match MenuAdd.
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ' The control's tolerance type is passed, so the new line is added for this
                    ' grid's category; a rejected add is shown as a message instead of being
                    ' thrown.
                    Me.ParentBO_.GroupGFE.AddNew(Me.Tolerance_)
                Catch exc As Exception
                    MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK)
                End Try
        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Existing summaries are cleared first, because RefreshControl calls this on every refresh and
    ''' the summary keys would otherwise be added twice.
    ''' </summary>
    Private Sub AddGridSummary()
        Dim parentBand As UltraWinGrid.UltraGridBand = Me.grdGFE_.DisplayLayout.Bands(0)

        If parentBand.Summaries.Count > 0 Then
            parentBand.Summaries.Clear()
        End If

        parentBand.SummaryFooterCaption = ""
        With Me.grdGFE_.DisplayLayout.Override
            .SummaryFooterCaptionVisible = DefaultableBoolean.True
            .SummaryDisplayArea = SummaryDisplayAreas.Bottom
        End With

        Me.AddTenTolTotalGridSummary(parentBand)
        Me.AddTenTolDiffGridSummary(parentBand)
    End Sub

    Private Sub AddTenTolTotalGridSummary(ByVal band As UltraWinGrid.UltraGridBand)
        Dim summaryGFETotal As UltraWinGrid.SummarySettings
        Dim summaryTotalTotal As UltraWinGrid.SummarySettings

        ' A caption summary in the Description column shows its DisplayFormat text as the label,
        ' with GFE and total sums computed by GFESummary from GroupGFE.
        With band.Summaries.Add("TotalCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("Description"), SummaryPosition.Right, band.Columns("Description"))
            .DisplayFormat = "Total: "
            With .Appearance
                .TextHAlign = HAlign.Right
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        summaryGFETotal = band.Summaries.Add("GFETotAmt", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GFESummary(Me.ParentBO_.GroupGFE, GFESummary.GFESummaryType.GFETotal), band.Columns("GFEAmount"), SummaryPosition.Right, band.Columns("GFEAmount"))
        With summaryGFETotal
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        summaryTotalTotal = band.Summaries.Add("TotTotAmt", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GFESummary(Me.ParentBO_.GroupGFE, GFESummary.GFESummaryType.TotalTotal), band.Columns("Total"), SummaryPosition.Right, band.Columns("Total"))
        With summaryTotalTotal
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With
    End Sub

    ''' <summary>
    ''' The difference amount sits under GFEAmount and the percentage under Total; their keys are
    ''' the constants SummaryValueChanged checks before colouring.
    ''' </summary>
    Private Sub AddTenTolDiffGridSummary(ByVal band As UltraWinGrid.UltraGridBand)

        With band.Summaries.Add("DiffCaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("Description"), SummaryPosition.Right, band.Columns("Description"))
            .DisplayFormat = "Increase between GFE and HUD-1 Charges: "
            With .Appearance
                .TextHAlign = HAlign.Right
                .ForeColor = Color.DarkBlue
                .BackColor = Color.White
            End With
        End With

        Dim sumGfeDiffAmt As UltraWinGrid.SummarySettings = band.Summaries.Add(GFE_DIFF_AMT, UltraWinGrid.SummaryType.Custom, New GFESummary(Me.ParentBO_.GroupGFE, GFESummary.GFESummaryType.DiffAmt), band.Columns("GFEAmount"), SummaryPosition.Right, band.Columns("GFEAmount"))
        With sumGfeDiffAmt
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With

        Dim sumGfeDiffPct As UltraWinGrid.SummarySettings = band.Summaries.Add(GFE_DIFF_PCT, UltraWinGrid.SummaryType.Custom, New GFESummary(Me.ParentBO_.GroupGFE, GFESummary.GFESummaryType.DiffPercent), band.Columns("Total"), SummaryPosition.Right, band.Columns("Total"))
        With sumGfeDiffPct
            .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
            .Appearance.TextHAlign = HAlign.Right
        End With
    End Sub
End Class
