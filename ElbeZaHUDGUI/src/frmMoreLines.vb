' Shows the lines held by a BaseMore object in a grid and lets the user add, edit and remove them,
' then either save or discard the changes. Add and Edit open a frmMoreLineDetail dialog on a
' MoreLine copy of the row, and a confirmed result is written back through SaveToCache before the
' grid is rebound. mbDataChanged tracks unsaved edits: add, edit and delete set it, while Update,
' CancelChanges and the closing prompt clear it. Which columns show, the default Net value and the
' description length all depend on the concrete BaseMore subtype and on the purchase's file type.
Imports ElbeZa.HUD.GUI.Constants
Imports ElbeZa.HUD.GUI.Main

Public Class frmMoreLines

    Private Const MenuAdd As String = "New"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuRemove As String = "Remove"

    Private WithEvents toolStripTrans As System.Windows.Forms.ToolStrip
    Private WithEvents grdTransactions_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Dim ParentBO_ As BO.Purchase
    ''' <summary>
    ''' The set of lines being edited; its DataView feeds the grid, and Update or CancelChanges
    ''' decides the outcome of every edit made here.
    ''' </summary>
    Dim MoreBO_ As BO.BaseMore

    Private WithEvents RowsBinderSource As BindingSource
    ''' <summary>
    ''' Set by add, edit and delete; the closing prompt only asks about saving while this is True.
    ''' </summary>
    Dim mbDataChanged As Boolean
    Dim mbOkToClose As Boolean = False

#Region "Constructor/Init"

    Public Sub New(ByVal Parent As BO.Purchase, ByVal MoreBO As BO.BaseMore)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitToolStrip()
        ' The tool strip is created first and the grid second, so the grid is frontmost and its
        ' Fill docking takes the space left under the tool strip.
        InitMoreGrid()
        RowsBinderSource = New BindingSource
        ParentBO_ = Parent
        MoreBO_ = MoreBO

    End Sub

    Private Sub frmMoreLines_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on Load rather than in the constructor, after MoreBO_ has been assigned, so the
        ' view is loaded before the first bind.
        MoreBO_.LoadParentLastRow()
        RefreshGrid()
    End Sub
#End Region

#Region "More Type"

    Private ReadOnly Property ShowPayor() As Boolean
        Get
            ShowPayor = True
            ' Only grp1200More hides the Payee column and the payor field in the detail dialog;
            ' every other subtype shows them.
            If TypeOf (MoreBO_) Is BO.grp1200More Then ShowPayor = False

        End Get
    End Property

    Private ReadOnly Property ShowNet() As Boolean
        Get
            ShowNet = True
            ' Net is hidden only when both conditions hold: a grp1200More set on a refinance file.
            If TypeOf (MoreBO_) Is BO.grp1200More AndAlso ParentBO_.LoadedFileType = Constants.FileType.Refinance Then ShowNet = False


        End Get
    End Property
#End Region

#Region "Grid/Tool Strip"

    Private Sub InitMoreGrid()
        ' Removes any earlier grid before adding a new one, so repeated calls leave exactly one
        ' grid in the panel.
        If pnlTrans_.Controls.Contains(grdTransactions_) Then pnlTrans_.Controls.Remove(grdTransactions_)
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
        Dim myTSItem As ToolStripItem
        With toolStripTrans
            .BackColor = Color.LightBlue
            .BringToFront()


        End With
        myTSItem = toolStripTrans.Items.Add(MenuAdd, CType(My.Resources.LedgerResource.ResourceManager.GetObject("add"), Image))
        ' The Name is set to the same constant because RefreshGrid and the click handler look
        ' items up by Name.
        myTSItem.Name = MenuAdd

        myTSItem = toolStripTrans.Items.Add(MenuEdit, CType(My.Resources.LedgerResource.ResourceManager.GetObject("edit"), Image))
        myTSItem.Name = MenuEdit

        myTSItem = toolStripTrans.Items.Add(MenuRemove, CType(My.Resources.LedgerResource.ResourceManager.GetObject("Delete"), Image))
        myTSItem.Name = MenuRemove

    End Sub

    Private Sub RefreshGrid()
        RowsBinderSource.DataSource = MoreBO_.DataView
        grdTransactions_.DataSource = RowsBinderSource
        Dim mnOptCount As Integer = MoreBO_.DataView.Count

        With toolStripTrans
            ' With an empty view there is no row to act on, so Edit and Remove are disabled until
            ' at least one line exists.
            .Items(MenuEdit).Enabled = (mnOptCount > 0)
            .Items(MenuRemove).Enabled = (mnOptCount > 0)

        End With
    End Sub

    Private Sub AddEditRow(ByVal Key As String)
        Dim drData As DataRow = Nothing

        Dim MoreLineBO As BO.MoreLine = Nothing
        Dim MaxLength As Integer
        Dim LineForm As frmMoreLineDetail
        Dim NewItem As Boolean

        Select Case Key

            Case MenuAdd
                MoreLineBO = New BO.MoreLine
                SetDefaults(MoreLineBO)

            Case MenuEdit

                drData = GetCurrentRow()

                ' When Edit finds no current row, it falls back to creating a new line with
                ' defaults, just as Add does.
                If drData Is Nothing Then
                    MoreLineBO = New BO.MoreLine
                    SetDefaults(MoreLineBO)
                Else
                    MoreLineBO = New BO.MoreLine(drData.Item("LineID"))
                    With MoreLineBO
                        .Description = drData.Item("Description")
                        .Payor = drData.Item("Payor")
                        .Net = drData.Item("NetFlag")
                        .BorrowerAmt = drData.Item("AmountB")
                        .SellerAmt = drData.Item("AmountS")
                    End With

                End If
            Case Else

                Exit Sub
        End Select
        ' Passed to the dialog as True only for purchase files; any other file type passes False.
        NewItem = (ParentBO_.LoadedFileType = Constants.FileType.Purchase)
        LineForm = New frmMoreLineDetail(MoreLineBO, NewItem, ShowPayor, ShowNet)
        MaxLength = GetMaxLength()
        With LineForm
            .Init(MaxLength)
            .ShowDialog()

        End With

        ' Nothing is cached or marked changed unless the dialog reports that the caller needs a
        ' refresh. Rebinding in RefreshGrid moves the current position, so the edited or added
        ' line is found again by its RowID.
        If LineForm.CallerNeedRefresh Then
            mbDataChanged = True
            MoreBO_.SaveToCache(MoreLineBO)
            RefreshGrid()
            PositionGridRow("LineID", MoreLineBO.RowID)
        End If
    End Sub

    Private Sub SetDefaults(ByVal LineBO As BO.MoreLine)
        ' Only grp900More lines start with Net set; other subtypes keep whatever the MoreLine
        ' constructor gives.
        If TypeOf (MoreBO_) Is BO.grp900More Then LineBO.Net = True


    End Sub
    Private Function GetMaxLength() As Integer
        ' The checks run in order and a later match overrides an earlier one. For example, a
        ' grp1200More gets 53, and an unlisted subtype keeps 80.
        Dim Max As Integer = 80
        If TypeOf (MoreBO_) Is BO.grp800More Then Max = 63
        If TypeOf (MoreBO_) Is BO.grp900More Then Max = 63
        If TypeOf (MoreBO_) Is BO.grp1100More Then Max = 57
        If TypeOf (MoreBO_) Is BO.grp1200More Then Max = 53
        If TypeOf (MoreBO_) Is BO.grp1300More Then Max = 72
        GetMaxLength = Max
    End Function

    Private Sub PositionGridRow(ByVal DataColumnName As String, ByVal SearchVal As Object)
        Dim CurrPos As Integer = 0
        With RowsBinderSource
            CurrPos = .Find(DataColumnName, SearchVal)

            ' Find returns -1 when no row matches, and then the selection is left as it is. The
            ' same index is used for the grid's Rows collection.
            If CurrPos > -1 Then
                .Position = CurrPos
                grdTransactions_.Rows(CurrPos).Selected = True
            End If
        End With
    End Sub

    Private Function GetCurrentRecID() As Guid
        Dim currDRV As DataRowView
        Dim drRow As DataRow
        If Not RowsBinderSource.Current Is Nothing Then
            currDRV = CType(RowsBinderSource.Current, DataRowView)
            drRow = currDRV.Row()
            Return drRow.Item("LineID")
        End If
        ' With no current row this returns Guid.Empty, and that value is what DeleteTransaction
        ' passes to Delete.
        Return Guid.Empty
    End Function

    Private Function GetCurrentRow() As DataRow
        Dim currDRV As DataRowView
        Dim drRow As DataRow
        If Not RowsBinderSource.Current Is Nothing Then
            currDRV = CType(RowsBinderSource.Current, DataRowView)
            drRow = currDRV.Row()
            Return drRow
        End If
        Return Nothing
    End Function

    Private Sub DeleteTransaction()
        MoreBO_.Delete(GetCurrentRecID)
        mbDataChanged = True
        RefreshGrid()
    End Sub

    Private Sub AskForSaveCurrentChanges()
        If (mbDataChanged = True) Then
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, _
               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            Else
                MoreBO_.CancelChanges()
            End If
            mbDataChanged = False
        Else
            ' With no pending edits, any leftover changes on the business object are still
            ' discarded.
            MoreBO_.CancelChanges()
        End If
    End Sub

    Private Sub SaveChanges()
        If mbDataChanged = True Then
            MoreBO_.Update()
            mbDataChanged = False
        End If
    End Sub

#End Region

#Region "Grid Event Handler"

    Private Sub grdTransactions__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransactions_.AfterRowActivate
        'Handle event and select current row.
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

        With e.Layout.Bands(0).Columns
            Dim ucolCur As Infragistics.Win.UltraWinGrid.UltraGridColumn

            For i As Integer = 0 To .Count - 1
                'Hide all columns first
                ucolCur = .Item(i)
                ' Every column is hidden first, so only the columns configured below can appear,
                ' even if the view has other columns.
                ucolCur.Hidden = True
            Next

            'column changes
            With .Item("Description")
                .Header.Caption = "Description"
                .Width = 90
                .Header.VisiblePosition = 1
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With
            With .Item("Payor")
                .Header.Caption = "Payee"
                .Header.VisiblePosition = 2
                .Hidden = Not ShowPayor
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With
            With .Item("NetFlag")
                .Header.Caption = "Net"
                .Header.VisiblePosition = 3
                .Hidden = Not ShowNet
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With

            With .Item("AmountB")
                .Header.Caption = "Borrower"
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DoubleNonNegative
                ' Negative amounts show in parentheses, for example -1234.5 shows as (1,234.50).
                .Format = "#,##0.00;(#,##0.00)"
                .Header.VisiblePosition = 4
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With
            With .Item("AmountS")
                .Header.Caption = "Seller"
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DoubleNonNegative
                .Format = "#,##0.00;(#,##0.00)"
                .Header.VisiblePosition = 5
                ' The Seller column is shown only for purchase files.
                .Hidden = Not (ParentBO_.LoadedFileType = Constants.FileType.Purchase)
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With

        End With

    End Sub

#End Region

#Region "Tool Strip Event Handler"

    Private Sub toolStripTrans_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStripTrans.ItemClicked
        Try
            Select Case e.ClickedItem.Name
                Case MenuAdd, MenuEdit
                    AddEditRow(e.ClickedItem.Name)
                Case MenuRemove
                    If MessageBox.Show("Are you sure you want to delete selected transaction?", "Delete", MessageBoxButtons.YesNo, _
                      MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Dim RowID As Guid = CType(RowsBinderSource.Current, DataRowView).Row.Item("LineID")
                        DeleteTransaction()
                    End If
                Case Else
                    Exit Sub
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Button Click Handler"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Save runs before Close. Because SaveChanges clears the flag, the closing handler
            ' then takes its no-changes branch and calls CancelChanges without asking.
            SaveChanges()
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            MoreBO_.CancelChanges()
            ' The flag is cleared before Close so the closing handler doesn't ask to save changes
            ' that were just discarded.
            mbDataChanged = False
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Form Closing"
    Private Sub frmMoreLines_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' If saving or discarding throws, the close is cancelled so the form stays open with
            ' its data and the message is shown.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
#End Region

End Class
