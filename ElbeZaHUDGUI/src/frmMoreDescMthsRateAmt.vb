' Shows description, months, rate and amount lines held by a DescMthsRateAmtMoreBase in a grid,
' and lets the user add, edit and remove them from a toolstrip or by double-clicking a row. The
' constructor builds the toolstrip and grid inside pnlTrans_. Load asks MoreBO_ to load, then
' binds its DataView to the grid through a BindingSource. Add and edit work on a
' MoreDescMthsRateAmtLine in a detail dialog; confirmed lines go to MoreBO_'s cache, and the grid
' is rebound and reselected by LineID. mbDataChanged tracks pending edits, which OK commits with
' Update and Cancel or closing may discard with CancelChanges.
Imports ElbeZa.HUD.BO
Imports Infragistics.Win.UltraWinGrid

Public Class frmMoreDescMthsRateAmt

    Private WithEvents toolStripTrans As ToolStrip
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whichever grid instance
    ''' InitMoreGrid assigns.
    ''' </summary>
    Private WithEvents grdTransactions_ As UltraGrid

    Private ParentBO_ As Purchase
    Private MoreBO_ As DescMthsRateAmtMoreBase
    ''' <summary>
    ''' Sits between the DataView and the grid; its Current and Find are what the edit, delete and
    ''' repositioning code read.
    ''' </summary>
    Private WithEvents RowsBinderSource As BindingSource

    ''' <summary>
    ''' Set by every confirmed add, edit or delete; it decides whether SaveChanges calls Update and
    ''' whether closing prompts.
    ''' </summary>
    Private mbDataChanged As Boolean
    Private mbOkToClose As Boolean = False

    ''' <summary>
    ''' Each constant is both the item text and the item Name, and items are looked up by Name, so
    ''' the two must stay equal.
    ''' </summary>
    Private Const MenuAdd As String = "New"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuRemove As String = "Remove"

    Public Sub New(ByVal Parent As Purchase, ByVal MoreBO As DescMthsRateAmtMoreBase)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitToolStrip()
        ' The toolstrip is created first and docks at the top by default; the grid is brought to
        ' the front so its Fill docking takes the space left below it.
        InitMoreGrid()

        ' Only created here; RefreshGrid, called from Load, binds it.
        RowsBinderSource = New BindingSource

        Me.ParentBO_ = Parent
        Me.MoreBO_ = MoreBO
    End Sub

    Private Sub frmMoreLines_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Loads the business object's data before the first bind.
        MoreBO_.LoadParentLastRow()
        RefreshGrid()
    End Sub

    Private Sub InitMoreGrid()
        ' Removes any earlier grid so that calling this again does not stack two grids in the
        ' panel.
        If pnlTrans_.Controls.Contains(grdTransactions_) Then pnlTrans_.Controls.Remove(grdTransactions_)

        grdTransactions_ = New UltraGrid
        InitGrid(grdTransactions_)
        pnlTrans_.Controls.Add(grdTransactions_)
        With grdTransactions_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitToolStrip()
        toolStripTrans = New ToolStrip()
        pnlTrans_.Controls.Add(toolStripTrans)

        Dim toolItem As ToolStripItem
        With toolStripTrans
            .BackColor = Color.LightBlue
            .BringToFront()
        End With

        ' Add icons for each toolstrip menu item in a custom resx file
        toolItem = toolStripTrans.Items.Add(MenuAdd, My.Resources.LedgerResource.add)
        toolItem.Name = MenuAdd
        toolItem = toolStripTrans.Items.Add(MenuEdit, My.Resources.LedgerResource.edit)
        toolItem.Name = MenuEdit
        toolItem = toolStripTrans.Items.Add(MenuRemove, My.Resources.LedgerResource.Delete)
        toolItem.Name = MenuRemove

    End Sub

    Private Sub RefreshGrid()

        ' Reassigning the data source rebinds the grid to the current view; with 0 rows, Edit and
        ' Remove are greyed out.
        RowsBinderSource.DataSource = MoreBO_.DataView
        grdTransactions_.DataSource = RowsBinderSource
        Dim lnRowsCount As Integer = MoreBO_.DataView.Count

        With toolStripTrans
            .Items.Item(MenuEdit).Enabled = lnRowsCount > 0
            .Items.Item(MenuRemove).Enabled = lnRowsCount > 0
        End With
    End Sub

    ''' <summary>
    ''' Key must be MenuAdd or MenuEdit; any other value returns without opening a dialog. Edit with
    ''' no current row falls back to a blank line, like Add.
    ''' </summary>
    Private Sub AddEditRow(ByVal Key As String)
        Dim toRow As DataRow = Nothing
        Dim MoreBO As MoreDescMthsRateAmtLine = Nothing
        Dim moreForm As frmMoreDescMthsRateAmtDetail

        Select Case Key
            Case MenuAdd
                MoreBO = New MoreDescMthsRateAmtLine

            Case MenuEdit
                toRow = GetCurrentRow()
                If toRow Is Nothing Then
                    MoreBO = New MoreDescMthsRateAmtLine
                Else
                    ' Reuses the row's LineID so that SaveToCache and PositionGridRow can match
                    ' the edited line to its row.
                    MoreBO = New MoreDescMthsRateAmtLine(CType(toRow("LineID"), Guid))
                    With MoreBO
                        .Description = CStr(toRow("Description"))
                        .Months = CDbl(toRow("Months"))
                        .Rate = CDbl(toRow("Rate"))
                        ' The column is spelled "amount" here and in the grid layout, unlike the
                        ' other column names.
                        .Amount = CDbl(toRow("amount"))
                    End With
                End If
            Case Else
                Exit Sub
        End Select

        moreForm = New frmMoreDescMthsRateAmtDetail(MoreBO)
        ' GetMaxLength always yields 80, which is passed to the dialog's Init as the description
        ' limit.
        Dim lnDescriptionLength As Integer = GetMaxLength()

        With moreForm
            .Init(lnDescriptionLength)
            .ShowDialog()
            ' Only a dialog that asks for a refresh marks data changed; closing it otherwise
            ' leaves the cache and the flag untouched.
            If .CallerNeedRefresh Then
                mbDataChanged = True
                MoreBO_.SaveToCache(MoreBO)
                RefreshGrid()
                PositionGridRow("LineID", MoreBO.RowID)
            End If
        End With
    End Sub

    Private Function GetMaxLength() As Integer
        Dim lnDescriptionLength As Integer = 80
        Return lnDescriptionLength
    End Function

    Private Sub PositionGridRow(ByVal DataColumnName As String, _
                                ByVal SearchVal As Object)

        ' Find returns -1 when no row has that value, and then nothing moves. The index found is
        ' used for both the binding and the grid rows, so it assumes both list rows in the same
        ' order.
        Dim lnRowIndex As Integer = 0
        Dim oBind As BindingSource

        oBind = RowsBinderSource
        lnRowIndex = oBind.Find(DataColumnName, SearchVal)
        If lnRowIndex > -1 Then
            oBind.Position = lnRowIndex
            grdTransactions_.Rows(lnRowIndex).Selected = True
        End If

    End Sub

    ''' <summary>
    ''' Returns Guid.Empty when there is no current row; DeleteTransaction passes that value on to
    ''' Delete.
    ''' </summary>
    Private Function GetCurrentRecID() As Guid
        Dim toRow As DataRow

        If RowsBinderSource.Current IsNot Nothing Then
            toRow = CType(RowsBinderSource.Current, DataRowView).Row
            Return CType(toRow("LineID"), Guid)
        End If

        Return Guid.Empty

    End Function

    Private Function GetCurrentRow() As DataRow
        If RowsBinderSource.Current IsNot Nothing Then
            Return CType(RowsBinderSource.Current, DataRowView).Row
        End If

        Return Nothing

    End Function

    Private Sub DeleteTransaction()

        MoreBO_.Delete(GetCurrentRecID)
        mbDataChanged = True
        RefreshGrid()

    End Sub

    ''' <summary>
    ''' Runs from FormClosing. With pending changes, Yes commits them through SaveChanges and No
    ''' discards them; the flag is then cleared. Without pending changes, CancelChanges is still
    ''' called.
    ''' </summary>
    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged Then
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = _
                System.Windows.Forms.DialogResult.Yes Then

                SaveChanges()

            Else

                MoreBO_.CancelChanges()

            End If

            mbDataChanged = False

        Else

            MoreBO_.CancelChanges()

        End If

    End Sub

    Private Sub SaveChanges()
        ' The flag is cleared only after Update returns, so if Update throws it stays set and
        ' btnOK's catch keeps the form open.
        If mbDataChanged Then
            MoreBO_.Update()
            mbDataChanged = False
        End If
    End Sub

#Region "Grid Events"

    Private Sub grdTransactions__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransactions_.AfterRowActivate
        ' Makes the highlighted selection follow the active row, whether it was set by mouse or
        ' keyboard.
        grdTransactions_.ActiveRow.Selected = True
    End Sub

    Private Sub grdTransactions__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdTransactions_.DoubleClickRow

        Try
            AddEditRow(MenuEdit)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Hides every bound column, then shows only four, in a fixed order and read-only, so values
    ''' change only through the detail dialog.
    ''' </summary>
    Private Sub grdTransactions__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTransactions_.InitializeLayout

        Dim col As UltraGridColumn

        With e.Layout.Bands(0)
            For Each col In .Columns
                col.Hidden = True
            Next

            With .Columns("Description")
                .Header.Caption = "Description"
                .Width = 90
                .Header.VisiblePosition = 1
                .Hidden = False
                .CellActivation = Activation.NoEdit
            End With

            With .Columns("Months")
                .Header.Caption = "Months"
                .Header.VisiblePosition = 2
                .Hidden = False
                .CellActivation = Activation.NoEdit
            End With

            With .Columns("Rate")
                .Header.Caption = "Rate"
                .Style = ColumnStyle.CurrencyNonNegative
                ' For example, 1234.5 shows as 1,234.50 and -1234.5 as (1,234.50).
                .Format = "#,##0.00;(#,##0.00)"
                .Header.VisiblePosition = 3
                .Hidden = False
                .CellActivation = Activation.NoEdit
            End With

            With .Columns("amount")
                .Header.Caption = "Amount"
                .Style = ColumnStyle.CurrencyNonNegative
                .Format = "#,##0.00;(#,##0.00)"
                .Header.VisiblePosition = 4
                .Hidden = False
                .CellActivation = Activation.NoEdit
            End With

        End With

    End Sub

#End Region

#Region "ToolStrip Events"

    Private Sub toolStripTrans_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStripTrans.ItemClicked

        Try
            ' Dispatches on the item Name set in InitToolStrip, not on the displayed text.
            Select Case e.ClickedItem.Name
                Case MenuAdd, MenuEdit
                    AddEditRow(e.ClickedItem.Name)

                Case MenuRemove
                    If MessageBox.Show("Are you sure you want to delete selected transaction?", _
                                       "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                       MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                        Dim lnId As Guid = CType(CType(RowsBinderSource.Current, DataRowView).Row("LineID"), Guid)
                        DeleteTransaction()
                    End If
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Buttons"


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            SaveChanges()
            ' Close raises FormClosing; the flag is already cleared by SaveChanges, so no save
            ' prompt appears.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Discards first and clears the flag, so the FormClosing handler does not prompt
            ' again.
            MoreBO_.CancelChanges()
            mbDataChanged = False
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmMoreLines_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' A failure while saving or discarding cancels the close, keeping the form open with
            ' its data.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

#End Region

End Class
