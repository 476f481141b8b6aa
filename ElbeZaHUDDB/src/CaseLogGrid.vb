' Shows a searchable, filterable grid of case logs with a task grid for the selected case log
' below it, and saves edits and deletions through the data provider. Load builds the case log tool
' strip and both grids, then selects "Active" in the Show combo; that selection reloads the case
' log table and calls SetGridFilter. SetGridFilter stores a base filter (Show option plus case
' type) in GridBaseFilter_, and the Find and Clear buttons both build on it. Activating a case log
' row, or calling SetGridFilter, reloads the task grid for the current case log ID. Editing a
' row's InactiveFlag cell saves the change, reloads the data and reapplies the filter.
Option Explicit On

Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.Common
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc

Public Class CaseLogGrid

    Public Event OnCaseLogDblClick(ByVal FileType As Constants.CaseType, ByVal FileName As String)

    'Reference to the data provider
    Dim moDataProvider_ As ElbeZa.HUD.Data.IDataProvider

    'the active filter settings
    Private Const FilterActive As String = "Active"
    ''' <summary>
    ''' Besides being a Show option, this text is reused as the header caption of the InactiveFlag
    ''' column in grdMain_InitializeLayout.
    ''' </summary>
    Private Const FilterInactive As String = "Inactive"
    Private Const FilterAll As String = "All"

    'menu items
    Private Const MenuRemove As String = "Remove"
    ''' <summary>
    ''' The same item name is used on both the case log strip and the task strip; each strip has its
    ''' own ItemClicked handler, so a click on Print is told apart by which handler receives it.
    ''' </summary>
    Private Const MenuPrint As String = "Print"

    'the grid column names
    Private Const ColTypeDesc As String = "TypeDesc"
    ''' <summary>
    ''' These names must match columns of the case log DataTable. GetCaseSrchList stores them as
    ''' CaseSrchID values, so a chosen search field can be used directly as a column key in
    ''' FilterRecord and in the operator combo handler.
    ''' </summary>
    Private Const ColCaseNum As String = "CaseNum"
    Private Const ColBuyer1 As String = "BuyerName1"
    Private Const ColSeller1 As String = "SellerName1"
    Private Const ColPropCity As String = "PropCity"
    Private Const ColSettlementDate As String = "SettlementDate"
    Private Const ColFilePath As String = "FilePath"
    Private Const ColCreatedBy As String = "CreatedBy"
    ''' <summary>
    ''' Editing a cell in this column is what makes grdMain_AfterCellUpdate save the row and rebuild
    ''' the view.
    ''' </summary>
    Private Const colInactiveFlag As String = "InactiveFlag"


    ''' <summary>
    ''' Created once by InitMainGrid; its DataSource is always MainBinderSource, so filters are
    ''' applied on the binding source rather than on the grid.
    ''' </summary>
    Dim WithEvents grdMain_ As UltraGrid
    Dim WithEvents grdTasks_ As UltraGrid
    'the datasets
    Dim CaseLogBO_ As CaseLog
    ''' <summary>
    ''' Loaded on first use by GetCaseTypeDescription and then reused for every row's type
    ''' description.
    ''' </summary>
    Dim CaseTypeView_ As CaseTypeView
    Dim WithEvents CaseLogToolStrip_ As ToolStrip
    Dim WithEvents TaskToolStrip_ As ToolStrip

    ''' <summary>
    ''' Holds the search field list, with DataTable columns as values and display captions as text.
    ''' </summary>
    Dim WithEvents ToolStripSrchCombo As ToolStripComboBox
    ''' <summary>
    ''' Its operator list is rebuilt whenever the search field changes, and depends on the field's
    ''' data type.
    ''' </summary>
    Dim WithEvents ToolStripSrchOperatorCombo As ToolStripComboBox
    Dim WithEvents ToolStripSrchText As New ToolStripTextBox

    ''' <summary>
    ''' Its text is read by GetActiveFilter to choose which case logs the provider returns and which
    ''' InactiveFlag value SetGridFilter filters on.
    ''' </summary>
    Dim WithEvents ToolStripFilterCombo As ToolStripComboBox

    'menu items
    Private Const SrchFind As String = "Find"
    Private Const SrchClear As String = "Clear"
    ''' <summary>
    ''' FilterRecord compares the chosen operator with this text to decide whether to wrap the
    ''' search value in % wildcards.
    ''' </summary>
    Dim Operator_LIKE As String = "LIKE"
    ''' <summary>
    ''' Wraps the current case log DataTable. Its Filter holds either the base filter or the base
    ''' filter combined with a search, and its Current row supplies the case log ID for tasks and
    ''' deletion.
    ''' </summary>
    Dim WithEvents MainBinderSource As BindingSource
    Dim WithEvents TasksBinderSource As BindingSource
    ''' <summary>
    ''' Replaced on each task reload; the task Print item prints its DataTable.
    ''' </summary>
    Dim CaseLogTaskListBO_ As CaseLogTaskList
    ''' <summary>
    ''' The last case type passed to SetGridFilter. It is reused when the Show combo changes or an
    ''' InactiveFlag edit is saved, and keeps its default value until SetGridFilter is first called.
    ''' </summary>
    Dim SelectedCaseType As Constants.CaseType
    'the case type and active filter set by SetGridFilter
    Dim GridBaseFilter_ As String = Nothing
    ''' <summary>
    ''' Group box in spMain.Panel2 that hosts the task tool strip and the task grid.
    ''' </summary>
    Dim igroup As UltraGroupBox
#Region "Form Load"
    ''' <summary>
    ''' The order of steps matters: the tool strip creates ToolStripFilterCombo, the grids must
    ''' exist, and both binding sources must be created before the final line. Setting the Show
    ''' combo fires its SelectedIndexChanged handler, which loads data and applies the filter.
    ''' </summary>
    Private Sub CaseLogGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Check dataprovider
        If moDataProvider_ Is Nothing Then
            ' A provider that is already set is kept; otherwise it is looked up by name from the
            ' plug-in registrar.
            moDataProvider_ = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), IDataProvider)
        End If

        InitCaseLogToolStrip()
        InitMainGrid()
        InitTaskGrid()

        MainBinderSource = New BindingSource
        TasksBinderSource = New BindingSource
        'set the menu items
        ToolStripFilterCombo.SelectedItem = FilterActive
    End Sub
#End Region

#Region "Data"

    'reload the grids 
    Private Sub ReloadGridData()
        'get the active filter
        Dim aeActiveFilterOptions As ActiveFilterOptions = GetActiveFilter
        'this is more optimized than getting data from the CaseLogBO
        CaseLogBO_ = moDataProvider_.GetCaseLogBO(aeActiveFilterOptions)
        ' A new CaseLog object and DataTable replace the old ones on each call. Callers follow
        ' this with SetGridFilter, which reapplies the base filter and reloads the task grid.
        MainBinderSource.DataSource = CaseLogBO_.DataTable
        grdMain_.DataSource = MainBinderSource
    End Sub

    Private Sub ReloadTaskGridData()
        Dim aeActiveFilterOptions As ActiveFilterOptions = GetActiveFilter
        ' When no case log row is current, GetCurrentCaseLogID returns Guid.Empty and that value
        ' is passed to the provider.
        CaseLogTaskListBO_ = moDataProvider_.GetCaseLogTaskListBO(GetCurrentCaseLogID)
        TasksBinderSource.DataSource = CaseLogTaskListBO_.DataTable
        grdTasks_.DataSource = TasksBinderSource
    End Sub
#End Region

#Region "Active filter"
    ''' <summary>
    ''' Maps the Show combo text to the provider's filter option. Any text other than Active or
    ''' Inactive, including no selection, gives All.
    ''' </summary>
    Private ReadOnly Property GetActiveFilter() As ActiveFilterOptions
        Get
            Select Case ToolStripFilterCombo.SelectedItem
                Case FilterActive
                    Return ActiveFilterOptions.Active
                Case FilterInactive
                    Return ActiveFilterOptions.InActive
                Case Else
                    Return ActiveFilterOptions.All
            End Select
        End Get
    End Property
#End Region

#Region "Grid functions"

    ''' <summary>
    ''' The case log tool strip is already docked at the top of pnlCaseLog_ when this runs, because
    ''' Load builds the strip first.
    ''' </summary>
    Private Sub InitMainGrid()
        If grdMain_ Is Nothing Then
            grdMain_ = New UltraGrid
            grdMain_.Dock = DockStyle.Fill
            pnlCaseLog_.Controls.Add(grdMain_)
            ' Bringing the Fill-docked grid to the front makes it dock last, so it takes only the
            ' space left below the top-docked tool strip instead of lying under it.
            grdMain_.BringToFront()
            Main.InitGrid(grdMain_)
        End If
    End Sub

    ''' <summary>
    ''' Adds a new group box on every call; the strip and grid inside it are created only when their
    ''' fields are still Nothing.
    ''' </summary>
    Private Sub InitTaskGrid()

        igroup = New UltraGroupBox
        igroup.Dock = DockStyle.Fill

        igroup.ViewStyle = GroupBoxViewStyle.Office2003
        igroup.Text = "Task List"
        spMain.Panel2.Controls.Add(igroup)
        ' The task strip offers only Print, which prints the task table of the current case log.
        If TaskToolStrip_ Is Nothing Then
            TaskToolStrip_ = New ToolStrip
            With TaskToolStrip_
                .Dock = DockStyle.Top
                .BackColor = SystemColors.GradientInactiveCaption
            End With

            igroup.Controls.Add(TaskToolStrip_)

            'add menu items
            Dim tsb As ToolStripItem
            tsb = TaskToolStrip_.Items.Add(MenuPrint, Registrar.Instance.GetImage("imgPrintPreview"))
            tsb.Name = MenuPrint
        End If

        If grdTasks_ Is Nothing Then
            grdTasks_ = New UltraGrid
            grdTasks_.Dock = DockStyle.Fill
            igroup.Controls.Add(grdTasks_)

            ' As with the main grid, this puts the Fill-docked grid in the area below the
            ' top-docked task strip.
            grdTasks_.BringToFront()
            Main.InitGrid(grdTasks_)
            ' Row selectors number task rows by index, and rows size themselves automatically to
            ' fit their content.
            With grdTasks_.DisplayLayout.Override
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowSelectorNumberStyle = RowSelectorNumberStyle.RowIndex
                .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement
                .RowSelectorWidth = 32
                .RowSizing = RowSizing.AutoFixed
            End With
        End If
    End Sub
#End Region

#Region "ToolStrip"

    'the CaseLog tool strip is the one that contains the menu
    Private Sub InitCaseLogToolStrip()
        ' InitSearchControl must run before the separator, Remove, Print and Show items are added,
        ' because it clears the strip's items before laying out the search controls.
        CaseLogToolStrip_ = New ToolStrip
        With CaseLogToolStrip_
            .Dock = DockStyle.Top
            .BackColor = SystemColors.GradientInactiveCaption
        End With

        Me.pnlCaseLog_.Controls.Add(CaseLogToolStrip_)


        ' After this call the strip holds, in order: Search label, field combo, operator combo,
        ' search text, Find and Clear. The items added below follow them.
        InitSearchControl()

        Dim tsb As ToolStripItem

        'add menu items
        Dim tsSeparator As New ToolStripSeparator
        CaseLogToolStrip_.Items.Add(tsSeparator)
        tsb = CaseLogToolStrip_.Items.Add(MenuRemove, Registrar.Instance.GetImage("imgRemoveSmall"))
        tsb.Name = MenuRemove

        tsb = CaseLogToolStrip_.Items.Add(MenuPrint, Registrar.Instance.GetImage("imgPrintPreview"))
        tsb.Name = MenuPrint

        AddFilter()

    End Sub

    'the task tool strip contains a print item
    Private Sub InitTaskToolStrip()
        TaskToolStrip_ = New ToolStrip
        With TaskToolStrip_
            .Dock = DockStyle.Top
            .BackColor = SystemColors.GradientInactiveCaption
        End With
        spMain.Panel2.Controls.Add(TaskToolStrip_)

        'add menu items
        Dim tsb As ToolStripItem
        tsb = TaskToolStrip_.Items.Add(MenuPrint, Registrar.Instance.GetImage("imgPrintPreview"))
        tsb.Name = MenuPrint
    End Sub


    ''' <summary>
    ''' Adds a separator, a "Show" label and the Active, Inactive and All combo to the end of the
    ''' case log strip; Load selects the initial value.
    ''' </summary>
    Private Sub AddFilter()
        ToolStripFilterCombo = New ToolStripComboBox
        With ToolStripFilterCombo
            .Items.AddRange(New Object() {FilterActive, FilterInactive, FilterAll})
            .DropDownStyle = ComboBoxStyle.DropDownList
            ' AutoSize is turned off so the fixed width of 75 takes effect.
            .AutoSize = False
            .Width = 75
        End With

        Dim tsSeparator As New ToolStripSeparator
        Dim lab As New ToolStripLabel
        With lab
            .Text = "Show"
        End With

        With CaseLogToolStrip_.Items
            .Add(tsSeparator)
            .Add(lab)
            .AddRange(New ToolStripItem() {ToolStripFilterCombo})
        End With

    End Sub

#Region "Delete CaseLog"

    ''' <summary>
    ''' Reads CaseLogID from the binding source's current row. It returns Guid.Empty when no row is
    ''' current or the cell is Nothing, so ReloadTaskGridData and DeleteCaseLog can always pass on a
    ''' Guid.
    ''' </summary>
    Private Function GetCurrentCaseLogID() As Guid
        Dim dr As DataRow
        Dim guidValue As Guid
        If MainBinderSource.Current Is Nothing = False Then
            dr = CType(MainBinderSource.Current, System.Data.DataRowView).Row
            Dim o As Object = dr("CaseLogID")
            If o Is Nothing Then Return guidValue
            Return CType(o, Guid)
        End If
        Return Guid.Empty
    End Function
    'remove the current CaseLog from the database
    Private Sub DeleteCaseLog()

        ' Tasks belonging to the case log are cleared before the case log row is removed and
        ' saved.
        Dim guid_value As Object = GetCurrentCaseLogID()
        'get the taskListBO
        Dim taskListBO As CaseLogTaskList
        taskListBO = moDataProvider_.GetCaseLogTaskListBO(guid_value)
        'first delete the tasks for this CaseLog
        If (taskListBO Is Nothing) = False Then
            ' ClearTasks runs only when the provider returned a task list object.
            taskListBO.ClearTasks(guid_value)
        End If

        'then delete the CaseLog itself
        With Me.MainBinderSource
            ' RemoveCurrent deletes the row shown at the binding source's position, which is the
            ' same row whose ID was read above. The removal is saved only when CaseLogBO_.Update
            ' runs.
            .RemoveCurrent()
            .EndEdit()
        End With

        'commit changes
        Me.CaseLogBO_.Update()

    End Sub

    Private Sub RefreshCaseLogGrid(ByVal MemoID As Guid)

    End Sub
#End Region

#End Region

#Region "Search Control"


    'initialize the case type view
    Private Function GetCaseTypeDescription(ByVal CaseTypeID As Constants.CaseType) As String
        ' The view is fetched from the provider once and kept in CaseTypeView_ for later rows.
        If CaseTypeView_ Is Nothing Then
            CaseTypeView_ = moDataProvider_.GetCaseTypeView
        End If

        Return CaseTypeView_.GetCaseTypeDescription(CaseTypeID)
    End Function

#Region "Search"
    'fill the search combo 
    Private Sub InitSearchControl()
        ' Builds the search controls on the empty case log strip. Find and Clear are added, then
        ' the whole item list is cleared and rebuilt, so that the label, field combo, operator
        ' combo and text box come before the two buttons.
        Dim lbl As ToolStripLabel
        ToolStripSrchCombo = New ToolStripComboBox
        With ToolStripSrchCombo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Size = New System.Drawing.Size(25, 60)
        End With

        ToolStripSrchOperatorCombo = New ToolStripComboBox
        With ToolStripSrchOperatorCombo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Size = New System.Drawing.Size(25, 60)
        End With
        lbl = New ToolStripLabel
        With lbl
            .Text = "Search"
            .Image = Registrar.Instance.GetImage("imgSearch")
        End With

        ToolStripSrchText = New ToolStripTextBox

        Dim tsb As ToolStripItem
        Dim tsbClear As ToolStripItem
        ' The item names SrchFind and SrchClear are what CaseLogToolStrip__ItemClicked matches on.
        tsb = CaseLogToolStrip_.Items.Add(SrchFind, Registrar.Instance.GetImage("imgFind"))
        tsb.Name = SrchFind

        tsbClear = CaseLogToolStrip_.Items.Add(SrchClear, Registrar.Instance.GetImage("imgClear"))
        tsbClear.Name = SrchClear

        With CaseLogToolStrip_.Items
            ' Clear removes Find and Clear too, but AddRange puts them back after the text box in
            ' the final order.
            .Clear()
            .AddRange(New ToolStripItem() {lbl, ToolStripSrchCombo, ToolStripSrchOperatorCombo, _
                      Me.ToolStripSrchText, _
                      tsb, _
                      tsbClear})

        End With
        FillSrchCombo()
    End Sub

    ''' <summary>
    ''' Binds the field combo to GetCaseSrchList, so SelectedItem is a DataRowView and its
    ''' CaseSrchID is read by column name.
    ''' </summary>
    Private Sub FillSrchCombo()
        With ToolStripSrchCombo.ComboBox
            .DataSource = GetCaseSrchList()
            .DisplayMember = "Description"
            .ValueMember = "CaseSrchID"
            ' Leaves no field selected, so the operator list stays empty until the user picks a
            ' field.
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Builds a seven-row table pairing each searchable grid column name (CaseSrchID) with the
    ''' caption shown to the user (Description). TypeDesc is not offered because it is not a column
    ''' of the case log DataTable.
    ''' </summary>
    Friend Function GetCaseSrchList() As DataTable
        Dim dt As New DataTable
        Dim dr As DataRow

        With dt
            .Columns.Add("CaseSrchID", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr("CaseSrchID") = ColCaseNum
        dr("Description") = "File #"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("CaseSrchID") = ColBuyer1
        dr("Description") = "Buyer1"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("CaseSrchID") = ColSeller1
        dr("Description") = "Seller1"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("CaseSrchID") = ColPropCity
        dr("Description") = "Property City"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("CaseSrchID") = ColSettlementDate
        dr("Description") = "Closing Date"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("CaseSrchID") = ColFilePath
        dr("Description") = "File Path"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("CaseSrchID") = ColCreatedBy
        dr("Description") = "Created By"
        dt.Rows.Add(dr)

        Return dt
    End Function

    ''' <summary>
    ''' Resets the field combo, empties the operator list and clears the search text. The active
    ''' filter itself is reset separately by ClearFilter.
    ''' </summary>
    Private Sub ClearSearchControls()
        With ToolStripSrchCombo.ComboBox
            .SelectedIndex = -1
            .SelectedIndex = -1
        End With

        ToolStripSrchOperatorCombo.Items.Clear()
        ToolStripSrchText.Text = ""
    End Sub

    'clear the filter 
    Private Sub ClearFilter(ByVal gridDataSource As BindingSource, ByVal grd As UltraGrid)
        ' The case-type and Show filter set by SetGridFilter is kept, and a Nothing filter
        ' removes the filter expression from the binding source.
        If gridDataSource Is Nothing = False Then
            ' Only the base filter set by SetGridFilter is kept, so any search condition is
            ' dropped.
            gridDataSource.Filter = GridBaseFilter_
            grd.DataSource = gridDataSource
        End If
        'select the first row
        If grd.Rows.Count > 0 Then grd.Rows(0).Selected = True

    End Sub
    'creates the search expression
    Private Sub FilterRecord(ByVal GridDataSource As BindingSource, ByVal grd As UltraGrid, ByVal DataColumnName As String, ByVal OperatorStr As String, ByVal SearchVal As String)
        ' Builds a DataView filter expression from a column, an operator and a value, combines it
        ' with the base filter, and applies it to the binding source. Errors from a missing column
        ' or an expression the view cannot evaluate propagate to the caller; the Find handler
        ' catches them.
        Dim strFilter As String = Nothing
        Dim SearchStr As String

        ' If the column, value or operator is blank, the method does nothing and the current
        ' filter stays in place.
        If DataColumnName.Trim.Length > 0 AndAlso SearchVal.Trim.Length > 0 AndAlso OperatorStr.Trim.Length > 0 Then

            ' The value is passed through Main.FixSQLStrVariable before it is placed inside the
            ' expression.
            SearchVal = Main.FixSQLStrVariable(SearchVal)
            ' The quoting depends on the column's DataType: strings and dates are quoted, other
            ' types are not.
            If CType(GridDataSource.DataSource, DataTable).Columns.Item(DataColumnName).DataType Is Type.GetType("System.String") Then
                If OperatorStr.CompareTo(Operator_LIKE) = 0 Then
                    ' LIKE matches anywhere in the text: column BuyerName1, operator LIKE and
                    ' value Smith give "BuyerName1 LIKE '%Smith%'"; with "=" the result is
                    ' "BuyerName1 = 'Smith'".
                    SearchStr = DataColumnName & " " & OperatorStr & " '%" & SearchVal & "%'"
                Else
                    SearchStr = DataColumnName & " " & OperatorStr & " '" & SearchVal & "'"
                End If
                strFilter = SearchStr
            ElseIf CType(GridDataSource.DataSource, DataTable).Columns.Item(DataColumnName).DataType Is Type.GetType("System.DateTime") Then
                SearchStr = DataColumnName & " " & OperatorStr & " '" & SearchVal & "'"
                strFilter = SearchStr
            Else
                ' Other types are joined without spaces or quotes: a column X, operator ">=" and
                ' value 5 give "X>=5".
                strFilter = DataColumnName & OperatorStr & SearchVal
            End If

            ' The search is added to the case-type and Show filter set by SetGridFilter.
            If GridBaseFilter_ Is Nothing = False Then
                ' Both parts are wrapped in parentheses, so a base filter "InactiveFlag= a AND
                ' CaseTypeID= b" becomes "(InactiveFlag= a AND CaseTypeID= b) AND (search)", and
                ' both must hold.
                strFilter = "(" & GridBaseFilter_ & ") AND (" & strFilter & ")"
            End If

            'apply filter
            If GridDataSource Is Nothing = False Then
                ' Setting the filter replaces the previous expression, so a new search does not
                ' add to an earlier one.
                GridDataSource.Filter = strFilter
                grd.DataSource = GridDataSource
            End If
            'select first record
            If grd.Rows.Count > 0 Then
                grd.Rows(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the operator list to fit the chosen field's data type, and keeps the earlier
    ''' operator when it is still valid.
    ''' </summary>
    Private Sub ToolStripSrchCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSrchCombo.SelectedIndexChanged
        Dim aoOperators() As String
        Dim strStoreOperator As String = ""

        'Store the current operator
        If ToolStripSrchOperatorCombo.Text.Trim.Length > 0 Then
            ' The operator text is saved before Items.Clear below empties the combo.
            strStoreOperator = ToolStripSrchOperatorCombo.Text
        End If

        ToolStripSrchOperatorCombo.Items.Clear()
        'find the selected search field and check if it's a string or not
        If ToolStripSrchCombo.SelectedIndex > -1 AndAlso Not MainBinderSource Is Nothing Then

            Dim strField As String = CStr(ToolStripSrchCombo.SelectedItem("CaseSrchID"))

            'Set appropriate operators for the datatype of the selected search field
            If CType(MainBinderSource.DataSource, DataTable).Columns.Item(strField).DataType Is Type.GetType("System.String") Then
                ' String fields get only LIKE and "="; every other type gets equality and ordering
                ' comparisons.
                aoOperators = New String() {"LIKE", "="}
            Else
                aoOperators = New String() {"=", ">", ">=", "<", "<="}
            End If

            With ToolStripSrchOperatorCombo
                .Items.AddRange(aoOperators)
                If strStoreOperator.Trim.Length > 0 Then
                    ' The saved operator is selected again only if the new list contains it: "="
                    ' survives a switch from Buyer1 to Closing Date, but LIKE does not, which
                    ' leaves no operator selected.
                    .SelectedItem = strStoreOperator
                End If
            End With

        End If
    End Sub
#End Region

#End Region

    'filters the grid by case type and the active filter
    Public Sub SetGridFilter(ByVal CaseTypeID As Constants.CaseType)
        ' Called from outside to show one case type, with All showing every type. It is also
        ' called again after a Show change or an InactiveFlag edit, using SelectedCaseType. It
        ' needs the grid and MainBinderSource that Load creates.
        Dim aeActiveFilterOptions As ActiveFilterOptions
        Dim strFilter As String = Nothing

        ' The Type column is shown only when every case type is listed, because a single-type view
        ' would repeat the same value on every row.
        If grdMain_.DisplayLayout.Bands(0).Columns.Exists(ColTypeDesc) Then
            grdMain_.DisplayLayout.Bands(0).Columns(ColTypeDesc).Hidden = Not (CaseTypeID = Constants.CaseType.All)
        End If

        SelectedCaseType = CaseTypeID
        aeActiveFilterOptions = GetActiveFilter
        ' For All, no InactiveFlag condition is added; otherwise the condition compares
        ' InactiveFlag with the option's integer value.
        If aeActiveFilterOptions <> ActiveFilterOptions.All Then
            strFilter = "InactiveFlag= " & CStr(CInt(aeActiveFilterOptions))
        End If

        If CaseTypeID <> Constants.CaseType.All Then
            If strFilter Is Nothing Then
                strFilter = "CaseTypeID= " & CStr(CInt(CaseTypeID))
            Else
                strFilter = strFilter & " AND CaseTypeID= " & CStr(CInt(CaseTypeID))
            End If
        End If

        ' The expression is stored so FilterRecord and ClearFilter can build on it; it stays
        ' Nothing when both Show and case type are All.
        GridBaseFilter_ = strFilter
        ' This replaces any search filter on the binding source, although the search controls keep
        ' their text.
        MainBinderSource.Filter = strFilter
        grdMain_.DataSource = MainBinderSource
        ' The current row may have changed under the new filter, so the task grid is reloaded for
        ' whichever case log is now current.
        ReloadTaskGridData()
    End Sub

    Private Sub grdMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain_.AfterRowActivate
        ' Each time a case log row is activated, the task grid is loaded for it.
        grdMain_.ActiveRow.Selected = True
        Me.ReloadTaskGridData()
    End Sub

    'initialize the CaseLog grid
    Private Sub grdMain_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdMain_.InitializeLayout
        ' Runs when the grid binds to new data. It hides every bound column, adds an unbound Type
        ' column, and shows only the listed columns in a fixed order. The DataTable must supply
        ' each named column.
        Dim orgCols As ColumnsCollection = grdMain_.DisplayLayout.Bands(0).Columns

        'enable update
        grdMain_.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True

        ' Columns not named below, such as CaseLogID and CaseTypeID, stay hidden.
        For Each c As UltraGridColumn In orgCols
            c.Hidden = True
        Next

        'insert type description column
        Dim col As UltraGridColumn
        ' TypeDesc is unbound; its cells are filled row by row in grdMain_InitializeRow, and
        ' disabled activation keeps them from being edited.
        col = orgCols.Insert(0, ColTypeDesc)
        col.Header.Caption = "Type"
        col.Header.VisiblePosition = 0
        col.CellActivation = Activation.Disabled
        col.CellClickAction = CellClickAction.EditAndSelectText

        col = orgCols.Item(ColCaseNum)
        col.Header.Caption = "File #"
        col.Header.VisiblePosition = 1
        col.Hidden = False
        col.CellClickAction = CellClickAction.EditAndSelectText


        col = orgCols.Item(ColBuyer1)
        col.Header.Caption = "Buyer1"
        col.Header.VisiblePosition = 2
        col.Hidden = False
        col.CellClickAction = CellClickAction.EditAndSelectText


        col = orgCols.Item(ColSeller1)
        col.Header.Caption = "Seller1"
        col.Header.VisiblePosition = 3
        col.Hidden = False
        col.CellClickAction = CellClickAction.EditAndSelectText


        col = orgCols.Item(ColPropCity)
        col.Header.Caption = "Property City"
        col.Header.VisiblePosition = 4
        col.Hidden = False
        col.CellClickAction = CellClickAction.EditAndSelectText

        col = orgCols.Item(ColSettlementDate)
        col.Header.Caption = "Closing Date"
        col.Style = ColumnStyle.Date
        ' The grid sorts by closing date, most recent first.
        col.SortIndicator = SortIndicator.Descending
        col.Width = 90
        col.Header.VisiblePosition = 5
        col.Hidden = False
        col.CellClickAction = CellClickAction.EditAndSelectText
        col.CellDisplayStyle = CellDisplayStyle.FormattedText

        col = orgCols.Item(ColFilePath)
        col.Header.Caption = "File Path"
        col.Header.VisiblePosition = 6
        col.Hidden = False


        col = orgCols.Item(ColCreatedBy)
        col.Header.Caption = "Created By"
        col.Header.VisiblePosition = 7
        col.Hidden = False
        col.CellClickAction = CellClickAction.EditAndSelectText

        col = orgCols.Item(colInactiveFlag)
        col.Header.Caption = FilterInactive
        col.Header.VisiblePosition = 8
        col.Hidden = False
        col.CellClickAction = CellClickAction.CellSelect

        ' A layout reinitialization resets the search field and text, while the operator list and
        ' binding source filter are left as they are.
        ToolStripSrchCombo.ComboBox.SelectedIndex = -1
        ToolStripSrchText.Text = ""

    End Sub
    Private Sub grdMain_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdMain_.InitializeRow
        Dim orgBand As Infragistics.Win.UltraWinGrid.UltraGridBand = grdMain_.DisplayLayout.Bands(0)
        ' The type description is filled only on a row's first initialization, only for the top
        ' band, and only when CaseTypeID has a non-blank value.
        If e.ReInitialize = False AndAlso _
        e.Row.Band Is orgBand AndAlso _
        e.Row.Cells.Item("CaseTypeID").Value.ToString.Trim.Length > 0 Then
            e.Row.Cells.Item(ColTypeDesc).Value = _
            GetCaseTypeDescription(CType(e.Row.Cells.Item("CaseTypeID").Value, Constants.CaseType))
        End If
    End Sub



    'called when the inactive flag changes
    Private Sub grdMain_OnCellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdMain_.CellChange
        Dim uCell As UltraGridCell = grdMain_.ActiveCell
        If uCell.Column.Key = colInactiveFlag Then

        End If
    End Sub

    Private Sub grdMain_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdMain_.AfterCellUpdate
        If grdMain_.ActiveCell Is Nothing = False Then
            Dim uCell As UltraGridCell = grdMain_.ActiveCell
            If uCell.Column.Key = colInactiveFlag Then
                ' The cell edit is committed to the DataRow before Update saves it. The data is
                ' then reloaded and the filter reapplied, so a row marked inactive while Show is
                ' Active drops out of the view.
                MainBinderSource.CurrencyManager.EndCurrentEdit()
                CaseLogBO_.Update()
                ReloadGridData()
                SetGridFilter(SelectedCaseType)
            End If

        End If

    End Sub
#Region "CaseLog ToolStrip Events"
    'Remove/print
    Private Sub CaseLogToolStrip__ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles CaseLogToolStrip_.ItemClicked
        ' It keeps its empty default if reading the current row throws before the delete starts.
        Dim guid_memo_id As Guid
        Select Case e.ClickedItem.Name
            Case MenuRemove
                ' Button2 (No) is the default, so pressing Enter does not delete.
                If MessageBox.Show("Are you sure you want to delete selected record?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' Reading CaseLogID here throws if there is no current row, and the Catch
                        ' shows the message without attempting the delete.
                        guid_memo_id = CType(CType(Me.MainBinderSource.Current, System.Data.DataRowView).Row("CaseLogID"), Guid)

                        Me.DeleteCaseLog()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        RefreshCaseLogGrid(guid_memo_id)
                    End Try
                End If

            Case MenuPrint
                Try
                    ' Prints the whole DataTable loaded for the current Show option, not only the
                    ' rows left visible by the type or search filter.
                    PrintData(CaseLogBO_.DataTable, PrintBase.PrintType.CaseLog)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try


            Case SrchFind 'Find
                With Me.ToolStripSrchCombo
                    ' Find acts only when a field, an operator and non-blank text are all present;
                    ' otherwise the click is ignored.
                    If .SelectedIndex > -1 AndAlso ToolStripSrchText.Text.Trim.Length > 0 AndAlso ToolStripSrchOperatorCombo.Text.Trim.Length > 0 Then
                        Try
                            FilterRecord(MainBinderSource, grdMain_, CType(.SelectedItem("CaseSrchID"), String), ToolStripSrchOperatorCombo.Text, ToolStripSrchText.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                End With

            Case SrchClear
                ' The filter is reset first, then the controls; clearing the field combo empties
                ' the operator list through its change handler.
                ClearFilter(MainBinderSource, grdMain_)
                ClearSearchControls()

        End Select
    End Sub

    ''' <summary>
    ''' A Show change reloads data from the provider with the new option, then reapplies the base
    ''' filter for the last selected case type.
    ''' </summary>
    Private Sub ToolStripFilterCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripFilterCombo.SelectedIndexChanged
        'reload the grid based on the selected filter
        ReloadGridData()
        SetGridFilter(SelectedCaseType)
    End Sub
#End Region

#Region " Grid Menu "
    'MainBinderSource is the binding source for the "CaseLog"s table
    'when the list changes ( record added/deleted ) we enable/disable
    'the remove menu item based on the number of remaining CaseLogs
    Private Sub MainBinderSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles MainBinderSource.ListChanged
        ' Count reflects the filtered view, so a search that matches nothing disables Remove until
        ' rows are visible again.
        Me.CaseLogToolStrip_.Items.Item(MenuRemove).Enabled = (MainBinderSource.Count > 0)
    End Sub
#End Region

#Region "Task tool strip event"
    'Printing only (no editing)
    Private Sub TaskListToolStrip__ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TaskToolStrip_.ItemClicked
        Select Case e.ClickedItem.Name
            Case MenuPrint
                Try
                    ' Prints the task table loaded for the current case log, which holds no rows
                    ' when the provider returns none for Guid.Empty.
                    PrintData(CaseLogTaskListBO_.DataTable, PrintBase.PrintType.CaselogTaskList)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try


        End Select
    End Sub
#End Region

#Region "Grid Print"

    ''' <summary>
    ''' Shows a modal print preview for the table and disposes of it when it closes. Exceptions are
    ''' rethrown to the caller's message box, and the wait cursor is always restored.
    ''' </summary>
    Private Sub PrintData(ByVal dt As DataTable, ByVal Type As PrintBase.PrintType)
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim _frmPrintPreview As New Print.frmTextControl(dt, Type)
            _frmPrintPreview.ShowDialog()
            _frmPrintPreview.Dispose()
        Catch ex As Exception
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

    Private Sub grdTasks_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTasks_.InitializeLayout
        Dim orgCols As ColumnsCollection = grdTasks_.DisplayLayout.Bands(0).Columns

        'enable update
        grdTasks_.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True

        For Each c As UltraGridColumn In orgCols
            c.Hidden = True
        Next

        Dim col As UltraGridColumn

        'now this column is set to visible
        col = orgCols.Item("Status")
        col.Header.Caption = "Status"
        col.Header.VisiblePosition = 1
        ' Status is shown as a check box, and is positioned first among the visible task columns.
        col.Style = ColumnStyle.CheckBox
        col.Hidden = False
        col.Width = 15

        col = orgCols.Item("Description")
        col.Header.Caption = "Description"
        col.Header.VisiblePosition = 2
        col.Hidden = False

        col = orgCols.Item("Assigned")
        col.Header.Caption = "Assigned"
        col.Header.VisiblePosition = 3
        col.Hidden = False
        col.Width = 40

        col = orgCols.Item("TaskPriorityTypeID")
        col.Header.Caption = "Priority"
        col.Header.VisiblePosition = 4
        col.CellClickAction = CellClickAction.EditAndSelectText
        col.CellDisplayStyle = CellDisplayStyle.FormattedText

        col.Hidden = False
        col.Width = 20


        col = orgCols.Item("DueDate")
        col.Header.Caption = "Due Date"
        col.Width = 90
        col.Header.VisiblePosition = 5
        col.CellClickAction = CellClickAction.EditAndSelectText
        col.CellDisplayStyle = CellDisplayStyle.FormattedText
        col.Hidden = False
        col.Width = 25

        col = orgCols.Item("Notes")
        col.Header.Caption = "Notes"
        col.Header.VisiblePosition = 6
        col.Hidden = False

    End Sub

    Private Sub grdTasks_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdTasks_.InitializeRow
        Dim orgBand As Infragistics.Win.UltraWinGrid.UltraGridBand = grdTasks_.DisplayLayout.Bands(0)

        If e.ReInitialize = False AndAlso _
        e.Row.Band Is orgBand Then
            e.Row.Cells.Item("TaskPriorityTypeID").Style = ColumnStyle.DropDownList
            ' Each new row gets its own value list, so the cell shows priority descriptions while
            ' storing TaskPriorityTypeID. The provider is queried once per row.
            e.Row.Cells.Item("TaskPriorityTypeID").ValueList = Me.GetTaskPriorityValueList()

        End If
    End Sub

    Private Function GetTaskPriorityValueList() As Infragistics.Win.IValueList
        Dim valueList As New Infragistics.Win.ValueList
        Dim dt As DataTable = moDataProvider_.GetTaskPriorityTypeList
        Dim dr As DataRow
        For Each dr In dt.Rows
            ' The list's data values are TaskPriorityTypeID and its display text is Description,
            ' taken from the provider's priority table.
            valueList.ValueListItems.Add(dr.Item("TaskPriorityTypeID"), dr.Item("Description").ToString)
        Next

        Return valueList
    End Function

    Private Sub pnlMain__Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
End Class
