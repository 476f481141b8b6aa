' Runs a modal dialog that splits one ledger transaction into several rows whose amounts must add
' up to the original. Init finds the original row by id, copies it into a separate Transactions
' working table, fills the amount labels, binds the grid and shows the dialog. Toolbar clicks and
' grid double-clicks open a TransDetail form on that working table, and its save and cancel events
' commit or roll back the cache and set the changed flag. After each action SetAmountCotrols
' recomputes the totals. SaveChanges, reached from OK or the closing prompt, copies every working
' row into the ledger's table and passes the original's id to Update to be removed.
Imports ElbeZa.Ledger.BO
Imports Infragistics.Win.UltraWinGrid

Public Class SplitCheck
    ''' <summary>
    ''' Name and caption of an unbound grid column inserted at layout time; InitializeRow fills it
    ''' with the row's absolute amount.
    ''' </summary>
    Const colDebit As String = "Payment"
    ''' <summary>
    ''' Toolbar items are matched by Name, not display text; the add item shows "Add Transaction"
    ''' but is keyed by this constant.
    ''' </summary>
    Const MenuAdd As String = "New"
    Const MenuEdit As String = "Edit"
    Const MenuRemove As String = "Remove"

    Private WithEvents toolStripTrans As ToolStrip
    Private WithEvents grdTransactions_ As UltraGrid
    ''' <summary>
    ''' Declared WithEvents so the detail form's save and cancel events reach this form;
    ''' AddEditTransaction creates a new instance each time.
    ''' </summary>
    Private WithEvents frmTransDetail As TransDetail

    Private LedgerBO_ As ElbeZa.Ledger.BO.Ledger
    Private TransBO_ As Transactions
    Private WithEvents TransBinderSource As BindingSource
    ''' <summary>
    ''' Row in the ledger's own table being split; stays Nothing if the id is not found, leaving the
    ''' working table empty and the original amount at 0.
    ''' </summary>
    Private OriginalRow As DataRow
    ''' <summary>
    ''' Set when a detail save or a delete is cached; SaveChanges and the closing prompt both check
    ''' it and clear it.
    ''' </summary>
    Private mbDataChanged As Boolean



    ''' <summary>
    ''' The toolstrip is added first and the grid later brought to front, so the grid's Fill docking
    ''' takes the space left below the toolstrip.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        InitToolStrip()

        InitTransactionsGrid()


        ' The binding source has no data until Init assigns the working table.
        Me.TransBinderSource = New BindingSource()


    End Sub
    ''' <summary>
    ''' Must be called after construction; it blocks until the dialog closes because it ends with
    ''' ShowDialog.
    ''' </summary>
    Public Sub Init(ByVal Ledger As ElbeZa.Ledger.BO.Ledger, ByVal SplitTransID As Guid)

        LedgerBO_ = Ledger

        ' Locate the transaction that needs to be split
        OriginalRow = LedgerBO_.Transactions.DataTable.Rows.Find(SplitTransID)

        ' Create a new datatable fro storing user input 
        TransBO_ = New Transactions(LedgerBO_)

        ' Copy data from seleted transaction into first row of the temporary table.
        CopyRowDataToNewRow()

        ' Initialize check amount info
        lblOrgAmt.Text = Format(If(OriginalRow Is Nothing, 0.0, Math.Abs(CDbl(OriginalRow("amount").ToString))), "#,##0.00;(#,##0.00)")
        ' The working table holds only the copy of the original at this point, so the total equals
        ' the original and the difference is zero.
        lblTotChkAmt.Text = lblOrgAmt.Text
        lblDiffAmt.Text = Format(0, "#,##0.00;(#,##0.00)")

        ' Set datasource
        TransBinderSource.DataSource = TransBO_.DataTable

        ' Initialize grid
        grdTransactions_.DataSource = TransBinderSource

        Me.ShowDialog()
    End Sub
    Private Sub CopyRowDataToNewRow()
        If OriginalRow Is Nothing Then Return

        Dim oNewRow As DataRow = TransBO_.DataTable.NewRow

        Main.CopyRowDataToNewRow(OriginalRow, oNewRow)

        TransBO_.DataTable.Rows.Add(oNewRow)

        ' Set the state of the newly added row
        TransBO_.DataTable.AcceptChanges()

    End Sub
    Private Sub InitTransactionsGrid()
        ' Removing an existing grid lets this run again without leaving a second grid in the
        ' panel.
        If pnlTrans_.Controls.Contains(grdTransactions_) Then
            pnlTrans_.Controls.Remove(grdTransactions_)
        End If

        grdTransactions_ = New UltraGrid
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
    ''' Add opens the detail form with Guid.Empty, Edit with the current row's id; any other key
    ''' does nothing.
    ''' </summary>
    Private Sub AddEditTransaction(ByVal Key As String)
        Dim oTransID As Guid = Guid.Empty

        Select Case Key
            Case MenuAdd
            Case MenuEdit
                oTransID = GetCurrentRecID()
            Case Else
                Exit Sub
        End Select

        If frmTransDetail IsNot Nothing Then
            frmTransDetail.Dispose()
            frmTransDetail = Nothing
        End If

        frmTransDetail = New TransDetail
        frmTransDetail.Init(TransBO_, oTransID, TransDetail.EditType.Split)
    End Sub
    ''' <summary>
    ''' Throws so that SaveChanges stops before touching the ledger. Example: original -500.00 shows
    ''' as 500.00; split rows of -300 and -200 sum to -500, whose absolute value matches.
    ''' </summary>
    Private Sub VerifyTotalCheckAmount()
        Dim OrigAmt As Double = GetTotalCheckAmount()

        If Not Math.Abs(OrigAmt).Equals(CDbl(lblOrgAmt.Text)) Then
            Throw New Exception("Total checks amount does not match the original check amount.")
        End If

    End Sub
    ''' <summary>
    ''' Each step formats the running sum to "0.00" and parses it back, rounding to cents as it
    ''' goes; null amounts are skipped and an empty table returns 0.
    ''' </summary>
    Private Function GetTotalCheckAmount() As Double
        Dim Amt As Double = 0

        For Each oRow As DataRow In TransBO_.DataTable.Rows
            If Not oRow.IsNull("amount") Then
                Amt = CDbl(Format(Amt + CDbl(oRow("amount")), "0.00"))
            End If
        Next

        Return Amt
    End Function
    Private Function GetCurrentRecID() As Guid

        If Not TransBinderSource.Current Is Nothing Then
            Dim row As DataRow = CType(TransBinderSource.Current, DataRowView).Row
            Dim id As Object = row("transId")

            ' Returning Nothing from a Guid function yields Guid.Empty.
            If id Is Nothing Then Return Nothing
            Return CType(id, Guid)
        Else
            Return Guid.Empty
        End If

    End Function
    ''' <summary>
    ''' The current row's id is passed to SaveToCache as the row to remove.
    ''' </summary>
    Private Sub DeleteTransaction()
        Dim arrTransToBeRemoved As Guid() = New Guid() {GetCurrentRecID()}
        TransBO_.SaveToCache(arrTransToBeRemoved)
        mbDataChanged = True
    End Sub
    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged Then
            ' No is the default button; the flag is cleared whichever answer is given, unless
            ' SaveChanges throws, in which case the exception reaches FormClosing.
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            End If

            mbDataChanged = False
        End If
    End Sub
    Private Sub SaveChanges()
        If Not mbDataChanged Then Exit Sub

        Dim OldRow As DataRow
        Dim arrTransToBeRemoved As Guid()

        ' Verify totoal amount is equal to original check amount
        VerifyTotalCheckAmount()

        ' Store the id of the original transaction so 
        ' that it can be removed
        arrTransToBeRemoved = New Guid() {CType(OriginalRow("transId"), Guid)}


        ' Add the new transactions
        For Each NewRow As DataRow In TransBO_.DataTable.Rows
            OldRow = LedgerBO_.Transactions.DataTable.NewRow
            Main.CopyRowDataToNewRow(NewRow, OldRow)
            LedgerBO_.Transactions.DataTable.Rows.Add(OldRow)
        Next

        ' Save all changes to database and remove the original transaction
        ' that are in arrTransToBeRemove array
        LedgerBO_.Transactions.Update(arrTransToBeRemoved)

        ' All changes are saved
        mbDataChanged = False
    End Sub
    ''' <summary>
    ''' Example: original 500.00 with rows of 300 and 150 gives a total of 450.00 and a difference
    ''' of 50.00, so OK stays disabled; the difference is computed from the rounded label text.
    ''' </summary>
    Private Sub SetAmountCotrols()
        lblTotChkAmt.Text = Format(Math.Abs(GetTotalCheckAmount), "#,##0.00;(#,##0.00)")
        lblDiffAmt.Text = Format(CDbl(lblOrgAmt.Text) - CDbl(lblTotChkAmt.Text), "#,##0.00;(#,##0.00)")

        ' OK button only enables iff difference=0
        btnOK.Enabled = (CDbl(lblDiffAmt.Text) = 0)
    End Sub
#Region " Events "
    Private Sub grdTransactions__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransactions_.AfterRowActivate
        ' Selecting the active row keeps the highlighted row in step with the binding source's
        ' current row used by Edit and Remove.
        grdTransactions_.ActiveRow.Selected = True
    End Sub
    Private Sub grdTransactions__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdTransactions_.DoubleClickRow
        Try
            Me.AddEditTransaction(SplitCheck.MenuEdit)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            ' Labels are refreshed even when opening the detail form fails.
            SetAmountCotrols()
        End Try

    End Sub
    ''' <summary>
    ''' All columns are hidden, then six are shown in a fixed order and made read-only; each named
    ''' column must exist in the table, or Item fails.
    ''' </summary>
    Private Sub grdTransactions__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTransactions_.InitializeLayout
        Dim c As UltraGridColumn
        Dim columns As ColumnsCollection = e.Layout.Bands(0).Columns

        For Each c In columns
            c.Hidden = True
        Next

        Dim col As UltraGridColumn

        col = columns.Item("transDate") : With col
            .Header.Caption = "Date"
            .Style = ColumnStyle.Date
            .SortIndicator = SortIndicator.Ascending
            .Width = 90
            .Header.VisiblePosition = 1
            .Hidden = False
            .CellActivation = Activation.NoEdit
        End With

        col = columns.Item("refNum") : With col
            .Header.Caption = "Ref #"
            .Header.VisiblePosition = 2
            .Hidden = False
            .CellActivation = Activation.NoEdit
        End With

        col = columns.Item("payee") : With col
            .Header.Caption = "Payee"
            .Header.VisiblePosition = 3
            .Hidden = False
            .CellActivation = Activation.NoEdit
        End With


        col = columns.Insert(4, colDebit) : With col
            .Header.Caption = colDebit
            .DataType = GetType(Double)
            .Style = ColumnStyle.Double
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 4
            .Hidden = False
            .CellActivation = Activation.NoEdit
        End With

        col = columns.Item("memo") : With col
            .Header.Caption = "Memo"
            .Header.VisiblePosition = 5
            .Hidden = False
            .CellActivation = Activation.NoEdit
        End With

        col = columns.Item("wireFlag") : With col
            .Header.Caption = "Wire"
            .Header.VisiblePosition = 6
            .Hidden = False
            .CellActivation = Activation.NoEdit
        End With

    End Sub
    Private Sub grdTransactions__InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdTransactions_.InitializeRow
        Dim bandCredits As UltraGridBand = grdTransactions_.DisplayLayout.Bands(0)

        ' Initialize debits
        If e.Row.Band Is bandCredits Then
            If Not e.Row.Cells("amount").Value Is DBNull.Value Then
                ' Example: an amount of -120.5 shows 120.50 in the payment column; a null amount
                ' leaves the cell unset.
                e.Row.Cells(SplitCheck.colDebit).Value = Format(Math.Abs(Val(e.Row.Cells("amount").Value)), "#,##0.00;(#,##0.00)")
            End If
        End If
    End Sub
    Private Sub toolStripTrans_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStripTrans.ItemClicked
        Dim OldID As Guid

        Try
            Select Case e.ClickedItem.Name

                Case SplitCheck.MenuAdd, SplitCheck.MenuEdit
                    Me.AddEditTransaction(e.ClickedItem.Name)

                Case SplitCheck.MenuRemove

                    If MessageBox.Show("Are you sure you want to delete selected transaction?", "Delete", _
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                       MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                        ' Casting the binding source's current item fails when no row is current,
                        ' and the Catch below shows that message.
                        OldID = CType(CType(TransBinderSource.Current, System.Data.DataRowView).Row("transId"), Guid)

                        ' Delete record from table
                        Me.DeleteTransaction()

                    End If

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            SetAmountCotrols()
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' On a total mismatch SaveChanges throws, so the message is shown and the dialog stays
            ' open; after a successful save the flag is clear and closing does not prompt.
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub frmTransDetail_OnSaveTransaction(ByVal TransactionToBeRemoved() As System.Guid) Handles frmTransDetail.OnSaveTransaction
        ' Passing Nothing commits the detail form's edits to the cache without removing any row.
        TransBO_.SaveToCache(Nothing)
        mbDataChanged = True
    End Sub
    Private Sub frmTransDetail_OnCancelTransaction() Handles frmTransDetail.OnCancelTransaction
        TransBO_.CancelChanges()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing still runs FormClosing, which offers to save any cached changes.
        Me.Close()
    End Sub
    Private Sub SplitCheck_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            AskForSaveCurrentChanges()

        Catch ex As Exception
            ' A failed save, such as a total mismatch, keeps the dialog open.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
#End Region

End Class
