''' <summary>
''' Lets the user split one ledger transaction into several rows whose amounts must add up to the
''' original's absolute amount. Init finds the original row by id in the ledger's transactions table
''' and copies it into a separate working Transactions table bound to the grid. It then shows the
''' form modally. Add, edit and remove go through TransDetail and the working table, and each
''' refreshes the labels showing original, total and difference; OK is enabled only when the
''' difference is zero. Saving checks the total, copies every working row into the ledger table and
''' passes the original row's id to the ledger's SaveToCache. mbDataChanged decides whether saving
''' or the close prompt does anything.
''' </summary>
Public Class SplitCheck

#Region "Declarations"

    ''' <summary>
    ''' Name of an unbound grid column added in InitializeLayout; InitializeRow fills it with each
    ''' row's absolute amount.
    ''' </summary>
    Private Const colDebit As String = "Payment"

    ''' <summary>
    ''' These three values are the tool strip item Names that ItemClicked dispatches on; the Add
    ''' item shows different text but still carries the Name "New".
    ''' </summary>
    Private Const MenuAdd As String = "New"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuRemove As String = "Remove"

    Private WithEvents toolStripTrans As ToolStrip
    Private WithEvents grdTransactions_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents frmTransDetail As TransDetail

    Private ParentBO_ As BO.Purchase
    Private LedgerBO_ As BO.Ledger
    Private TransBO_ As BO.Transactions

    Private WithEvents TransBinderSource As BindingSource

    ''' <summary>
    ''' Ledger row being split, found by primary key; its amount is the target that the working rows
    ''' must add up to.
    ''' </summary>
    Private OriginalRow As DataRow

    ''' <summary>
    ''' Set after a delete or a save from the detail form, and cleared by SaveChanges and
    ''' AskForSaveCurrentChanges.
    ''' </summary>
    Private mbDataChanged As Boolean

#End Region

#Region "Constructor"

    ''' <summary>
    ''' The tool strip is added before the grid, and the grid is brought to the front last, so the
    ''' filled grid takes only the space the tool strip leaves.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        InitToolStrip()
        InitTransactionsGrid()

        TransBinderSource = New BindingSource

    End Sub

    ''' <summary>
    ''' Must be called after construction, and it blocks until the dialog closes because it ends
    ''' with ShowDialog.
    ''' </summary>
    Sub Init(ByVal Parent As BO.Purchase, ByVal SplitTransID As Guid)
        ParentBO_ = Parent
        LedgerBO_ = ParentBO_.LedgerBO

        ' Rows.Find needs a primary key on the ledger table and returns Nothing when no row has
        ' this id, which CopyRowDataToNewRow checks for.
        OriginalRow = LedgerBO_.Transactions.DataTable.Rows.Find(SplitTransID)

        TransBO_ = New BO.Transactions(ParentBO_)

        CopyRowDataToNewRow()

        ' The original amount is shown without its sign, so -1234.5 becomes "1,234.50"; this label
        ' text is parsed again later as the target value.
        lblOrgAmt.Text = Format(Math.Abs(CDbl(OriginalRow.Item("amount").ToString)), "#,##0.00;(#,##0.00)")
        ' The working table starts as one copy of the original row, so the total starts equal to
        ' the original and the difference at zero.
        lblTotChkAmt.Text = lblOrgAmt.Text
        lblDiffAmt.Text = Format(0, "#,##0.00;(#,##0.00)")

        TransBinderSource.DataSource = TransBO_.DataTable()
        grdTransactions_.DataSource = TransBinderSource

        Me.ShowDialog()
    End Sub

    Private Sub CopyRowDataToNewRow()
        If OriginalRow IsNot Nothing Then
            Dim newTransRow As DataRow = TransBO_.DataTable.NewRow

            Main.CopyRowDataToNewRow(OriginalRow, newTransRow)

            TransBO_.DataTable.Rows.Add(newTransRow)
            ' AcceptChanges leaves the copied row unchanged, so the working table starts with no
            ' pending edits.
            TransBO_.DataTable.AcceptChanges()
        End If
    End Sub

#End Region

    Private Sub InitTransactionsGrid()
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

        toolStripTrans = New ToolStrip
        pnlTrans_.Controls.Add(toolStripTrans)

        Dim item As ToolStripItem

        With toolStripTrans
            .BackColor = Color.LightBlue
            .BringToFront()
        End With

        item = toolStripTrans.Items.Add("Add Transaction", CType(My.Resources.LedgerResource.ResourceManager.GetObject("add"), Image))
        item.Name = MenuAdd

        item = toolStripTrans.Items.Add(MenuEdit, CType(My.Resources.LedgerResource.ResourceManager.GetObject("edit"), Image))
        item.Name = MenuEdit

        item = toolStripTrans.Items.Add(MenuRemove, CType(My.Resources.LedgerResource.ResourceManager.GetObject("delete"), Image))
        item.Name = MenuRemove
    End Sub

    ''' <summary>
    ''' Add passes Guid.Empty and Edit passes the current row's id to TransDetail; any other key
    ''' returns without opening a form, and an earlier detail form is disposed first.
    ''' </summary>
    Private Sub AddEditTransaction(ByVal Key As String)
        Dim idToEdit As Guid = Guid.Empty

        Select Case Key
            Case MenuAdd

            Case MenuEdit
                idToEdit = GetCurrentRecID()
            Case Else : Exit Sub
        End Select

        If frmTransDetail IsNot Nothing Then
            frmTransDetail.Dispose()
            frmTransDetail = Nothing
        End If

        frmTransDetail = New TransDetail
        frmTransDetail.Init(TransBO_, idToEdit, TransDetail.EditType.Split)

    End Sub

    Private Sub VerifyTotalCheckAmount()
        Dim ChkAmt As Double = GetTotalCheckAmount()

        ' The label text is parsed back with CDbl and compared exactly, so working amounts of -700
        ' and -534.5 give 1234.5, which matches "1,234.50". Callers catch the exception: OK shows
        ' it, and closing the form is cancelled.
        If Math.Abs(ChkAmt).Equals(CDbl(lblOrgAmt.Text)) = False Then
            Throw New Exception("Total checks amount does not " _
            & "match the original check amount.")
        End If
    End Sub

    Private Function GetTotalCheckAmount() As Double
        Dim ChkAmt As Double = 0

        Dim row As DataRow

        For Each row In TransBO_.DataTable.Rows
            If row.IsNull("amount") = False Then
                ' Each partial sum is rounded to two decimals through Format, so 0.1 + 0.2 gives
                ' 0.3 rather than 0.30000000000000004, which keeps the exact comparison with the
                ' label value workable. Rows with a null amount are skipped.
                ChkAmt = CDbl(Format(ChkAmt + CDbl(row.Item("amount")), "0.00"))
            End If
        Next

        Return ChkAmt
    End Function

    ''' <summary>
    ''' Returns the transId of the binding source's current row, or Guid.Empty when there is none.
    ''' </summary>
    Private Function GetCurrentRecID() As Guid
        If TransBinderSource.Current IsNot Nothing Then
            Dim dataView As DataRowView = CType(TransBinderSource.Current, DataRowView)
            Dim currRow As DataRow = dataView.Row
            Return CType(currRow.Item("transId"), Guid)
        End If

        Return Guid.Empty
    End Function

    ''' <summary>
    ''' The current row's id is passed to the working table's SaveToCache as a one-element array.
    ''' </summary>
    Private Sub DeleteTransaction()
        Dim arrGuid(0) As Guid
        arrGuid(0) = GetCurrentRecID()

        TransBO_.SaveToCache(arrGuid)

        mbDataChanged = True
    End Sub

    ''' <summary>
    ''' Asks only when something changed, with No as the default button. The flag is cleared
    ''' whichever answer is given, so a failed save is not asked about twice.
    ''' </summary>
    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged Then
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            End If
            mbDataChanged = False
        End If
    End Sub

    ''' <summary>
    ''' The total is checked before anything is copied, so a mismatch throws and leaves the ledger
    ''' table untouched.
    ''' </summary>
    Private Sub SaveChanges()
        If mbDataChanged Then
            VerifyTotalCheckAmount()

            Dim idsToDelete(0) As Guid
            idsToDelete(0) = CType(OriginalRow.Item("transId"), Guid)

            ' Both names refer to the same one-element array that holds the original row's id.
            Dim idsToSave() As Guid = idsToDelete

            Dim row, newTransRow As DataRow

            ' Every working row, including the edited copy of the original, is added to the ledger
            ' table as a new row.
            For Each row In TransBO_.DataTable.Rows
                newTransRow = LedgerBO_.Transactions.DataTable.NewRow

                Main.CopyRowDataToNewRow(row, newTransRow)

                LedgerBO_.Transactions.DataTable.Rows.Add(newTransRow)
            Next

            LedgerBO_.Transactions.SaveToCache(idsToSave)

            mbDataChanged = False
        End If
    End Sub

    ''' <summary>
    ''' For example, an original of 1,234.50 and a total of 1,000.00 give a difference of 234.50,
    ''' which disables OK until the difference reaches zero.
    ''' </summary>
    Private Sub SetAmountCotrols()
        lblTotChkAmt.Text = Format(Math.Abs(GetTotalCheckAmount), "#,##0.00;(#,##0.00)")
        lblDiffAmt.Text = Format(CDbl(lblOrgAmt.Text) - CDbl(lblTotChkAmt.Text), "#,##0.00;(#,##0.00)")
        btnOK.Enabled = (CDbl(lblDiffAmt.Text) = 0)
    End Sub

    Private Sub grdTransactions__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransactions_.AfterRowActivate
        ' Keeps the grid's selection on the row that was just activated.
        grdTransactions_.ActiveRow.Selected = True
    End Sub

    ''' <summary>
    ''' Opens the current row for editing; the Finally block refreshes the amount labels even if
    ''' opening fails.
    ''' </summary>
    Private Sub grdTransactions__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdTransactions_.DoubleClickRow
        Try
            AddEditTransaction(MenuEdit)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            SetAmountCotrols()
        End Try
    End Sub

    ''' <summary>
    ''' Hides every column, then shows six of them in a fixed order. All visible cells are disabled,
    ''' so values change only through the detail form.
    ''' </summary>
    Private Sub grdTransactions__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTransactions_.InitializeLayout
        Dim column As Infragistics.Win.UltraWinGrid.UltraGridColumn

        With e.Layout.Bands(0).Columns

            For Each column In e.Layout.Bands(0).Columns
                column.Hidden = True
            Next

            With .Item("transDate")
                .Header.Caption = "Date"
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Date
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .Width = 90

                .Header.VisiblePosition = 1
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            End With

            With .Item("refNum")
                .Header.Caption = "Ref #"


                .Header.VisiblePosition = 2
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            End With

            With .Item("payee")
                .Header.Caption = "Payee"



                .Header.VisiblePosition = 3
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            End With

            With .Insert(4, colDebit)
                .Header.Caption = colDebit
                .DataType = GetType(Double)
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Double
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .Format = "#,##0.00;(#,##0.00)"




                .Header.VisiblePosition = 4
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled


            End With

            With .Item("memo")
                .Header.Caption = "Memo"

                .Header.VisiblePosition = 5
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            End With

            With .Item("wireFlag")
                .Header.Caption = "Wire"

                .Header.VisiblePosition = 6
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            End With

        End With
    End Sub

    Private Sub grdTransactions__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdTransactions_.InitializeRow

        With grdTransactions_.DisplayLayout.Bands(0)

            If e.Row.Band Is .Columns.Band Then


                ' Rows whose amount is DBNull keep an empty Payment cell; otherwise Val parses the
                ' amount and its absolute value is formatted.
                If e.Row.Cells("amount").Value IsNot DBNull.Value Then
                    e.Row.Cells(colDebit).Value = Format(Math.Abs(Val(e.Row.Cells("amount").Value)), "#,##0.00;(#,##0.00)")
                End If

            End If

        End With

    End Sub

    ''' <summary>
    ''' Remove asks for confirmation with No as the default, and the amount labels are refreshed
    ''' however the click ends.
    ''' </summary>
    Private Sub toolStripTrans_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStripTrans.ItemClicked
        Try
            Select Case e.ClickedItem.Name
                Case MenuAdd, MenuEdit
                    AddEditTransaction(e.ClickedItem.Name)
                Case MenuRemove
                    If MessageBox.Show("Are you sure you want to delete selected transaction?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Dim transID As Guid = CType(CType(TransBinderSource.Current, DataRowView).Row("transId"), Guid)
                        DeleteTransaction()
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            SetAmountCotrols()
        End Try
    End Sub


    ''' <summary>
    ''' The form closes only if SaveChanges does not throw. After a successful save the flag is
    ''' cleared, so FormClosing does not ask again.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    ''' <summary>
    ''' Raised by TransDetail after a save; it commits the working table with no ids and marks the
    ''' split as changed.
    ''' </summary>
    Private Sub frmTransDetail_OnSaveTransaction(ByVal TransactionToBeRemoved() As System.Guid) Handles frmTransDetail.OnSaveTransaction
        TransBO_.SaveToCache(Nothing)
        mbDataChanged = True
    End Sub

    ''' <summary>
    ''' Discards the pending edits the detail form made to the working table.
    ''' </summary>
    Private Sub frmTransDetail_OnCancelTransaction() Handles frmTransDetail.OnCancelTransaction
        TransBO_.CancelChanges()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any way of closing goes through the save prompt; if saving throws, the close is cancelled
    ''' and the message is shown.
    ''' </summary>
    Private Sub SplitCheck_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

End Class
