' A user control that lists a purchase's tasks in an Infragistics grid with a toolstrip to add,
' remove and print tasks. On Load it gets the data provider from the registrar, builds the
' toolstrip and grid inside pnlTasks_, and binds a BindingSource over the purchase's task data
' view. Filtering, insertion position and deletion all work through that BindingSource's Filter,
' Position and Current. Grid layout events hide every column except six and give the priority
' column a drop-down filled from the provider's priority table. Toolstrip clicks are dispatched by
' item Name.
Imports Microsoft.VisualBasic
Imports System.Collections.Generic
Imports System.Data
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms
Imports ElbeZa.HUD.BO
Public Class TaskListGrid
    ''' <summary>
    ''' Set only by the constructor; its GroupTasks supplies the grid rows and receives inserts and
    ''' deletes.
    ''' </summary>
    Private ParentBO_ As ElbeZa.HUD.BO.Purchase
    ''' <summary>
    ''' Resolved on Load only when still Nothing; used for the case manager and the priority lookup
    ''' table.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.HUD.Data.IDataProvider
    ''' <summary>
    ''' Each constant is both the item's text and its Name, and ItemClicked and the ListChanged
    ''' lookup match on Name, so renaming one changes all three.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const MenuRemove As String = "Remove"
    Private Const MenuPrint As String = "Print"
    Private WithEvents grdMain As Infragistics.Win.UltraWinGrid.UltraGrid
    Private CaseTypeView_ As CaseTypeView
    Private WithEvents TaskListToolStrip_ As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Declared WithEvents so ListChanged can enable or disable the Remove item as rows come and
    ''' go.
    ''' </summary>
    Private WithEvents BinderSource As BindingSource
#Region "Constructors"
    ''' <summary>
    ''' Only stores the parent; the grid, toolstrip and BindingSource do not exist until Load, so
    ''' SetGridFilter needs Load to have run first.
    ''' </summary>
    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
        MyBase.New()
        InitializeComponent()
        ParentBO_ = Parent
    End Sub
#End Region
#Region "Control Events"
    Private Sub TaskListGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), ElbeZa.HUD.Data.IDataProvider)
        End If
        ' The toolstrip is built first because the ListChanged handler, raised once BinderSource
        ' gets data, looks up its Remove item.
        Me.InitTaskListToolStrip()
        InitMainGrid()
        BinderSource = New BindingSource
        ReloadGridData()
    End Sub
    ''' <summary>
    ''' Re-reads the task data view and rebinds the grid; called after a delete so the grid shows
    ''' the current task set.
    ''' </summary>
    Private Sub ReloadGridData()
        BinderSource.DataSource = ParentBO_.GroupTasks.GetDataView
        Me.grdMain.DataSource = Me.BinderSource
    End Sub
    Private Sub InitMainGrid()
        ' The guard keeps a second Load from adding another grid to the panel.
        If grdMain Is Nothing Then
            Me.grdMain = New Infragistics.Win.UltraWinGrid.UltraGrid
            Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
            Me.grdMain.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
            Me.grdMain.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
            Me.pnlTasks_.Controls.Add(Me.grdMain)
            ' Bringing the Fill-docked grid to the front makes it dock last, so it takes the space
            ' left below the Top-docked toolstrip.
            Me.grdMain.BringToFront()
            Main.InitGrid(Me.grdMain)
            ' These overrides come after the shared init call, so they are the values in effect.
            With Me.grdMain.DisplayLayout.Override
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.VisibleIndex
                .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
                .RowSelectorWidth = 32
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
            End With
        End If
    End Sub

    Private Sub InitTaskListToolStrip()
        Dim overflowItem As ToolStripItem
        TaskListToolStrip_ = New ToolStrip()
        ' 
        ' TaskListToolStrip_
        ' 
        With Me.TaskListToolStrip_
            .Dock = DockStyle.Top
            .BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        End With
        Me.pnlTasks_.Controls.Add(Me.TaskListToolStrip_)

        Dim ToolStripSeparator As New ToolStripSeparator
        ' The separator is added before the three buttons, so it sits at the start of the strip.
        Me.TaskListToolStrip_.Items.Add(ToolStripSeparator)
        ' 
        ' tssAdd
        ' 
        overflowItem = Me.TaskListToolStrip_.Items.Add(MenuAdd, Registrar.Instance().GetImage("imgAdd"))
        overflowItem.Name = MenuAdd
        ' 
        ' tssDelete
        ' 
        overflowItem = Me.TaskListToolStrip_.Items.Add(MenuRemove, Registrar.Instance().GetImage("imgDelete"))
        overflowItem.Name = MenuRemove
        ' 
        ' tssPrintPreview
        ' 
        overflowItem = Me.TaskListToolStrip_.Items.Add(MenuPrint, Registrar.Instance().GetImage("imgPrintPreview"))
        overflowItem.Name = MenuPrint
    End Sub
    Dim SelectedCaseType As Constants.CaseType
    ''' <summary>
    ''' Passing Nothing, which for an enum is the zero value, clears the filter and shows every row;
    ''' a case type with value 3 gives the filter "CaseTypeID= 3".
    ''' </summary>
    Public Sub SetGridFilter(ByVal CaseTypeID As Constants.CaseType)
        Dim Filter As String = Nothing
        SelectedCaseType = CaseTypeID
        If (CaseTypeID <> Nothing) Then
            Filter = "CaseTypeID= " & CStr(CaseTypeID)
        End If
        Me.BinderSource.Filter = Filter
        Me.grdMain.DataSource = Me.BinderSource
    End Sub
    Private Function GetCurrentTaskID() As Guid
        If Not Me.BinderSource.Current Is Nothing Then
            Dim row As DataRow
            row = CType(Me.BinderSource.Current, DataRowView).Row
            Return CType(row.Item("TaskID"), Guid)
        End If
        Return Guid.Empty
    End Function
    ''' <summary>
    ''' Takes the TaskID of the BindingSource's current row; with no current row the cast yields
    ''' Nothing and reading Row throws, which the Remove handler catches and reports.
    ''' </summary>
    Private Sub DeleteTask()
        Dim row As DataRow
        Dim returnID As Guid
        row = CType(Me.BinderSource.Current, DataRowView).Row
        returnID = CType(row.Item("TaskID"), Guid)
        Me.ParentBO_.GroupTasks.Delete(returnID)
    End Sub

    ''' <summary>
    ''' Keeps selection in step with activation, so the highlighted row is the active one.
    ''' </summary>
    Private Sub grdMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.AfterRowActivate
        Me.grdMain.ActiveRow.Selected = True
    End Sub
    ''' <summary>
    ''' Hides every bound column, then shows six in a fixed order; the data view must contain each
    ''' of these six names or the Item lookup fails.
    ''' </summary>
    Private Sub grdMain_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdMain.InitializeLayout
        Dim cols As Infragistics.Win.UltraWinGrid.ColumnsCollection = Me.grdMain.DisplayLayout.Bands(0).Columns

        Me.grdMain.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
        Dim columnEnum As Infragistics.Win.UltraWinGrid.ColumnEnumerator = cols.GetEnumerator
        While columnEnum.MoveNext
            columnEnum.Current.Hidden = True
        End While
        With cols.Item("Status")
            .Header.Caption = "Status"
            .Header.VisiblePosition = 1
            ' Status shows as a check box.
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .Width = 15
        End With
        With cols.Item("Description")
            .Header.Caption = "Description"
            .Header.VisiblePosition = 2
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        End With
        With cols.Item("Assigned")
            .Header.Caption = "Assigned"
            .Header.VisiblePosition = 3
            .Hidden = False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .Width = 40
        End With

        ' The drop-down style is set here, but its values are attached per row in InitializeRow.
        With cols.Item("TaskPriorityTypeID")
            .Header.Caption = "Priority"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .Header.VisiblePosition = 4
            .Hidden = False
            .Width = 20
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        End With
        With cols.Item("DueDate")
            .Header.Caption = "Due Date"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Date
            .Width = 30
            .Header.VisiblePosition = 5
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .Hidden = False
        End With
        With cols.Item("Notes")
            .Header.Caption = "Notes"
            .Header.VisiblePosition = 6
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .Hidden = False
        End With

    End Sub
    Private Sub grdMain_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdMain.InitializeRow
        Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand = Me.grdMain.DisplayLayout.Bands(0)
        ' Only first-time initialization of top-band rows is handled, so a row's value list is not
        ' rebuilt on reinitialization; each new row still gets its own list and provider query.
        If Not e.ReInitialize AndAlso Object.ReferenceEquals(e.Row.Band, band) Then
            e.Row.Cells("TaskPriorityTypeID").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            e.Row.Cells("TaskPriorityTypeID").ValueList = GetTaskPriorityValueList()
        End If
    End Sub

    Private Sub TaskListToolStrip__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TaskListToolStrip_.ItemClicked
        Dim itemClicked As System.Windows.Forms.ToolStripItem = e.ClickedItem
        Select Case itemClicked.Name
            Case MenuAdd
                ' Inserts just after the current row: with the current row at position 2 the index
                ' is 3, and with an empty list Position is -1, so the index is 0.
                Me.ParentBO_.GroupTasks.Insert(moDataProvider_.CaseManager.LoadedFileType, Me.BinderSource.Position + 1)
                ' 
                ' tssDelete
                ' 
            Case MenuRemove
                ' Button2 makes No the default, so pressing Enter does not delete.
                If MessageBox.Show("Are you sure you want to delete selected record?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Try
                        Dim returnId As Guid = CType(CType(Me.BinderSource.Current, DataRowView).Row("TaskID"), Guid)
                        DeleteTask()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        ' Runs whether or not the delete failed, so the grid is always rebound to
                        ' the task data.
                        ReloadGridData()
                    End Try
                End If
            Case MenuPrint
                Try
                    PrintTaskList()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Prints the case manager's purchase tasks as a full data table, apart from the grid's filter;
    ''' ShowDialog blocks until the form closes, then the form is disposed.
    ''' </summary>
    Private Sub PrintTaskList()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim frmPrint As ElbeZa.HUD.Print.frmTextControl
            frmPrint = New ElbeZa.HUD.Print.frmTextControl(moDataProvider_.CaseManager.PurchaseBO.GroupTasks.GetDataTable, ElbeZa.HUD.BO.PrintBase.PrintType.TaskList)
            With frmPrint
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            ' Rethrows to the click handler, which shows the message; Finally still restores the
            ' cursor.
            Throw
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Count is the number of rows the filter lets through, so Remove is disabled whenever no rows
    ''' are visible.
    ''' </summary>
    Private Sub MainBinderSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BinderSource.ListChanged
        'Update task list toolstrip accordingly
        Me.TaskListToolStrip_.Items(MenuRemove).Enabled = Me.BinderSource.Count > 0
    End Sub
    ''' <summary>
    ''' Maps each TaskPriorityTypeID value to its Description text, so the cell stores the ID while
    ''' showing the description.
    ''' </summary>
    Private Function GetTaskPriorityValueList() As Infragistics.Win.IValueList
        Dim vl As New Infragistics.Win.ValueList
        Dim dt As DataTable = moDataProvider_.GetTaskPriorityTypeList()
        For Each row As DataRow In dt.Rows
            vl.ValueListItems.Add(row.Item("TaskPriorityTypeID"), row.Item("Description").ToString)
        Next
        Return vl
    End Function
#End Region
End Class
