' Shows the lines held by an RTBorrSellMoreBase object in an UltraGrid, and lets the user add,
' edit and remove them from a toolstrip or by double-clicking a row. The constructor builds the
' toolstrip and grid inside pnlTrans_, and Load binds the grid to the object's DataView through a
' BindingSource. Add and edit open a detail dialog on a TRMoreBorrSellLine; when the dialog
' reports a change, the line is cached in the object, the grid is rebound and the line is
' reselected. mbDataChanged tracks unsaved work: OK calls Update, and closing asks whether to save
' or discard.
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.HUD.BO

Public Class frmRTMoreBuySellLines

#Region "Constants"
    ''' <summary>
    ''' Each toolstrip item uses one of these strings as both its text and its Name, so RefreshGrid
    ''' and the click handler find and dispatch items by them.
    ''' </summary>
    Const MenuAdd As String = "New"
    Const MenuEdit As String = "Edit"
    Const MenuRemove As String = "Remove"
#End Region

#Region "Fields"

    Private WithEvents toolStripTrans As ToolStrip

    Private WithEvents grdTransactions_ As UltraGrid

    ''' <summary>
    ''' Holds the business object passed in; it supplies the DataView and receives SaveToCache,
    ''' Delete, Update and CancelChanges.
    ''' </summary>
    Private BorrSellMoreBO_ As RTBorrSellMoreBase

    Private WithEvents RowsBinderSource As BindingSource

    ''' <summary>
    ''' Set after every add, edit or delete; only SaveChanges and AskForSaveCurrentChanges clear it.
    ''' </summary>
    Private mbDataChanged As Boolean

#End Region

#Region "Constructors"
    Sub New(ByVal MoreBO As RTBorrSellMoreBase)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitToolStrip()
        ' The toolstrip is added first, so the grid brought to front afterwards fills the space
        ' the toolstrip leaves.
        InitMoreGrid()

        ' Gets its data only in RefreshGrid on Load, after BorrSellMoreBO_ has been set.
        RowsBinderSource = New BindingSource

        BorrSellMoreBO_ = MoreBO

    End Sub
#End Region

#Region "Methods"
    Private Sub frmRTMoreBuySellLines_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshGrid()
    End Sub

    Private Sub InitMoreGrid()
        ' Removes an earlier grid so a repeated call does not stack two grids in the panel.
        If Me.pnlTrans_.Controls.Contains(grdTransactions_) Then Me.pnlTrans_.Controls.Remove(grdTransactions_)
        grdTransactions_ = New UltraGrid
        Main.InitGrid(grdTransactions_)

        Me.pnlTrans_.Controls.Add(grdTransactions_)
        With grdTransactions_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitToolStrip()
        Dim oMenuItem As ToolStripItem
        Me.toolStripTrans = New ToolStrip
        Me.pnlTrans_.Controls.Add(toolStripTrans)
        With Me.toolStripTrans
            .BackColor = Color.LightBlue
            .BringToFront()
        End With

        oMenuItem = toolStripTrans.Items.Add(MenuAdd, CType(My.Resources.Main.ResourceManager.GetObject("add"), Image))
        oMenuItem.Name = MenuAdd
        oMenuItem = toolStripTrans.Items.Add(MenuEdit, CType(My.Resources.Main.ResourceManager.GetObject("edit"), Image))
        oMenuItem.Name = MenuEdit
        oMenuItem = toolStripTrans.Items.Add(MenuRemove, CType(My.Resources.Main.ResourceManager.GetObject("Delete"), Image))
        oMenuItem.Name = MenuRemove
    End Sub

    Private Sub RefreshGrid()
        Dim lnSelectedRows As Integer
        Me.RowsBinderSource.DataSource = BorrSellMoreBO_.DataView
        Me.grdTransactions_.DataSource = RowsBinderSource
        ' This counts every row in the view, not the selected ones: with 0 rows, Edit and Remove
        ' are disabled and only New stays usable.
        lnSelectedRows = BorrSellMoreBO_.DataView.Count
        With toolStripTrans
            .Items(MenuEdit).Enabled = lnSelectedRows > 0
            .Items(MenuRemove).Enabled = lnSelectedRows > 0
        End With
    End Sub

    ''' <summary>
    ''' Key chooses the mode: MenuAdd starts a blank record, and MenuEdit copies LineID, FName and
    ''' LName from the current row. MenuEdit with no current row falls back to a blank record, and
    ''' any other key returns without opening the dialog.
    ''' </summary>
    Private Sub AddEditRow(ByVal Key As String)
        Dim loForm As frmRTMoreBorroSellLineDetail
        Dim loCurrentRec As TRMoreBorrSellLine = Nothing
        Dim loCurrentRow As DataRow = Nothing

        Select Case Key
            Case MenuAdd
                loCurrentRec = New TRMoreBorrSellLine

            Case MenuEdit
                loCurrentRow = Me.GetCurrentRow
                If loCurrentRow Is Nothing Then
                    loCurrentRec = New TRMoreBorrSellLine

                Else
                    loCurrentRec = New TRMoreBorrSellLine(CType(loCurrentRow("LineID"), Guid))

                    With loCurrentRec
                        Try
                            ' LoadingData is true only while values are copied, and Finally resets
                            ' it even if a column read throws; the exception then reaches the
                            ' caller, which shows its message.
                            .LoadingData = True

                            .FName = loCurrentRow("FName")
                            .LName = loCurrentRow("LName")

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

        loForm = New frmRTMoreBorroSellLineDetail(loCurrentRec)
        Using loForm
        With loForm
            .ShowDialog()
            ' The record is cached, flagged and redisplayed only when the dialog reports a change;
            ' otherwise nothing is touched.
            If .CallerNeedRefresh Then
                Me.mbDataChanged = True

                BorrSellMoreBO_.SaveToCache(loCurrentRec)

                Me.RefreshGrid()
                ' Matches the record's RowID against the LineID column to reselect the line just
                ' saved.
                PositionGridRow("LineID", loCurrentRec.RowID)
            End If
        End With
        End Using
    End Sub

    Private Sub PositionGridRow(ByVal DataColumnName As String, ByVal SearchVal As Object)
        Dim lnPos As Integer = 0
        With Me.RowsBinderSource
            lnPos = .Find(DataColumnName, SearchVal)
            ' Find returns -1 when no row matches, and then the position and selection stay as
            ' they were. A match sets both the binding position and the grid row at that same
            ' index.
            If lnPos > -1 Then
                .Position = lnPos
                grdTransactions_.Rows(lnPos).Selected = True
            End If
        End With
    End Sub

    Private Function GetCurrentRecID() As Guid
        If RowsBinderSource.Current IsNot Nothing Then
            Dim loRow As DataRow
            loRow = CType(RowsBinderSource.Current, DataRowView).Row
            Return loRow("LineID")
        End If
        ' Callers get Guid.Empty when there is no current row; DeleteTransaction passes that value
        ' to Delete.
        Return Guid.Empty
    End Function

    Private Function GetCurrentRow() As DataRow
        If RowsBinderSource.Current IsNot Nothing Then
            Return CType(RowsBinderSource.Current, DataRowView).Row
        Else
            Return Nothing
        End If
    End Function

    Private Sub DeleteTransaction()
        ' The removal goes only to the business object; it is written out later by Update in
        ' SaveChanges.
        BorrSellMoreBO_.Delete(GetCurrentRecID)
        mbDataChanged = True
        RefreshGrid()
    End Sub

    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged Then
            ' The default button is No, which calls CancelChanges. Either answer clears the flag,
            ' so the question is not asked again for the same changes.
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            Else
                BorrSellMoreBO_.CancelChanges()

            End If
            mbDataChanged = False

        End If

    End Sub

    Private Sub SaveChanges()
        ' Update runs only when there are unsaved changes, so OK with no edits makes no call.
        If mbDataChanged Then
            BorrSellMoreBO_.Update()
            mbDataChanged = False
        End If
    End Sub
#End Region

#Region "Grid Events"
    Private Sub grdTransactions__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransactions_.AfterRowActivate
        grdTransactions_.ActiveRow.Selected = True
    End Sub

    Private Sub grdTransactions__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdTransactions_.DoubleClickRow
        Try
            AddEditRow(MenuEdit)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

        End Try
    End Sub

    Private Sub grdTransactions__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTransactions_.InitializeLayout
        Dim loColumns As ColumnsCollection = e.Layout.Bands(0).Columns
        Dim loColumn As UltraGridColumn

        ' Every column is hidden, and then only FName and LName are shown, at positions 1 and 2.
        ' Both are read-only, so lines change only through the detail dialog.
        For Each loColumn In loColumns
            loColumn.Hidden = True
        Next

        With loColumns("FName")
            .Header.Caption = "First Name"
            .Width = 90
            .Header.VisiblePosition = 1
            .Hidden = False
            .CellActivation = Activation.NoEdit
        End With

        With loColumns("LName")
            .Header.Caption = "Last Name"
            .Header.VisiblePosition = 2
            .Hidden = False
            .CellActivation = Activation.NoEdit
        End With


    End Sub

    Private Sub toolStripTrans_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStripTrans.ItemClicked
        Try
            Dim key As String = e.ClickedItem.Name
            Select Case key
                Case MenuAdd, MenuEdit
                    AddEditRow(e.ClickedItem.Name)

                Case MenuRemove
                    ' Deletion applies to the BindingSource's current row, after a confirmation
                    ' whose default is No.
                    If MessageBox.Show("Are you sure you want to delete selected record?", "Delete", MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Dim txId As Guid = CType(CType(RowsBinderSource.Current, DataRowView).Row("LineID"), Guid)
                        DeleteTransaction()
                    End If

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

#End Region

#Region "Form Events"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' If Update throws, the message is shown and the form stays open with the flag still
            ' set. On success the flag is already cleared, so closing does not prompt.
            SaveChanges()
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmRTBuySellMoreLines_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Cancel or the title-bar close prompts only when changes are pending; if saving or
            ' discarding throws, the close is cancelled and the message shown.
            AskForSaveCurrentChanges()

        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

        End Try
    End Sub
#End Region


End Class
