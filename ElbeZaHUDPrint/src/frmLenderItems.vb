' A modal editor for the group lender items of a Purchase, shown in an Infragistics grid. The
' constructor takes the items object from the parent purchase and builds a toolstrip and a grid
' inside pnlMain_. On load, the items object is padded with empty rows and bound to the grid
' through a BindingSource. Cell edits, adds and deletes set the mbDataChanged flag. That flag
' decides whether OK writes to the cache, and whether closing the form asks to save or discard.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.BO.MiscItems
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.Registrar

Public Class frmLenderItems

    ''' <summary>
    ''' Name given to the toolstrip's add item; tsItems__ItemClicked matches on this name, not on
    ''' the displayed text "Add New".
    ''' </summary>
    Const MenuAdd As String = "New"
    ''' <summary>
    ''' Serves as both the key of the inserted button column and the caption of the delete prompt;
    ''' grdItems__ClickCellButton compares the clicked column's key against it.
    ''' </summary>
    Const ColDelete As String = "Delete"

    Private ParentBO_ As Purchase

    Private WithEvents ItemsBO_ As LenderItems

    ' BO Data.
    Private GrpNum_ As GroupID
    Private LineFor_ As ItemPartyID

    ' Items toolstrip.
    Private WithEvents tsItems_ As ToolStrip

    ' Items grid.
    Private WithEvents grdItems_ As UltraGrid

    ' Items grid data binder.
    Private WithEvents ItemsDataBinder_ As BindingSource

    ''' <summary>
    ''' Dirty flag. Cell edits, adds and deletes set it; saving, cancelling and the close prompt
    ''' clear it.
    ''' </summary>
    Private mbDataChanged As Boolean = False

    ''' <summary>
    ''' Init modal form.
    ''' </summary>
    Public Sub New(ByVal Parent As Purchase)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        '
        ParentBO_ = Parent
        ' The form edits the parent's items object in place, so unsaved edits are undone only
        ' through CancelChanges.
        ItemsBO_ = Parent.GroupLenderItems

        '
        ItemsDataBinder_ = New BindingSource
        ' The toolstrip is added to pnlMain_ before the grid. InitItemsGrid then brings the
        ' fill-docked grid to the front so it takes the space below the top-docked strip.
        InitGridToolStrip()
        InitItemsGrid()

    End Sub

    ''' <summary>
    ''' Load grid data on form load.
    ''' </summary>
    Private Sub frmMiscItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Refreshgrid()
        ' Cleared after the first bind so the form opens with nothing to save.
        mbDataChanged = False
    End Sub

    ''' <summary>
    ''' Create items grid toolstrip menu.
    ''' </summary>
    Private Sub InitGridToolStrip()

        tsItems_ = New ToolStrip
        Dim menuItem As ToolStripItem

        With tsItems_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        menuItem = tsItems_.Items.Add("Add New", Registrar.Instance().GetImage("imgAdd"))
        menuItem.Name = MenuAdd
        pnlMain_.Controls.Add(tsItems_)

    End Sub

    ''' <summary>
    ''' Init Misc items grid.
    ''' </summary>
    Private Sub InitItemsGrid()

        ' Removing an earlier grid lets this method run again without stacking grids; on the first
        ' call grdItems_ is still Nothing.
        If pnlMain_.Controls.Contains(grdItems_) Then
            pnlMain_.Controls.Remove(grdItems_)
        End If
        grdItems_ = New UltraGrid()
        '
        InitGrid()
        '
        pnlMain_.Controls.Add(grdItems_)

        With grdItems_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            .DisplayLayout.Bands(0).UseRowLayout = True
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True

            .Dock = DockStyle.Fill
            .BringToFront()

        End With

    End Sub

    ''' <summary>
    ''' ' Init Grid appearance and settings.
    ''' </summary>
    Private Sub InitGrid()

        With grdItems_.DisplayLayout
            With .Override

                ' Rows are added only through the toolstrip and removed only through the Delete
                ' button column, never through the grid's built-in add or delete.
                .AllowAddNew = AllowAddNew.No
                .AllowDelete = DefaultableBoolean.False

                .CellAppearance.TextTrimming = TextTrimming.EllipsisCharacter
                .HeaderClickAction = HeaderClickAction.Select
                .CellPadding = 0
                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = DefaultableBoolean.True

                .RowAlternateAppearance.BackColor = System.Drawing.Color.LightBlue

            End With
            .TabNavigation = TabNavigation.NextControlOnLastCell

            ' Grid background color.
            .Appearance.BackColor = System.Drawing.Color.White

        End With

    End Sub

    ''' <summary>
    ''' Refresg grids.
    ''' </summary>
    Private Sub Refreshgrid()

        ' Empty rows are added before every bind, including the rebind after each delete.
        ItemsBO_.AddEmptyRows()

        ' Assign data.
        ItemsDataBinder_.DataSource = ItemsBO_.GetDataView()

        ' Set data binder.
        ' Rebind data when assign DataSource to null, otherwise changes are not
        ' reflected in the DataSource.
        grdItems_.DataSource = Nothing
        grdItems_.DataSource = ItemsDataBinder_

    End Sub

    Private Sub AskForSaveCurrentChanges()
        ' When nothing has changed, the form closes silently. Yes saves, and No discards through
        ' CancelChanges; the default button is No.
        If mbDataChanged Then
            If System.Windows.Forms.MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            Else
                ItemsBO_.CancelChanges()
            End If
            mbDataChanged = False
        End If

    End Sub

    ''' <summary>
    ''' Save current changes.
    ''' </summary>
    Private Sub SaveChanges()


        ' With no pending edits, OK closes without touching the cache. An exception from
        ' SaveToCache reaches the caller with the flag still set.
        If mbDataChanged Then
            ' Force end of edit for UltraGrid.
            ItemsDataBinder_.CurrencyManager.EndCurrentEdit()

            ItemsBO_.SaveToCache()

            mbDataChanged = False
        End If

    End Sub

    ''' <summary>
    ''' Commits the active row to the bound data as soon as a cell leaves edit mode, so the data
    ''' view holds the value before SaveChanges runs.
    ''' </summary>
    Private Sub grdItems__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems_.AfterExitEditMode
        If Not (grdItems_.ActiveRow Is Nothing) Then
            grdItems_.ActiveRow.Update()
        End If
    End Sub

    ''' <summary>
    ''' Note data has been changed.
    ''' </summary>
    Private Sub grdItems__CellChange(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdItems_.CellChange
        ' Any cell edit marks the form dirty, even before the row is committed.
        mbDataChanged = True
    End Sub

    ''' <summary>
    ''' A value picked from a dropdown list is committed at once, without waiting for the cell to
    ''' lose focus.
    ''' </summary>
    Private Sub grdItems__CellListSelect(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdItems_.CellListSelect
        If Not (grdItems_.ActiveRow Is Nothing) Then
            grdItems_.ActiveRow.Update()
        End If
    End Sub

    ''' <summary>
    ''' Handle button click for deleting record.
    ''' </summary>
    Private Sub grdItems__ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdItems_.ClickCellButton

        Dim ColumnKey As String = e.Cell.Column.Key

        If ColumnKey = ColDelete Then

            Try
                Dim sMessage As String = "Delete selected record. Continue?"
                If MessageBox.Show(sMessage, ColDelete, _
MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then

                    ' The record comes from the binding source's current position, not from
                    ' e.Cell.Row, and is identified by its LineID column.
                    Dim CurrentRow As DataRow = DirectCast(ItemsDataBinder_.Current, DataRowView).Row
                    Dim LineID As Guid = CType(CurrentRow("LineID"), Guid)

                    ItemsBO_.Delete(LineID)
                    mbDataChanged = True
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            Finally
                ' The grid is rebound whether the delete succeeded, was declined or failed, so the
                ' empty rows are restored each time.
                Refreshgrid()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Items grid initialize layout.
    ''' </summary>
    Private Sub grdItems__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems_.InitializeLayout

        ' Every column is hidden first, and only Description, Payor and Amount are shown again.
        ' Indexing a name that the data view lacks raises an exception.
        Dim oBand As UltraGridBand = e.Layout.Bands(0)

        With oBand

            Dim oColumns As ColumnsCollection = .Columns
            Dim oColumn As UltraGridColumn

            ' Hide restricted columns.
            For Each oColumn In oColumns
                With oColumn
                    .Hidden = True
                End With
            Next

            ' Add Delete button.
            With oColumns.Insert(0, ColDelete)

                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance().GetImage("imgDelete")
                ' A narrow, fixed-purpose column that is skipped by tab navigation.
                .Width = 15
                .TabStop = False
                .Hidden = False

            End With

            With oColumns("Description")

                .Header.Caption = "Description"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True

                .Hidden = False
                .CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
                .Width = 200

            End With

            With oColumns("Payor")

                .Header.Caption = "Payor"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True

                .Hidden = False
                .CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
                .Width = 200

            End With

            With oColumns("Amount")

                .Header.Caption = "Amount"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True

                .Hidden = False
                .Width = 80
                .CellAppearance.TextHAlign = HAlign.Right
                ' Positive values show with grouping and two decimals, so 1234.5 shows as
                ' 1,234.50; negative values show in parentheses, so -1234.5 shows as (1,234.50).
                .Format = "#,##0.00;(#,##0.00)"
                ' Input allows a sign, up to ten integer digits and two decimals, using locale
                ' separators.
                .MaskInput = "{LOC}-nnnnnnnnnn.nn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                ' A null prompt character leaves unfilled mask positions blank instead of showing
                ' a placeholder.
                .PromptChar = Microsoft.VisualBasic.ChrW(0)


            End With


        End With

    End Sub

    ''' <summary>
    ''' Handle grid toolstrip menu.
    ''' </summary>
    Private Sub tsItems__ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles tsItems_.ItemClicked

        Dim sMessage As String = ""
        Select Case e.ClickedItem.Name

            Case MenuAdd
                Try
                    ' Adding a line counts as a change for the save prompt. Errors from AddNew are
                    ' shown in a message box rather than raised.
                    mbDataChanged = True
                    ItemsBO_.AddNew()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Save current changes and exit.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' SaveChanges clears the flag, so the FormClosing handler triggered by Close does not
            ' ask again. If saving throws, the form stays open with the error shown.
            SaveChanges()
            ' Normal exit, close the form. 
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel changes.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' The flag is cleared after discarding, so FormClosing finds nothing pending and
            ' closes without a prompt.
            ItemsBO_.CancelChanges()
            mbDataChanged = False
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Ask to save pending changes on form close.
    ''' </summary>
    Private Sub frmMiscItems_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' If saving or discarding throws during the close prompt, the close is cancelled and
            ' the form stays open.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try

    End Sub

End Class
