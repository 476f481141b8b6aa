' Shows the description/amount lines of a DescAmountMoreBase in a grid and lets the user add, edit
' and remove them through a toolstrip or a double-click. The constructor builds the toolstrip and
' grid, and Load binds MoreBO_.DataView to the grid through a BindingSource. Adds and edits go
' through frmMoreDescAmtLineDetail, and accepted lines are handed to MoreBO_.SaveToCache before
' the grid is rebound. The mbDataChanged flag records cached edits: OK commits them with Update,
' Cancel discards them with CancelChanges, and closing the form any other way asks the user which
' to do.
Imports ElbeZa.HUD.BO

Public Class frmMoreDescAmtLines
#Region " --- Variables --- "

    ''' <summary>
    ''' Each constant is both the caption and the Name of a toolstrip item, and RefreshGrid and
    ''' ItemClicked look items up by it, so renaming one changes both.
    ''' </summary>
    Const MenuAdd As String = "New"
    Const MenuEdit As String = "Edit"
    Const MenuRemove As String = "Remove"
    Private WithEvents toolStripTrans As System.Windows.Forms.ToolStrip
    Private WithEvents grdTransactions_ As Infragistics.Win.UltraWinGrid.UltraGrid

    Private ParentBO_ As Purchase
    Private MoreBO_ As DescAmountMoreBase
    Private WithEvents RowsBinderSource As BindingSource

    ''' <summary>
    ''' Set after each cached add, edit or delete, and cleared once the changes are saved or
    ''' discarded.
    ''' </summary>
    Private mbDataChanged As Boolean
    Private mbOkToClose As Boolean = False
#End Region

#Region " --- Constructors --- "
    Public Sub New(ByVal Parent As Purchase, ByVal MoreBO As DescAmountMoreBase)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        InitToolStrip()
        InitMoreGrid()

        ' Stays unbound until Load calls RefreshGrid.
        RowsBinderSource = New BindingSource

        ParentBO_ = Parent
        MoreBO_ = MoreBO

    End Sub
#End Region

#Region " --- Window Events --- "
    Private Sub frmMoreDescAmtLines_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                    Handles Me.FormClosing
        Try
            ' If saving throws here, the close is cancelled so the user stays on the form with the
            ' edits still pending.
            AskForSaveCurrentChanges()

        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub frmMoreDescAmtLines_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                    Handles MyBase.Load
        ' Runs before RefreshGrid binds MoreBO_.DataView.
        MoreBO_.LoadParentLastRow()
        RefreshGrid()
    End Sub

#End Region

#Region " --- Methods --- "

    ''' <summary>
    ''' False only for grp500More; it decides both whether the grid shows the Net column and what
    ''' the detail dialog receives.
    ''' </summary>
    Private ReadOnly Property ShowNet() As Boolean
        Get
            ShowNet = True
            If TypeOf MoreBO_ Is grp500More Then
                ShowNet = False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Initialize MoreGrid
    ''' </summary>
    Private Sub InitMoreGrid()
        ' Removes any earlier grid so that repeated calls do not stack grids in the panel.
        If pnlTrans_.Controls.Contains(grdTransactions_) Then pnlTrans_.Controls.Remove(grdTransactions_)
        grdTransactions_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        Main.InitGrid(grdTransactions_)
        pnlTrans_.Controls.Add(grdTransactions_)
        With grdTransactions_
            .Dock = DockStyle.Fill
            ' The toolstrip is added first and the grid is brought to the front after it, so the
            ' Fill-docked grid takes only the space left by the toolstrip.
            .BringToFront()
        End With
    End Sub

#Region " Toolstrip "
    Private Sub InitToolStrip()
        toolStripTrans = New System.Windows.Forms.ToolStrip
        pnlTrans_.Controls.Add(toolStripTrans)

        Dim toolStripItem As System.Windows.Forms.ToolStripItem
        With toolStripTrans
            .BackColor = Color.LightBlue
            .BringToFront()
        End With

        toolStripItem = toolStripTrans.Items.Add(MenuAdd, CType(My.Resources.LedgerResource.ResourceManager.GetObject("add"), System.Drawing.Image))
        toolStripItem.Name = MenuAdd

        toolStripItem = toolStripTrans.Items.Add(MenuEdit, CType(My.Resources.LedgerResource.ResourceManager.GetObject("edit"), System.Drawing.Image))
        toolStripItem.Name = MenuEdit

        toolStripItem = toolStripTrans.Items.Add(MenuRemove, CType(My.Resources.LedgerResource.ResourceManager.GetObject("Delete"), System.Drawing.Image))
        toolStripItem.Name = MenuRemove
    End Sub

#End Region

#Region " RefreshGrid "
    ''' <summary>
    ''' Refresh Grid
    ''' </summary>
    Private Sub RefreshGrid()
        ' Reassigning the data source rebinds the grid. With 0 rows, Edit and Remove are disabled
        ' and only New stays usable.
        RowsBinderSource.DataSource = MoreBO_.DataView
        grdTransactions_.DataSource = RowsBinderSource
        Dim RowsCount As Integer = MoreBO_.DataView.Count
        With toolStripTrans
            .Items(MenuEdit).Enabled = (RowsCount > 0)
            .Items(MenuRemove).Enabled = (RowsCount > 0)
        End With
    End Sub

#End Region

#Region " AddEditRow "
    ''' <summary>
    ''' Add/Edit Row
    ''' </summary>
    Private Sub AddEditRow(ByVal Key As String)
        Dim CurrentRow As DataRow = Nothing
        Dim LineBO As MoreDescAmtLine = Nothing
        Dim MaxLength As Integer
        Dim NetFlag As Boolean

        ' Edit with no current row falls back to a new line, the same as Add; any other key leaves
        ' without showing the dialog.
        Select Case Key
            Case MenuAdd
                LineBO = New MoreDescAmtLine
                SetDefaults(LineBO)
            Case MenuEdit
                CurrentRow = GetCurrentRow()

                If CurrentRow Is Nothing Then
                    LineBO = New MoreDescAmtLine
                    SetDefaults(LineBO)
                Else
                    ' Keeps the row's LineID and copies three columns into the line, using the
                    ' same column names that the grid layout uses.
                    LineBO = New MoreDescAmtLine(CType(CurrentRow("LineID"), Guid))

                    With LineBO
                        .Description = CType(CurrentRow("Description"), String)
                        .Net = CType(CurrentRow("NetFlag"), Boolean)
                        .Amount = CType(CurrentRow("amount"), Double)
                    End With
                End If
            Case Else
                Exit Sub
        End Select

        NetFlag = (ParentBO_.LoadedFileType = ElbeZa.HUD.Constants.FileType.REO)
        Dim fDetail As New frmMoreDescAmtLineDetail(LineBO, ShowNet)
        ' 80 characters by default, 34 for grp200More; the value reaches the dialog through Init
        ' before it is shown.
        MaxLength = GetMaxLength()

        With fDetail
            .Init(MaxLength)
            .ShowDialog()
            ' A dialog closed without requesting a refresh leaves the cache and mbDataChanged
            ' untouched.
            If .CallerNeedRefresh Then
                mbDataChanged = True
                MoreBO_.SaveToCache(LineBO)
                RefreshGrid()
                ' Reselects the saved line by matching its RowID against the LineID column.
                PositionGridRow("LineID", LineBO.RowID)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Set Default
    ''' </summary>
    Private Sub SetDefaults(ByVal LineBO As MoreDescAmtLine)
    End Sub

    Private Function GetMaxLength() As Integer
        GetMaxLength = 80
        ' For example, a grp200More gives 34 and a grp500More keeps 80.
        If TypeOf MoreBO_ Is grp200More Then GetMaxLength = 34
    End Function
#End Region

    ''' <summary>
    ''' Position Grid Row
    ''' </summary>
    Private Sub PositionGridRow(ByVal DataColumnName As String, ByVal SearchVal As Object)
        Dim idx As Integer = 0
        With RowsBinderSource
            ' Find returns -1 when no row matches, and then the position and selection are left
            ' unchanged; otherwise the grid row at the same index is selected.
            idx = .Find(DataColumnName, SearchVal)
            If idx > -1 Then
                .Position = idx
                grdTransactions_.Rows(idx).Selected = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Get Current Record ID - of more row
    ''' </summary>
    Private Function GetCurrentRecID() As Guid
        ' Guid.Empty stands for "no current row", which is also the value DeleteTransaction passes
        ' on in that case.
        If RowsBinderSource.Current Is Nothing Then
            GetCurrentRecID = Guid.Empty
        Else
            With CType(RowsBinderSource.Current, System.Data.DataRowView).Row
                GetCurrentRecID = CType(.Item("LineID"), Guid)
            End With
        End If
    End Function

    ''' <summary>
    ''' Get Current Row - of More
    ''' </summary>
    Private Function GetCurrentRow() As System.Data.DataRow
        ' Nothing here makes AddEditRow treat an edit as a new line.
        If RowsBinderSource.Current Is Nothing Then
            GetCurrentRow = Nothing
        Else
            GetCurrentRow = CType(RowsBinderSource.Current, System.Data.DataRowView).Row
        End If
    End Function

    ''' <summary>
    ''' Delete Transaction
    ''' </summary>
    Private Sub DeleteTransaction()
        ' The rebind afterwards disables Edit and Remove if the last row was removed.
        MoreBO_.Delete(GetCurrentRecID)
        mbDataChanged = True
        RefreshGrid()

    End Sub

    ''' <summary>
    ''' Ask For Save Current Changes
    ''' </summary>
    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged Then
            ' No is the default button, so pressing Enter discards the changes.
            If MessageBox.Show("Do you want to save changes before closing?", _
                        "Save Changes", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                        MessageBoxDefaultButton.Button2 _
                        ) = Windows.Forms.DialogResult.Yes _
                        Then
                SaveChanges()
            Else
                '-- Reject Changes
                MoreBO_.CancelChanges()
            End If
            ' Cleared on both answers, so the question is asked only once.
            mbDataChanged = False
        Else
            '-- Reject Changes
            MoreBO_.CancelChanges()
        End If
    End Sub

    ''' <summary>
    ''' Save the changes
    ''' </summary>
    Private Sub SaveChanges()
        ' OK with no edits skips Update; the close that follows then only calls CancelChanges.
        If mbDataChanged Then
            MoreBO_.Update()
            mbDataChanged = False
        End If
    End Sub
#End Region

#Region " Grid Event handlers "
    Private Sub grdTransactions__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) _
                                Handles grdTransactions_.AfterRowActivate
        ' Keeps the selection in step with the active row.
        grdTransactions_.ActiveRow.Selected = True
    End Sub

    Private Sub grdTransactions__DoubleClickRow(ByVal sender As Object, _
                    ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdTransactions_.DoubleClickRow
        Try
            AddEditRow(MenuEdit)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub grdTransactions__InitializeLayout(ByVal sender As Object, _
                            ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
                            Handles grdTransactions_.InitializeLayout

        ' Every column is hidden first and only three are shown again, so any other DataView
        ' column stays out of view. A missing column name throws.
        Dim cols As Infragistics.Win.UltraWinGrid.ColumnsCollection = e.Layout.Bands(0).Columns
        Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn

        With cols
            For Each col In cols
                col.Hidden = True
            Next

            col = .Item("Description")
            With col
                .Header.Caption = "Description"
                .Width = 90
                .Header.VisiblePosition = 1
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With

            col = .Item("NetFlag")
            With col
                .Header.Caption = "Net"
                .Header.VisiblePosition = 2
                ' Net is shown only when ShowNet is true.
                .Hidden = (Not Me.ShowNet)
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With

            col = .Item("amount")
            With col
                .Header.Caption = "Amount"
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Currency
                ' The two sections format positive and negative values: 1234.5 shows as 1,234.50
                ' and -1234.5 as (1,234.50).
                .Format = "#,##0.00;(#,##0.00)"
                .Header.VisiblePosition = 3
                .Hidden = False
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            End With
        End With
    End Sub

    Private Sub toolStripTrans_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStripTrans.ItemClicked

        Dim RecID As Guid
        Try

            ' Items are matched by Name, which InitToolStrip sets to the same constants.
            Select Case e.ClickedItem.Name
                Case MenuAdd, MenuEdit
                    AddEditRow(e.ClickedItem.Name)
                Case MenuRemove
                    '-- request confirmation of deleting selected line --
                    If MessageBox.Show( _
                                "Are you sure you want to delete selected transaction?", _
                                "Delete", _
                                MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question, _
                                MessageBoxDefaultButton.Button2 _
                                    ) _
                                    = DialogResult.Yes Then

                        '-- Delete
                        RecID = CType(DirectCast(RowsBinderSource.Current, DataRowView).Row.Item("LineID"), Guid)
                        ' Deletes the row that is current in the BindingSource.
                        DeleteTransaction()
                    Else
                        Exit Sub
                    End If

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region " Buttons Event handlers "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' If Update throws, the message is shown and the form stays open with the changes
            ' still pending.
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' The flag is cleared before Close so that FormClosing does not ask again.
            MoreBO_.CancelChanges()
            mbDataChanged = False
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
