''' <summary>
''' Shows the extra buy/sell lines held by a BuySellMoreBase object in a grid and lets the user add,
''' edit or remove them before saving. The constructor builds the toolbar and the grid, and Load
''' binds the grid through RefreshGrid. Add and Edit open a detail dialog whose result is cached in
''' the business object, while Remove deletes the current row; each of these sets mbDataChanged. OK
''' saves through Update, and closing the form offers to save or cancel whatever is still pending,
''' so the whole form turns on mbDataChanged and the binding source's current row.
''' </summary>
Public Class frmMoreBuySellLines

#Region "Declarations"
    ''' <summary>
    ''' Each value is both an item's caption and its Name, so RefreshGrid can look the item up by
    ''' key and ItemClicked can match on it.
    ''' </summary>
    Const MenuAdd As String = "New"
    Const MenuEdit As String = "Edit"
    Const MenuRemove As String = "Remove"

#End Region

#Region "Properties and ToolStrip"
    Private WithEvents toolStripTrans As ToolStrip

    Private WithEvents grdTransactions_ As Infragistics.Win.UltraWinGrid.UltraGrid

    Private ParentBO_ As BO.Purchase
    Private BuySellMoreBO_ As BO.BuySellMoreBase

    Private WithEvents RowsBinderSource As BindingSource

#End Region

#Region "Constructor"
    Public Sub New(ByVal Parent As BO.Purchase, ByVal MoreBO As BO.BuySellMoreBase)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The toolbar is added first and the grid is brought to the front afterwards, so the
        ' grid's Fill dock takes only the space the toolbar leaves.
        InitToolStrip()
        InitMoreGrid()
        ' The binding source must exist before Load, because RefreshGrid assigns to it.
        RowsBinderSource = New BindingSource

        ParentBO_ = Parent
        ' MoreBO must not be Nothing, because RefreshGrid reads its DataView on Load.
        BuySellMoreBO_ = MoreBO

    End Sub
#End Region

#Region "Methods"
    Private Sub frmMoreBuySellLines_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshGrid()
    End Sub

    Private Sub InitMoreGrid()
        ' On the first call grdTransactions_ is still Nothing and nothing is removed; on a later
        ' call the old grid is taken out before a new one replaces it.
        If pnlTrans_.Controls.Contains(grdTransactions_) Then
            pnlTrans_.Controls.Remove(grdTransactions_)
        End If

        grdTransactions_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        Main.InitGrid(grdTransactions_)

        pnlTrans_.Controls.Add(grdTransactions_)
        With grdTransactions_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitToolStrip()

        'toolStrip Definition
        toolStripTrans = New System.Windows.Forms.ToolStrip
        pnlTrans_.Controls.Add(toolStripTrans)
        Dim TxMenuItem As ToolStripItem

        With toolStripTrans
            .BackColor = Color.LightBlue
            .BringToFront()
        End With

        'toolStrip Item
        TxMenuItem = toolStripTrans.Items.Add(MenuAdd, CType(My.Resources.LedgerResource.ResourceManager.GetObject("add"), Image))
        TxMenuItem.Name = MenuAdd

        TxMenuItem = toolStripTrans.Items.Add(MenuEdit, CType(My.Resources.LedgerResource.ResourceManager.GetObject("edit"), Image))
        TxMenuItem.Name = MenuEdit

        TxMenuItem = toolStripTrans.Items.Add(MenuRemove, CType(My.Resources.LedgerResource.ResourceManager.GetObject("Delete"), Image))
        TxMenuItem.Name = MenuRemove

    End Sub

    ''' <summary>
    ''' Rebinds the grid to the business object's current view, then enables Edit and Remove only
    ''' when rows exist; after the last row is deleted the count is 0 and only New stays usable.
    ''' </summary>
    Private Sub RefreshGrid()
        RowsBinderSource.DataSource = BuySellMoreBO_.DataView
        grdTransactions_.DataSource = RowsBinderSource
        Dim RecordCount As Integer = BuySellMoreBO_.DataView.Count

        With toolStripTrans
            .Items(MenuEdit).Enabled = RecordCount > 0
            .Items(MenuRemove).Enabled = RecordCount > 0
        End With
    End Sub

    Private mbDataChanged As Boolean
    ''' <summary>
    ''' Key is one of the toolbar item names; any other value leaves without doing anything.
    ''' </summary>
    Private Sub AddEditRow(ByVal Key As String)
        Dim newRow As DataRow = Nothing

        Dim EditBO As BO.MoreBuySellLine = Nothing

        Select Case Key
            Case MenuAdd
                EditBO = New BO.MoreBuySellLine
            Case MenuEdit
                newRow = GetCurrentRow()
                ' If no row is current, Edit falls back to creating a new line, just like Add.
                If newRow Is Nothing Then
                    EditBO = New BO.MoreBuySellLine
                Else
                    EditBO = New BO.MoreBuySellLine(CType(newRow("LineID"), Guid))
                    With EditBO
                        Try
                            ' LoadingData is held True only while the columns are copied in, and
                            ' Finally resets it even if a column read throws; that exception then
                            ' reaches the caller, which shows it.
                            .LoadingData = True
                            .Name1 = newRow("Name1")
                            .Name2 = newRow("Name2")
                            With .Address
                                .Address1 = newRow("Address1")
                                .Address2 = newRow("Address2")
                                .City = newRow("City")
                                .State = newRow("State")
                                .Zip = newRow("Zip")
                            End With
                            .Signature1 = newRow("Sign1")
                            .Signature2 = newRow("Sign2")
                        Catch ex As Exception
                            Throw
                        Finally
                            .LoadingData = False
                        End Try
                    End With
                End If
            Case Else
                Exit Sub
        End Select

        Using frm As New frmMoreBuySellLineDetail(EditBO)
        With frm
            .ShowDialog()
            ' Only when the detail dialog asks for a refresh is the line cached and the form
            ' marked dirty; otherwise what was typed in the dialog is dropped.
            If .CallerNeedRefresh Then
                mbDataChanged = True
                BuySellMoreBO_.SaveToCache(EditBO)
                RefreshGrid()
                ' After rebinding, the saved line is found again by its RowID in the LineID column
                ' and reselected.
                PositionGridRow("LineID", EditBO.RowID)
            End If
        End With
        End Using
    End Sub

    ''' <summary>
    ''' Find returns -1 when no row matches, and then the position is left alone. Otherwise the same
    ''' index is used for the grid's Rows, so it matches only while the grid lists rows in the
    ''' binding source's order.
    ''' </summary>
    Private Sub PositionGridRow(ByVal DataColumnName As String, ByVal SearchVal As Object)
        Dim rowIndex As Integer = 0
        With RowsBinderSource
            rowIndex = .Find(DataColumnName, SearchVal)
            If rowIndex > -1 Then
                .Position = rowIndex
                grdTransactions_.Rows(rowIndex).Selected = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns Guid.Empty when there is no current row.
    ''' </summary>
    Private Function GetCurrentRecID() As Guid
        If (RowsBinderSource.Current IsNot Nothing) Then
            Dim LogDataRow As DataRow = CType(RowsBinderSource.Current, DataRowView).Row
            Dim revID = LogDataRow.Item("LineID")
            If (revID Is Nothing) Then
                Return Nothing
            Else
                Return CType(revID, Guid)
            End If
        End If
        Return Guid.Empty
    End Function
    Private Function GetCurrentRow() As DataRow
        If (RowsBinderSource.Current IsNot Nothing) Then
            Return CType(RowsBinderSource.Current, DataRowView).Row
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The delete only changes the business object; it is persisted later by Update or thrown away
    ''' by CancelChanges.
    ''' </summary>
    Private Sub DeleteTransaction()
        BuySellMoreBO_.Delete(GetCurrentRecID)
        mbDataChanged = True
        RefreshGrid()
    End Sub

    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged Then
            ' No is the default button, so pressing Enter discards the changes; either answer
            ' clears the flag, so a second close will not ask again.
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            Else
                ' Discards every add, edit and delete cached since the last save.
                BuySellMoreBO_.CancelChanges()
            End If
            mbDataChanged = False
        End If
    End Sub

    Private Sub SaveChanges()
        If mbDataChanged Then
            ' If Update throws, the flag stays True, so the changes are still pending and closing
            ' will ask about them.
            BuySellMoreBO_.Update()
            mbDataChanged = False
        End If
    End Sub

    Private Sub grdTransactions__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransactions_.AfterRowActivate
        ' Keeps the selection on the activated row, so the highlighted row matches the one Edit
        ' and Remove act on.
        grdTransactions_.ActiveRow.Selected = True
    End Sub

#End Region

#Region "Events"
    Private Sub grdTransactions__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdTransactions_.DoubleClickRow
        Try
            AddEditRow(MenuEdit)

        Catch ex As Exception
            ' Errors from loading the row are shown here, not passed on.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub grdTransactions__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTransactions_.InitializeLayout
        With e.Layout.Bands(0).Columns
            ' Every column is hidden first, so only the two columns below become visible,
            ' read-only, with Name1 90 wide; if either column is missing from the view, Item
            ' throws.
            For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In .GetEnumerator
                col.Hidden = True
            Next
            With .Item("Name1")
                .Header.Caption = "Name1"
                .Width = 90
                .Header.VisiblePosition = 1
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With
            With .Item("Name2")
                .Header.Caption = "Name2"
                .Header.VisiblePosition = 2
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With

        End With
    End Sub

    Private Sub toolStripTrans_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStripTrans.ItemClicked
        Try
            Select Case e.ClickedItem.Name
                Case MenuAdd, MenuEdit
                    AddEditRow(e.ClickedItem.Name)
                Case MenuRemove
                    ' No is the default button; a delete needs an explicit Yes.
                    If MessageBox.Show("Are you sure you want to delete selected transaction?", _
                        "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                        MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Dim ID As Guid = CType(CType(RowsBinderSource.Current, DataRowView).Row.Item("LineID"), Guid)
                        DeleteTransaction()
                    End If
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Close raises FormClosing; after a successful save the flag is False, so no prompt
            ' appears. If the save fails, the catch keeps the form open.
            SaveChanges()
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Unsaved changes are still handled, because FormClosing asks about them.
        Close()
    End Sub

    Private Sub frmBuySellMoreLines_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' If saving or cancelling throws, the close is stopped and the user stays on the form
            ' with the changes intact.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

#End Region
End Class
