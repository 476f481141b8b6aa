' A task-list editor control that shows the master tasks for one case type in an Infragistics grid
' and lets the user add, remove and edit them. On Load it resolves the data provider from the
' Registrar, builds the toolstrip and grid, creates the binding source and loads the data.
' SetGridFilter changes the case type, sets the instruction label and reloads. Every reload
' replaces both the task business object and the grid's data through MainBinderSource. Changes
' reach storage only through the business object's Update, which runs after a delete, when the
' control loses focus, or through SaveData.
Option Explicit On
Option Strict On
Public Class MasterTaskListGrid
    ''' <summary>
    ''' Set from the Registrar plugin on the first Load. Every reload and priority-list lookup goes
    ''' through it, so those calls need Load to have run first.
    ''' </summary>
    Private moDataProvider_ As Data.IDataProvider

#Region " Constants "
    ''' <summary>
    ''' Each constant is both the button text and the item Name, and ItemClicked dispatches on Name.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const MenuRemove As String = "Remove"

    ''' <summary>
    ''' These must match column names in the task DataTable, because InitializeLayout indexes
    ''' columns by them. ColTaskPriorityTypeID and ColDescription also name the columns read from
    ''' the priority-type table.
    ''' </summary>
    Private Const ColStatus As String = "Status"
    Private Const ColDescription As String = "Description"
    Private Const ColAssigned As String = "Assigned"
    Private Const ColTaskPriorityTypeID As String = "TaskPriorityTypeID"
    Private Const ColDueDate As String = "DueDate"
    Private Const ColNotes As String = "Notes"

#End Region

#Region " Members "
    Private WithEvents grdMain As Infragistics.Win.UltraWinGrid.UltraGrid
    ''' <summary>
    ''' Replaced on every ReloadGridData. Add, Insert and Update act on whichever instance is
    ''' current.
    ''' </summary>
    Private MasterTaskListBO_ As BO.MasterTask
    Private CaseTypeView_ As BO.CaseTypeView

    Private WithEvents TaskListToolStrip_ As ToolStrip
    Private WithEvents MainBinderSource As BindingSource
    ''' <summary>
    ''' Holds the enum's default value until SetGridFilter is called, so the first Load queries with
    ''' that value.
    ''' </summary>
    Private SelectedCaseType As Constants.CaseType

#End Region

    Private Sub MasterTaskListGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), Data.IDataProvider)
        End If
        ' MainBinderSource must exist before ReloadGridData assigns its DataSource. The toolstrip
        ' must exist before the binding source raises ListChanged, whose handler enables or
        ' disables the Remove item.
        InitTaskListToolStrip()
        InitMainGrid()
        MainBinderSource = New BindingSource
        ReloadGridData()

    End Sub

    Private Sub ReloadGridData()
        ' Each call fetches a new business object and rebinds the grid, which raises
        ' InitializeLayout again and InitializeRow for every row.
        MasterTaskListBO_ = moDataProvider_.GetMasterTaskBO(SelectedCaseType)
        MainBinderSource.DataSource = MasterTaskListBO_.DataTable
        grdMain.DataSource = MainBinderSource
    End Sub

    Private Sub InitMainGrid()
        ' The guard keeps the grid from being built twice. Main.InitGrid runs after these local
        ' overrides.
        If grdMain Is Nothing Then
            grdMain = New Infragistics.Win.UltraWinGrid.UltraGrid()
            grdMain.Dock = DockStyle.Fill
            With grdMain.DisplayLayout.Override
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.VisibleIndex
                .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
                .RowSelectorWidth = 32
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            End With
            Me.pnlMasterTasks.Controls.Add(grdMain)
            ' Bringing the Fill-docked grid to the front makes it dock last, so it takes only the
            ' space below the Top-docked toolstrip.
            grdMain.BringToFront()
            Main.InitGrid(grdMain)
        End If
    End Sub

    Private Sub InitTaskListToolStrip()
        TaskListToolStrip_ = New ToolStrip
        With TaskListToolStrip_
            .Dock = DockStyle.Top
            .BackColor = SystemColors.GradientInactiveCaption
        End With

        Me.pnlMasterTasks.Controls.Add(TaskListToolStrip_)

        ' The separator is added first, so it sits ahead of the Add and Remove buttons.
        Dim Separator As New ToolStripSeparator
        TaskListToolStrip_.Items.Add(Separator)
        ' Items.Add(text, image) returns the new item, and its Name is set so ItemClicked can
        ' match it.
        Dim MenuItem As ToolStripItem = TaskListToolStrip_.Items.Add(MenuAdd, Registrar.Instance().GetImage("imgAddSmall"))
        MenuItem.Name = MenuAdd

        MenuItem = TaskListToolStrip_.Items.Add(MenuRemove, Registrar.Instance().GetImage("imgRemoveSmall"))
        MenuItem.Name = MenuRemove
    End Sub

    Public Sub SetGridFilter(ByVal CaseTypeID As Constants.CaseType)
        ' Stored before the reload so that GetMasterTaskBO and the later AddNew or Insert calls
        ' use this case type. Only HUD and REF change the label; any other value keeps the
        ' previous text.
        SelectedCaseType = CaseTypeID

        Select Case SelectedCaseType
            Case Constants.CaseType.HUD
                lblMessage.Text = "Create your own 'default' task list to attach to each new purchase file you create. You can edit the program’s task list, remove tasks and add new tasks. Leave Status, Due Date and Notes blank as these will be updated as part of the case file."
            Case Constants.CaseType.REF
                lblMessage.Text = "Create your own 'default' task list to attach to each new refinance file you create. You can edit the program’s task list, remove tasks and add new tasks. Leave Status, Due Date and Notes blank as these will be updated as part of the case file."
        End Select

        ReloadGridData()
    End Sub

#Region " Task List Grid Sub-Routines "

    Private Function GetCurrentTaskID() As Guid
        ' Current is Nothing when the list is empty, and then Guid.Empty is returned. Otherwise
        ' the row must hold a Guid in MasterTaskID.
        If MainBinderSource.Current IsNot Nothing Then
            Dim Row As DataRow = CType(MainBinderSource.Current, DataRowView).Row
            Return CType(Row("MasterTaskID"), Guid)
        Else
            Return Guid.Empty
        End If
    End Function

    Private Sub DeleteTask()
        ' RemoveCurrent removes the current row from the bound DataTable, and EndEdit commits it.
        ' Update then writes the change to storage. The Remove handler reloads afterwards.
        With MainBinderSource
            .RemoveCurrent()
            .EndEdit()
        End With
        MasterTaskListBO_.Update()
    End Sub

#End Region

#Region " Main Grid Event Handlers "
    Private Sub grdMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.AfterRowActivate
        ' Selecting the active row keeps the highlighted selection in step with keyboard or mouse
        ' activation.
        grdMain.ActiveRow.Selected = True
    End Sub

    Private Sub grdMain_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdMain.InitializeLayout
        ' Every column is hidden first, so only the six configured below show, at visible
        ' positions 1 through 6. A missing name makes Columns(name) fail.
        Dim Columns = grdMain.DisplayLayout.Bands(0).Columns
        grdMain.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True

        Dim column As Infragistics.Win.UltraWinGrid.UltraGridColumn
        For Each column In Columns
            column.Hidden = True
        Next

        ' Status
        With Columns(ColStatus)
            .Header.Caption = ColStatus
            .Header.VisiblePosition = 1
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Width = 15
        End With

        ' Description
        With Columns(ColDescription)
            .Header.Caption = ColDescription
            .Header.VisiblePosition = 2
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        End With

        ' Assigned
        With Columns(ColAssigned)
            .Header.Caption = ColAssigned
            .Header.VisiblePosition = 3
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .Width = 40
        End With

        ' Priority
        With Columns(ColTaskPriorityTypeID)
            .Header.Caption = "Priority"
            ' The column is styled as a drop-down here, but its choices are attached row by row in
            ' InitializeRow.
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .Header.VisiblePosition = 4
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .Width = 20
        End With

        ' Due Date
        With Columns(ColDueDate)
            ' Width is assigned twice, and the later value of 25 is the one left in effect.
            .Header.Caption = "Due Date"
            .Width = 90
            .Header.VisiblePosition = 5
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.FormattedText
            .Hidden = False
            .Width = 25
        End With

        ' Notes
        With Columns(ColNotes)
            .Header.Caption = ColNotes
            .Header.VisiblePosition = 6
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect

        End With

    End Sub

    Private Sub grdMain_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdMain.InitializeRow
        Dim Band = grdMain.DisplayLayout.Bands(0)
        ' ReInitialize is False only the first time a row is initialized. The band test limits
        ' this to top-level rows. Each row gets its own freshly queried ValueList, so 20 rows mean
        ' 20 GetTaskPriorityTypeList calls.
        If Not e.ReInitialize AndAlso e.Row.Band Is Band Then

            e.Row.Cells(ColTaskPriorityTypeID).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            e.Row.Cells(ColTaskPriorityTypeID).ValueList = GetTaskPriorityValueList()
        End If
    End Sub

#End Region

#Region " Task List Tool Strip Event Handlers "
    Private Sub TaskListToolStrip__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TaskListToolStrip_.ItemClicked
        Dim ItemName As String = e.ClickedItem.Name
        Select Case ItemName
            Case MenuAdd
                Try
                    ' With no current row, a task is appended with AddNew. Otherwise Insert
                    ' receives the current row's MasterTaskID. Unlike Remove, this branch does not
                    ' reload the grid, and any failure is shown in a message box.
                    If MainBinderSource.Current Is Nothing Then
                        MasterTaskListBO_.AddNew(SelectedCaseType)
                    Else
                        Dim CurrentMasterTaskID As Guid = CType(CType(MainBinderSource.Current, DataRowView).Row("MasterTaskID"), Guid)
                        MasterTaskListBO_.Insert(SelectedCaseType, CurrentMasterTaskID)
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally

                End Try
            Case MenuRemove
                ' Button2 (No) is the default, so pressing Enter does not delete. Finally reloads
                ' whether or not the delete succeeded, so the grid shows the business object's
                ' state afterwards.
                Dim Result As DialogResult = MessageBox.Show("Are you sure you want to delete selected record?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If Result = System.Windows.Forms.DialogResult.Yes Then
                    Try
                        DeleteTask()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        ReloadGridData()
                    End Try
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Raised on adds, deletes and DataSource resets. For example, a reload that returns zero rows
    ''' sets Count to 0 and disables Remove; Add is never disabled.
    ''' </summary>
    Private Sub MainBinderSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles MainBinderSource.ListChanged
        ' only enable the Remove button when the list has items
        TaskListToolStrip_.Items(MenuRemove).Enabled = MainBinderSource.Count > 0
    End Sub

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Maps each stored TaskPriorityTypeID to its Description text for display. An empty table
    ''' gives an empty list.
    ''' </summary>
    Private Function GetTaskPriorityValueList() As Infragistics.Win.IValueList
        Dim TaskPriorityTypeList As New Infragistics.Win.ValueList
        Dim Table As DataTable

        Table = moDataProvider_.GetTaskPriorityTypeList()

        For Each ResultRow As DataRow In Table.Rows
            TaskPriorityTypeList.ValueListItems.Add(ResultRow(ColTaskPriorityTypeID), ResultRow(ColDescription).ToString())
        Next

        Return TaskPriorityTypeList
    End Function
    ''' <summary>
    ''' Losing focus persists pending edits through SaveData.
    ''' </summary>
    Private Sub MasterTaskListGrid_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        SaveData()
    End Sub

    ''' <summary>
    ''' Depends on MasterTaskListBO_, which is set only after the first ReloadGridData.
    ''' </summary>
    Public Sub SaveData()
        MasterTaskListBO_.Update()
    End Sub
End Class
