' Shows a purchase's linked documents in an Infragistics grid inside a user control, with a tool
' strip for searching, adding, editing, removing and printing entries. On load it builds the tool
' strip and grid, then binds a BindingSource to a DataTable taken from the parent Purchase's
' GroupLinkedDocs. The grid always reads through that BindingSource. Searching builds a filter
' expression from the chosen field, operator and text and sets it on the BindingSource, and
' clearing removes it. Add and edit open a detail dialog and, when it reports a change, rebind a
' fresh table and reselect the affected row by LinkedDocID; a View button column opens the row's
' file path through the shell.
Imports System

Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class ucLinkedDocs
    ''' <summary>
    ''' The purchase whose GroupLinkedDocs collection supplies the grid's table and receives add,
    ''' edit and delete calls; it is set only in the constructor.
    ''' </summary>
    Private ParentBO_ As ElbeZa.HUD.BO.Purchase
    ''' <summary>
    ''' Resolved on first load from the plugin registrar unless already set; used only for printing.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

    Private Const MenuAdd As String = "Add"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuRemove As String = "Remove"
    Private Const MenuPrint As String = "Print"

    Private Const colView As String = "View"
    Private WithEvents grdMain As Infragistics.Win.UltraWinGrid.UltraGrid
    Private CaseTypeView_ As BO.CaseTypeView

    Private WithEvents LinkedDocsToolStrip_ As ToolStrip
    Private WithEvents BinderSource As BindingSource

    Private Const SrchFind As String = "Find"
    Private Const SrchClear As String = "Clear"

    ''' <summary>
    ''' Compared against the chosen operator text to decide whether the search value is wrapped in %
    ''' wildcards.
    ''' </summary>
    Private Operator_LIKE As String = "LIKE"
    Private WithEvents ToolStripSrchCombo As System.Windows.Forms.ToolStripComboBox
    Private WithEvents ToolStripSrchOperatorCombo As System.Windows.Forms.ToolStripComboBox
    Private WithEvents ToolStripSrchText As New System.Windows.Forms.ToolStripTextBox
    Private WithEvents ToolStripFilterCombo As System.Windows.Forms.ToolStripComboBox
    Private SelectedCaseType As Constants.CaseType


    ''' <summary>
    ''' The parent purchase must be given here, because Load and every reload read
    ''' ParentBO_.GroupLinkedDocs without a null check.
    ''' </summary>
    Public Sub New(ByVal Parent As BO.Purchase)
        MyBase.New()

        InitializeComponent()
        ParentBO_ = Parent

    End Sub

    ''' <summary>
    ''' Order matters: the tool strip and grid are built before the BindingSource exists. Creating
    ''' BinderSource hooks its ListChanged handler through WithEvents, and ReloadGridData needs both
    ''' the grid and the BindingSource in place.
    ''' </summary>
    Private Sub LinkedDocsGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider")
        End If

        InitLinkedDocsToolStrip()
        InitMainGrid()
        BinderSource = New BindingSource
        ' Guid.Empty asks PositionGridRow to select a row with an empty LinkedDocID, so normally
        ' no row is picked on first load.
        ReloadGridData(Guid.Empty)

    End Sub

    ''' <summary>
    ''' Each call fetches a new DataTable from GroupLinkedDocs and rebinds, so any filter string on
    ''' the BindingSource is reapplied to the fresh view. The row whose LinkedDocID equals the
    ''' argument is then selected.
    ''' </summary>
    Private Sub ReloadGridData(ByVal LinkedDocID As Guid)

        BinderSource.DataSource = ParentBO_.GroupLinkedDocs.GetDataTable
        grdMain.DataSource = BinderSource

        Me.PositionGridRow("LinkedDocID", LinkedDocID)

    End Sub

    ''' <summary>
    ''' BindingSource.Find returns -1 when no row matches, which leaves both position and selection
    ''' unchanged. A match moves the binding position and selects the grid row with the same index,
    ''' since both read the same source.
    ''' </summary>
    Private Sub PositionGridRow(ByVal DataColumnName As String, ByVal SearchVal As Object)
        Dim Binder As BindingSource
        Dim RowIndex As Integer = 0

        Binder = BinderSource
        RowIndex = Binder.Find(DataColumnName, SearchVal)
        If RowIndex > -1 Then
            Binder.Position = RowIndex
            grdMain.Rows(RowIndex).Selected = True
        End If

    End Sub

#Region "Init UI"
    ''' <summary>
    ''' The grid is created only once; later calls do nothing.
    ''' </summary>
    Private Sub InitMainGrid()
        If grdMain Is Nothing Then
            grdMain = New Infragistics.Win.UltraWinGrid.UltraGrid
            grdMain.Dock = DockStyle.Fill

            grdMain.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
            grdMain.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.True

            pnlLinkedDocs_.Controls.Add(grdMain)
            grdMain.BringToFront()

            ' Main.InitGrid applies the shared grid setup. The RowSelectors and RowSizing values
            ' below are assigned after it, so they take effect whatever it set for those two
            ' properties.
            Main.InitGrid(grdMain)
            With grdMain.DisplayLayout.Override
                .RowSelectors = DefaultableBoolean.True
                .RowSizing = RowSizing.AutoFixed
            End With
        End If

    End Sub
    ''' <summary>
    ''' Builds the strip as search controls (from InitSearchControl), a separator, then the Add,
    ''' Edit, Remove and Print buttons. Each button's Name is set to its menu constant because the
    ''' ItemClicked handler and ListChanged look items up by Name.
    ''' </summary>
    Private Sub InitLinkedDocsToolStrip()
        Dim MenuItem As ToolStripItem
        Dim Separator As ToolStripSeparator

        LinkedDocsToolStrip_ = New ToolStrip
        With LinkedDocsToolStrip_
            .Dock = DockStyle.Top
            .BackColor = SystemColors.GradientInactiveCaption
        End With
        pnlLinkedDocs_.Controls.Add(LinkedDocsToolStrip_)

        ' Must run before the menu buttons are added, because InitSearchControl clears the strip's
        ' items and refills them with the search controls only.
        Me.InitSearchControl()

        Separator = New ToolStripSeparator
        LinkedDocsToolStrip_.Items.Add(Separator)

        MenuItem = (LinkedDocsToolStrip_.Items.Add(MenuAdd, Registrar.Instance.GetImage("imgAdd")))
        MenuItem.Name = MenuAdd

        MenuItem = (LinkedDocsToolStrip_.Items.Add(MenuEdit, Registrar.Instance().GetImage("imgEdit")))
        MenuItem.Name = MenuEdit

        MenuItem = (LinkedDocsToolStrip_.Items.Add(MenuRemove, Registrar.Instance().GetImage("imgDelete")))
        MenuItem.Name = MenuRemove

        MenuItem = (LinkedDocsToolStrip_.Items.Add(MenuPrint, Registrar.Instance().GetImage("imgPrintPreview")))
        MenuItem.Name = MenuPrint

        LinkedDocsToolStrip_.Items.Add(Separator)

    End Sub
    Private Sub InitSearchControl()

        Dim Label As System.Windows.Forms.ToolStripLabel
        Dim SearchButton As System.Windows.Forms.ToolStripItem
        Dim ClearButton As System.Windows.Forms.ToolStripItem
        Dim Sep2 As System.Windows.Forms.ToolStripSeparator

        ToolStripSrchCombo = New System.Windows.Forms.ToolStripComboBox
        With ToolStripSrchCombo
            .Size = New System.Drawing.Size(25, 60)
        End With

        ToolStripSrchOperatorCombo = New System.Windows.Forms.ToolStripComboBox
        With ToolStripSrchOperatorCombo
            .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            .Size = New System.Drawing.Size(25, 60)
        End With

        Label = New System.Windows.Forms.ToolStripLabel()
        Label.Text = "Search"
        Label.Image = Registrar.Instance.GetImage("imgSearch")

        ToolStripSrchText = New ToolStripTextBox
        ' Mono sizes a tool-strip text box by its empty text (no width); 100 is its usual width.
        ToolStripSrchText.TextBox.MinimumSize = New System.Drawing.Size(100, 0)

        ' Find and Clear are added here only to create the items with images. The Clear call below
        ' empties the strip and re-adds them in the intended order after the label, combos and
        ' text box.
        SearchButton = LinkedDocsToolStrip_.Items.Add(SrchFind, Registrar.Instance().GetImage("imgFind"))
        SearchButton.Name = SrchFind

        ClearButton = LinkedDocsToolStrip_.Items.Add(SrchClear, Registrar.Instance().GetImage("imgClear"))
        ClearButton.Name = SrchClear

        Sep2 = New System.Windows.Forms.ToolStripSeparator
        With LinkedDocsToolStrip_.Items
            .Clear()
            .AddRange(New System.Windows.Forms.ToolStripItem() {Label, _
                                                                ToolStripSrchCombo, _
                                                                ToolStripSrchOperatorCombo, _
                                                                ToolStripSrchText, _
                                                                SearchButton, _
                                                                ClearButton, _
                                                                Sep2})
        End With

        ' Filling the field list may raise SelectedIndexChanged. At this point BinderSource is
        ' still Nothing, and that handler checks for it.
        FillSrchCombo()

    End Sub

    Private Sub FillSrchCombo()
        Dim Combo As ComboBox

        Combo = ToolStripSrchCombo.ComboBox
        Combo.DataSource = GetCaseSrchList()
        Combo.DisplayMember = "Description"
        Combo.ValueMember = "CaseSrchID"
        ' No field is preselected, so the operator list stays empty until the user picks one.
        Combo.SelectedIndex = -1
        Combo = Nothing

    End Sub
    ''' <summary>
    ''' Each CaseSrchID must equal a column name in the GroupLinkedDocs table, because the operator
    ''' setup and FilterRecord look up Columns(CaseSrchID) to read its data type. Here ID and
    ''' display text are the same for all five fields.
    ''' </summary>
    Friend Function GetCaseSrchList() As DataTable
        Dim dtList As DataTable = New DataTable
        Dim dr As DataRow

        With dtList
            .Columns.Add("CaseSrchID", System.Type.GetType("System.String"))
            .Columns.Add("Description", System.Type.GetType("System.String"))
        End With

        dr = dtList.NewRow
        dr("CaseSrchID") = "Name"
        dr("Description") = "Name"
        dtList.Rows.Add(dr)

        dr = dtList.NewRow
        dr("CaseSrchID") = "Owner"
        dr("Description") = "Owner"
        dtList.Rows.Add(dr)

        dr = dtList.NewRow
        dr("CaseSrchID") = "Description"
        dr("Description") = "Description"
        dtList.Rows.Add(dr)

        dr = dtList.NewRow
        dr("CaseSrchID") = "Date"
        dr("Description") = "Date"
        dtList.Rows.Add(dr)

        dr = dtList.NewRow
        dr("CaseSrchID") = "Path"
        dr("Description") = "Path"
        dtList.Rows.Add(dr)

        Return dtList

    End Function
    ''' <summary>
    ''' The operator list is emptied rather than reset. It gets filled again only when the field
    ''' combo's selection changes.
    ''' </summary>
    Private Sub ClearSearchControls()

        With ToolStripSrchCombo
            .SelectedIndex = -1
            .SelectedIndex = -1
        End With

        ToolStripSrchOperatorCombo.Items.Clear()
        ToolStripSrchText.Text = ""

    End Sub
    ''' <summary>
    ''' Setting Filter to Nothing shows all rows again. The first row is then selected if any
    ''' remain.
    ''' </summary>
    Private Overloads Sub ClearFilter(ByVal gridDataSource As BindingSource, _
                                            ByVal grd As Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim GridFilter As String

        GridFilter = Nothing

        If (Not gridDataSource Is Nothing) Then
            gridDataSource.Filter = GridFilter
            grd.DataSource = gridDataSource
        End If
        If (grd.Rows.Count > 0) Then
            grd.Rows(0).Selected = True
        End If

    End Sub
    ''' <summary>
    ''' Does nothing unless field, operator and value are all non-blank after trimming. Quotes in
    ''' the value are doubled first, and the expression is shaped by the column type. With field
    ''' Name, LIKE and a'b, the filter becomes Name LIKE '%a''b%'. With =, the same input gives Name
    ''' = 'a''b'. Date columns quote the text as typed. Other types are joined with no spaces or
    ''' quotes, so Field, &gt; and 5 give Field&gt;5.
    ''' </summary>
    Private Overloads Sub FilterRecord(ByVal GridDataSource As BindingSource, _
                               ByVal grd As Infragistics.Win.UltraWinGrid.UltraGrid, _
                               ByVal DataColumnName As String, _
                               ByVal OperatorStr As String, _
                               ByVal SearchVal As String)
        Dim GridFilter As String

        GridFilter = Nothing

        If DataColumnName.Trim.Length > 0 AndAlso SearchVal.Trim.Length > 0 _
            AndAlso OperatorStr.Trim.Length > 0 Then

            SearchVal = FixSQLStrVariable(SearchVal)

            If (CType(GridDataSource.DataSource, DataTable).Columns(DataColumnName).DataType _
                Is System.Type.GetType("System.String")) Then

                If OperatorStr.CompareTo(Operator_LIKE) = 0 Then
                    GridFilter = DataColumnName & " " & OperatorStr & " '%" & SearchVal & "%'"
                Else
                    GridFilter = DataColumnName & " " & OperatorStr & " '" & SearchVal & "'"
                End If

            ElseIf _
            (CType(GridDataSource.DataSource, DataTable).Columns(DataColumnName).DataType _
                Is _
            System.Type.GetType("System.DateTime")) Then

                GridFilter = DataColumnName & " " & OperatorStr & " '" & SearchVal & "'"

            Else
                GridFilter = DataColumnName & OperatorStr & SearchVal
            End If

            If (Not GridDataSource Is Nothing) Then
                GridDataSource.Filter = GridFilter
                grd.DataSource = GridDataSource
            End If
            If (grd.Rows.Count > 0) Then
                grd.Rows(0).Selected = True
            End If

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the operator list to suit the chosen column's type: LIKE and = for strings, and =,
    ''' &gt;, &gt;=, &lt;, &lt;= for anything else. It remembers the operator text shown before and
    ''' tries to select it again.
    ''' </summary>
    Private Sub ToolStripSrchCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSrchCombo.SelectedIndexChanged
        Dim CurOperator As String = ""
        Dim Operators() As String
        Dim FieldName As String

        If ToolStripSrchOperatorCombo.Text.Trim.Length > 0 Then
            CurOperator = ToolStripSrchOperatorCombo.Text
        End If
        ToolStripSrchOperatorCombo.Items.Clear()

        If ToolStripSrchCombo.SelectedIndex > -1 _
            AndAlso Not BinderSource Is Nothing Then

            FieldName = ToolStripSrchCombo.SelectedItem("CaseSrchID")
            If CType(BinderSource.DataSource, DataTable).Columns(FieldName).DataType Is Type.GetType("System.String") Then
                Operators = New String() _
                                    {"LIKE", "="}
            Else
                Operators = New String() _
                                    {"=", ">", ">=", "<", "<="}
            End If

            With ToolStripSrchOperatorCombo
                .Items.AddRange(Operators)
                If CurOperator.Trim.Length > 0 Then
                    .SelectedItem = CurOperator
                End If
            End With

        End If

    End Sub
#End Region

#Region "Grid Events"

    ''' <summary>
    ''' Returns Guid.Empty when the BindingSource has no current row; otherwise reads the TaskID
    ''' column of the current row.
    ''' </summary>
    Private Function GetCurrentTaskID() As Guid
        Dim item As System.Data.DataRow

        If Not BinderSource.Current Is Nothing Then
            item = CType(BinderSource.Current, System.Data.DataRowView).Row
            Return CType(item("TaskID"), System.Guid)
        End If

        Return Guid.Empty

    End Function

    ''' <summary>
    ''' Keeps the row selection in step with the active row, so moving with the keyboard or mouse
    ''' also highlights it.
    ''' </summary>
    Private Sub grdMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.AfterRowActivate
        Me.grdMain.ActiveRow.Selected = True
    End Sub

    ''' <summary>
    ''' Only the unbound View column's button is handled. The path is read from the BindingSource's
    ''' current row and opened with its shell association only if the file exists. Otherwise,
    ''' including for a blank path, a not-found message shows the path. Errors such as a missing
    ''' current row end in an error box.
    ''' </summary>
    Private Sub grdMain_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdMain.ClickCellButton
        Dim PathfileName As String
        Dim item As System.Data.DataRow

        Select Case e.Cell.Column.Key
            Case colView
                Try
                    PathfileName = ""
                    item = CType(BinderSource.Current, System.Data.DataRowView).Row
                    PathfileName = CType(item("Path"), String)
                    If PathfileName.Trim.Length > 0 Then
                        If System.IO.File.Exists(PathfileName) Then
                            System.Diagnostics.Process.Start(PathfileName)
                            Exit Sub
                        End If
                    End If

                    MessageBox.Show(PathfileName & " file not found.")

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally

                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Treated as Edit on the current row; errors from the dialog are shown, not raised.
    ''' </summary>
    Private Sub grdMain_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdMain.DoubleClickRow
        Try
            AddEditLinkedDoc(MenuEdit)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
    ''' <summary>
    ''' Hides every column, then shows Name, Date, Owner, Description and Path in that order. It
    ''' also inserts the unbound View button column whose key ClickCellButton checks.
    ''' </summary>
    Private Sub grdMain_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdMain.InitializeLayout
        Dim ColumnEnumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator
        Dim ColumnsColl As Infragistics.Win.UltraWinGrid.ColumnsCollection
        Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn

        ColumnsColl = grdMain.DisplayLayout.Bands(0).Columns
        ColumnEnumerator = ColumnsColl.GetEnumerator
        Do While ColumnEnumerator.MoveNext
            col = ColumnEnumerator.Current
            col.Hidden = True
        Loop

        With ColumnsColl
            With .Item("Name")
                .Header.Caption = "Name"
                .Header.VisiblePosition = 1
                .Hidden = False
                .Width = 60
            End With

            With .Item("Date")
                .Header.Caption = "Date"
                .Style = UltraWinGrid.ColumnStyle.Date
                .Width = 50
                .Header.VisiblePosition = 2
                .CellDisplayStyle = UltraWinGrid.CellDisplayStyle.FormattedText
                .Hidden = False
            End With

            With .Item("Owner")
                .Header.Caption = "Owner"
                .Header.VisiblePosition = 3
                .Hidden = False
                .Width = 60

            End With

            With .Item("Description")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 4
                .Hidden = False
            End With

            With .Item("Path")
                .Header.Caption = "Location"
                .Header.VisiblePosition = 5
                .Hidden = False
            End With

            Dim ButtonColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
            ButtonColumn = ColumnsColl _
                .Insert(6, colView)

            With ButtonColumn
                .Header.Caption = ""
                .Header.VisiblePosition = 6
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always

                .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgReports")

                .Hidden = False
                .Width = 15
            End With

        End With

    End Sub

#End Region

#Region "Edit Linked Doc"
    ''' <summary>
    ''' Buttons are routed by their Name, which equals the menu and search constants set when the
    ''' strip was built.
    ''' </summary>
    Private Sub LinkedDocsToolStrip__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles LinkedDocsToolStrip_.ItemClicked
        Select Case e.ClickedItem.Name

            Case MenuAdd, MenuEdit

                Try
                    AddEditLinkedDoc(e.ClickedItem.Name)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case MenuRemove
                ' Button2 makes No the default, so pressing Enter does not delete.
                If MessageBox.Show("Are you sure you want to delete selected record?", "Delete", MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                    Try
                        Dim LinkedDocID As Guid = CType(CType(BinderSource.Current, System.Data.DataRowView).Row.Item("LinkedDocID"), System.Guid)

                        DeleteLinkedDoc()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally

                    End Try
                End If

            Case MenuPrint
                Try
                    PrintLinkedDocs()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ' Filtering runs only when a field is chosen and both operator and search text are
            ' non-blank. The selected field's CaseSrchID is passed as the column name.
            Case SrchFind
                With ToolStripSrchCombo
                    If .SelectedIndex > -1 AndAlso (ToolStripSrchText.Text.Trim.Length > 0) _
                        AndAlso (ToolStripSrchOperatorCombo.Text.Trim.Length > 0) Then
                        Try
                            FilterRecord(BinderSource, _
                                         grdMain, _
                                         .SelectedItem("CaseSrchID"), _
                                         ToolStripSrchOperatorCombo.Text, _
                                         ToolStripSrchText.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                End With
            ' Removes the filter first, then resets the search field, operator list and text.
            Case SrchClear
                ClearFilter(BinderSource, grdMain)
                ClearSearchControls()
        End Select
    End Sub

    ''' <summary>
    ''' Add passes Guid.Empty to the dialog and, if it reports a change, reselects the new record by
    ''' the ID the dialog returns. Edit passes the current row's ID and reselects that same ID after
    ''' the reload. The dialog is disposed in both cases.
    ''' </summary>
    Private Sub AddEditLinkedDoc(ByVal Key As String)
        Dim frmObj As frmLinkedDocsDetail
        Select Case Key
            Case MenuAdd
                frmObj = New frmLinkedDocsDetail
                With frmObj
                    .Init(ParentBO_.GroupLinkedDocs, Guid.Empty)
                    .ShowDialog()
                    If .CallerNeedRefresh Then
                        ReloadGridData(.NewRecID)
                    End If
                    .Dispose()
                End With

            Case MenuEdit
                frmObj = New frmLinkedDocsDetail
                With frmObj
                    .Init(ParentBO_.GroupLinkedDocs, GetCurrentRecID())
                    .ShowDialog()
                    If .CallerNeedRefresh Then
                        ReloadGridData(GetCurrentRecID())
                    End If
                    .Dispose()

                End With

        End Select
    End Sub
    ''' <summary>
    ''' Returns Guid.Empty when there is no current row, which Add also uses to mean a new record.
    ''' </summary>
    Private Function GetCurrentRecID() As Guid
        Dim item As System.Data.DataRow

        If Not BinderSource.Current Is Nothing Then
            item = CType(BinderSource.Current, System.Data.DataRowView).Row
            Return CType(item("LinkedDocID"), System.Guid)
        End If

        Return Guid.Empty

    End Function
    ''' <summary>
    ''' Reads the current row's LinkedDocID and passes it to the parent purchase's collection. A
    ''' missing current row raises an error, which the caller catches and shows.
    ''' </summary>
    Private Sub DeleteLinkedDoc()

        Dim linkedDocID As Guid = CType(CType(BinderSource.Current, System.Data.DataRowView).Row("LinkedDocID"), System.Guid)

        ParentBO_.GroupLinkedDocs.Delete(linkedDocID)

    End Sub


    ''' <summary>
    ''' Prints the table from the data provider's CaseManager.PurchaseBO, not from ParentBO_. The
    ''' wait cursor is restored in Finally even when the error is rethrown to the caller, which
    ''' shows it.
    ''' </summary>
    Private Sub PrintLinkedDocs()

        Dim frmObj As Print.frmTextControl
        Try
            Cursor.Current = Cursors.WaitCursor

            frmObj = New Print.frmTextControl(moDataProvider_.CaseManager.PurchaseBO.GroupLinkedDocs.GetDataTable(), PrintBase.PrintType.LinkedDocuments)

            frmObj.ShowDialog()
            frmObj.Dispose()

        Catch ex As Exception
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Remove is enabled only while the bound list has rows, so filtering down to nothing also
    ''' disables it. The null check covers list changes raised before the strip exists.
    ''' </summary>
    Private Sub MainBinderSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BinderSource.ListChanged
        If Not LinkedDocsToolStrip_ Is Nothing Then
            LinkedDocsToolStrip_.Items(MenuRemove).Enabled = (BinderSource.Count > 0)
        End If
    End Sub
    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted literal in a filter
    ''' expression. For example, a'b becomes a''b, and text without quotes comes back unchanged.
    ''' </summary>
    Public Function FixSQLStrVariable(ByVal Value As String) As String
        Dim ResultStr As String

        ResultStr = Value

        If Value.IndexOf("'") > -1 Then

            ResultStr = Value.Replace("'", "''")
        End If

        Return ResultStr
    End Function

#End Region

End Class
