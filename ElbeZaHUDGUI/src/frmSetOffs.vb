' Lets the user edit the set-off lines of a purchase in an Infragistics grid, with a toolbar
' button to add lines, a delete button on each row, and three group totals shown in labels. The
' constructor takes the set-offs object from the given purchase and builds the toolbar and grid in
' code. Load binds the grid to that object's DataTable through a BindingSource and fills the
' totals. Cell edits, adds and deletes set a shared dirty flag. OK commits the pending edit and
' saves to the cache, Cancel discards, and any other close asks whether to save while the flag is
' still set.
Imports ElbeZa.HUD.BO

Public Partial Class frmSetOffs
    ''' <summary>
    ''' Name given to the toolbar item; ItemClicked matches the clicked item against it.
    ''' </summary>
    Const MenuAdd As String = "New"
    ''' <summary>
    ''' Key of the unbound button column inserted in InitializeLayout; also used as the caption of
    ''' the delete confirmation box.
    ''' </summary>
    Const ColDelete As String = "Delete"
    Private ParentBO_ As BO.Purchase
    Private WithEvents SetOffsBO_ As BO.SetOffs
    Private moDataProvider_ As Data.IDataProvider

    Private WithEvents tsSetOffs_ As ToolStrip
    Private WithEvents grdSetOffs_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents SetOffDataBinder_ As BindingSource

    ''' <summary>
    ''' Dirty flag. Cell changes, adds and deletes set it. Saving, cancelling, the close prompt and
    ''' Load clear it. FormClosing prompts only while it is True.
    ''' </summary>
    Private mbDataChanged As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first because it creates pnlMain_, which both the toolbar and
    ''' the grid are added to. The binder is created here but only bound later, in Load.
    ''' </summary>
    Public Sub New(ByVal Parent As BO.Purchase)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ParentBO_ = Parent
        SetOffsBO_ = Parent.GroupSetOffs
        SetOffDataBinder_ = New BindingSource()
        InitGridToolStrip()
        InitOffSetGrid()
    End Sub

    Private Sub frmSetOffs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binding happens here rather than in the constructor. The flag is cleared last, so
        ' nothing done while filling the grid counts as a user change.
        Refreshgrid()
        RefreshSummary()
        mbDataChanged = False
    End Sub

    Private Sub InitGridToolStrip()

        Dim menuItem As ToolStripItem
        tsSetOffs_ = New ToolStrip
        With tsSetOffs_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        ' The item's Name, not its text, is what ItemClicked dispatches on.
        menuItem = tsSetOffs_.Items.Add("Add New", Registrar.Instance().GetImage("imgAdd"))
        menuItem.Name = MenuAdd
        pnlMain_.Controls.Add(tsSetOffs_)

    End Sub
    Private Sub InitOffSetGrid()

        ' Removes any grid already in the panel, so calling this again does not leave two grids
        ' stacked; on the first call the field is still Nothing.
        If pnlMain_.Controls.Contains(grdSetOffs_) Then
            pnlMain_.Controls.Remove(grdSetOffs_)
        End If
        grdSetOffs_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        InitGrid()

        pnlMain_.Controls.Add(grdSetOffs_)
        With grdSetOffs_
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            .DisplayLayout.Bands(0).UseRowLayout = True
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' Fill docking plus BringToFront makes the grid dock after the top-docked toolbar, so
            ' it takes only the space below it.
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub
    Private Sub InitGrid()
        With grdSetOffs_.DisplayLayout
            With .Override
                ' Lines are added only through the toolbar and removed only through the Delete
                ' button column, so the grid's own add-row and delete features are off.
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
                .CellPadding = 0
                .ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowAlternateAppearance.BackColor = Color.LightBlue
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            End With

            .TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell

            With .Appearance
                .BackColor = Color.White
            End With

        End With

    End Sub
    Private Sub Refreshgrid()

        ' The provider is looked up once and kept. It must be set before the grid binds, because
        ' InitializeLayout calls GetOffSetPartyList, which reads it.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), Data.IDataProvider)
        End If
        ' Runs before every binding, including the one after each delete.
        SetOffsBO_.AddEmptyRows()
        SetOffDataBinder_.DataSource = SetOffsBO_.DataTable
        ' Clearing and resetting DataSource makes the grid rebind to the refreshed table, which
        ' raises InitializeLayout again.
        grdSetOffs_.DataSource = Nothing
        grdSetOffs_.DataSource = SetOffDataBinder_

    End Sub
    ''' <summary>
    ''' Maps each OSID to its Description for a drop-down column. It is called once per column, so
    ''' each drop-down gets its own list instance.
    ''' </summary>
    Private Function GetOffSetPartyList() As Infragistics.Win.ValueList

        Dim objcolList As New Infragistics.Win.ValueList
        Dim dt As DataTable = moDataProvider_.GetOffSetPartyList
        For Each dr As DataRow In dt.Rows
            objcolList.ValueListItems.Add(dr("OSID"), CType(dr("Description"), String))
        Next

        Return objcolList
    End Function

    ''' <summary>
    ''' Used only from FormClosing. The default button is No, so pressing Enter discards the changes
    ''' through CancelChanges. The flag is cleared either way, so a later close does not ask again.
    ''' </summary>
    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged Then
            If MessageBox.Show("Do you want to save changes before closing?", _
                            "Save Changes", MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) _
                            = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            Else
                SetOffsBO_.CancelChanges()
            End If
            mbDataChanged = False 'reset state
        End If
    End Sub
    Private Sub SaveChanges()
        If mbDataChanged Then
            ' Pushes the value still being edited in the current row into the DataTable, so
            ' SaveToCache sees the last typed value.
            SetOffDataBinder_.CurrencyManager.EndCurrentEdit()

            SetOffsBO_.SaveToCache()
            ' Not reached if SaveToCache throws, so the flag stays set and closing still prompts.
            mbDataChanged = False 'reset state
        End If
    End Sub

    Private Sub RefreshSummary()
        ' Totals use a plain two-decimal format: 1234.5 shows as "1234.50", with no thousands
        ' separator, unlike the Amount column.
        Me.lblBuyerSellerAmt.Text = Format(SetOffsBO_.GroupTotal(SetOffs.CombGrpID.BuyerToSeller), "0.00")
        Me.lblBuyerLenderAmt.Text = Format(SetOffsBO_.GroupTotal(SetOffs.CombGrpID.BuyerToLender), "0.00")
        Me.lblSellerLenderAmt.Text = Format(SetOffsBO_.GroupTotal(SetOffs.CombGrpID.SellerToLender), "0.00")
    End Sub

    Private Sub grdSetOffs__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSetOffs_.AfterExitEditMode
        If grdSetOffs_.ActiveRow Is Nothing Then Exit Sub
        ' Commits the row to the bound DataTable as soon as editing ends, instead of waiting for
        ' the row to lose focus.
        grdSetOffs_.ActiveRow.Update()

    End Sub

    Private Sub grdSetOffs__CellChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdSetOffs_.CellChange
        mbDataChanged = True
    End Sub

    Private Sub grdSetOffs__CellListSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdSetOffs_.CellListSelect
        If grdSetOffs_.ActiveRow Is Nothing Then Exit Sub
        ' Choosing from a drop-down does not leave edit mode, so the row is committed here for the
        ' choice to reach the data at once.
        grdSetOffs_.ActiveRow.Update()

    End Sub
    Private Sub grdSetOffs__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdSetOffs_.ClickCellButton
        Dim strQuestion As String
        Dim drView As DataRow
        Dim gidLineID As Guid

        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    strQuestion = "Delete selected record. Continue?"
                    If MessageBox.Show(strQuestion, ColDelete, MessageBoxButtons.YesNo, _
                                      MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        ' The row comes from the binder's current position, not from e.Cell. A
                        ' missing or non-Guid LineID throws and is shown by the Catch.
                        drView = CType(Me.SetOffDataBinder_.Current, DataRowView).Row
                        gidLineID = CType(drView("LineID"), Guid)
                        SetOffsBO_.Delete(gidLineID)
                        mbDataChanged = True
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    ' Rebinds whether the user confirmed, declined or hit an error.
                    Refreshgrid()
                End Try
        End Select

    End Sub
    ''' <summary>
    ''' Hides every column of the bound table, then inserts the Delete button column at position 0
    ''' and shows four named columns in order. Item throws if the table lacks any of those names.
    ''' </summary>
    Private Sub grdSetOffs__InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdSetOffs_.InitializeLayout

        With e.Layout.Bands(0).Columns
            For Each column As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns
                With column
                    .Hidden = True
                End With
            Next
            With .Insert(0, ColDelete)
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgDelete")
                .Width = 25
                .TabStop = False
                .Hidden = False
            End With
            With .Item("Description")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .CellAppearance.ForeColorDisabled = Color.Black
                .Width = 270
            End With
            With .Item("Amount")
                .Header.Caption = "Amount"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 80
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                ' Negative values show in parentheses, so -1234.5 displays as "(1,234.50)". The
                ' mask accepts a sign, up to ten integer digits and two decimals, using locale
                ' separators.
                .Format = "#,##0.00;(#,##0.00)"
                .MaskInput = "{LOC}-nnnnnnnnnn.nn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                ' A null prompt character leaves empty mask positions blank instead of showing
                ' placeholders.
                .PromptChar = ControlChars.NullChar
            End With

            With .Item("ResponsiblePartyID")
                .Header.Caption = "Responsible Party"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                ' The cell stores the OSID and shows the matching Description.
                .ValueList = GetOffSetPartyList()
            End With

            With .Item("PayPartyID")
                .Header.Caption = "Paying Party"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .ValueList = GetOffSetPartyList()
            End With

        End With
    End Sub
    Private Sub tsSetOffs__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsSetOffs_.ItemClicked

        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ' The flag is set before AddNew, so it stays set even if AddNew throws.
                    mbDataChanged = True
                    SetOffsBO_.AddNew()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
        End Select

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' SaveChanges clears the flag, so the FormClosing raised by Close finds nothing to ask
            ' about. If saving throws, the form stays open.
            SaveChanges()
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' The flag is cleared only after CancelChanges succeeds. If it throws, the form stays
            ' open with the flag still set.
            SetOffsBO_.CancelChanges()
            mbDataChanged = False 'reset state
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub frmSetOffs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' A failure while saving or cancelling stops the close, so the form and its unsaved
            ' edits remain.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
    ''' <summary>
    ''' Raised by the set-offs object; recomputes the three total labels.
    ''' </summary>
    Private Sub SetOffsBO__SummaryNeedRefresh() Handles SetOffsBO_.SummaryNeedRefresh
        RefreshSummary()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The print view is built from the whole purchase, not from the grid, so it reflects
            ' the cached state of the business object.
            Dim TextControl_ As Print.IucTxControl = New Print.ucSetOffs(ParentBO_)

            Using frmTray_ As New Print.frmTemplateTextControl(TextControl_)
                frmTray_.ShowDialog()
            End Using

        Catch ex As Exception
            ' The cursor is reset before the message box so the wait cursor is not shown while the
            ' error is displayed; Finally resets it again on success.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
