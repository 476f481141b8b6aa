' Shows a case's assets in a two-level grid of group rows and record rows, with a toolbar to add,
' edit, delete, expand, collapse and open an asset distribution view, plus bound total fields and
' endnote buttons. The constructor finds the data provider plugin, takes its CaseManager, and
' builds the toolbar and an empty grid. RefreshControl then fetches the PartE object, binds the
' grid to its assets DataSet, binds the totals and notes, and sets the endnote button images.
' InitializeLayout shapes the root band Table1 and the child band RelateID, and InitializeRow sets
' how each record row looks. Add, edit and delete store the active row's GroupID in Group_, so
' that RefreshAssetGrid can reopen that group after rebinding; it then clears Group_.
Namespace Controls
''' <summary>
''' Implements ICISControl, whose RefreshControl loads the data. Constructing the control only
''' builds the toolbar and a grid with no data.
''' </summary>
Public Class ucAssets
    Implements ICISControl

#Region " Declarations "

    Public Event OnAssetsChanged()

    ''' <summary>
    ''' Supplies the PartE assets object, the plaintiff and defendant info used for the title list,
    ''' and the endnote text. It is taken from the data provider in the constructor.
    ''' </summary>
    Private CaseManager_ As CIS.BO.CaseManager

    ''' <summary>
    ''' Found through the Registrar plugin lookup. It also supplies the title and status lookup
    ''' tables.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider

    ''' <summary>
    ''' Replaced on each RefreshControl. WithEvents lets PartEBO__OnTotalsChanged rebind the totals
    ''' when this object raises OnTotalsChanged. The totals and notes bind to this instance, so
    ''' replacing it without calling MapTotalControls leaves them bound to the old one.
    ''' </summary>
    Private WithEvents AssetsLibilityBO_ As BO.PartE


#Region " Constant Declarations "
    ''' <summary>
    ''' Toolbar item names. ItemClicked chooses its action by these names, and AfterRowActivate
    ''' finds the Edit and Delete items by them, so a renamed value must still match in both places.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuDelete As String = "Delete"
    Private Const MenuShowAll As String = "ShowAll"
    Private Const MenuCloseAll As String = "CloseAll"
    Private Const MenuAssetDistribution As String = "AssetDistribution"

    ''' <summary>
    ''' Key of the unbound button column added to the child band. ClickCellButton and InitializeRow
    ''' find the column by this key.
    ''' </summary>
    Private Const ColEndNote As String = "EndNote"
#End Region

    ''' <summary>
    ''' Created in code by InitGridToolStrip. WithEvents connects ItemClicked to
    ''' ToolStripGrid__ItemClicked once the field is assigned.
    ''' </summary>
    Private WithEvents ToolStripGrid_ As ToolStrip

#Region " Grid variable declaration "

    ''' <summary>
    ''' Recreated by InitAssetGrid. WithEvents connects the grdAsset_ handlers to whichever grid the
    ''' field currently holds.
    ''' </summary>
    Private WithEvents grdAsset_ As Infragistics.Win.UltraWinGrid.UltraGrid
    ''' <summary>
    ''' Sits between the assets DataSet and the grid. Its DataSource is assigned again on every
    ''' RefreshAssetGrid.
    ''' </summary>
    Private WithEvents AssetDataBinder_ As BindingSource

#End Region

#End Region

    ''' <summary>
    ''' Raised after every delete attempt, whether it was confirmed, cancelled or failed.
    ''' </summary>
    Public Event AfterCellUpdate()

    ''' <summary>
    ''' Group to reopen after the next RefreshAssetGrid. It is set from the active row's GroupID
    ''' before an edit or delete, and reset to Nothing once it has been used.
    ''' </summary>
    Private Group_ As CIS.Common.AssetGroup = Nothing

#Region " Public Methods & Contracts "

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If moDataProvider_ Is Nothing Then
            ' The plugin is found by its registered name and cast to IDataProvider, so the
            ' registered object must implement that interface.
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), CIS.Data.IDataProvider)
        End If
        CaseManager_ = moDataProvider_.CaseManager()

        AssetDataBinder_ = New BindingSource()

        ' Builds the toolbar before the grid. No data is bound until RefreshControl runs.
        Me.InitControl()

    End Sub

    ''' <summary>
    ''' Refresh the control
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        '' Refresh the assets information
        Me.AssetsLibilityBO_ = Me.CaseManager_.PartE()
        ' Order matters here. The grid is rebound first, then the totals and notes are bound to
        ' the new PartE object, then the endnote button images are read from the current notes.
        Me.RefreshAssetGrid()
        Me.MapTotalControls()
        Me.SetImages()
    End Sub

#End Region

#Region " Private Methods & Functions "

    ''' <summary>
    ''' Intialize the control
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitControl()
        Me.InitGridToolStrip()
        Me.InitAssetGrid()
    End Sub

    ''' <summary>
    ''' Builds a new toolbar: a bold leading label with no text, then six items. Each item's Name,
    ''' not its display text, holds the constant that ItemClicked uses. Only Add, Edit and Delete
    ''' get images from the Registrar.
    ''' </summary>
    Private Sub InitGridToolStrip()
        '' 21.07.07 Added Toolbars in Grid Control
        Me.ToolStripGrid_ = New ToolStrip
        With Me.ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With
        Dim LabelSection As New ToolStripLabel()
        LabelSection.Font = New Font("Arial", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripGrid_.Items.Add(LabelSection)

        Dim stripItem As ToolStripItem

        ' The display text is "Add New" but the Name is MenuAdd, and the handler chooses its
        ' action by Name.
        stripItem = Me.ToolStripGrid_.Items.Add( _
                                            "Add New", _
                                            Registrar.Instance.GetImage("imgAdd"))
        stripItem.Name = MenuAdd

        stripItem = Me.ToolStripGrid_.Items.Add( _
                                            MenuEdit, _
                                            Registrar.Instance.GetImage("imgEdit"))
        stripItem.Name = MenuEdit

        stripItem = Me.ToolStripGrid_.Items.Add( _
                                                   MenuDelete, _
                                                   Registrar.Instance.GetImage("imgRemoveSmall"))
        stripItem.Name = MenuDelete

        stripItem = Me.ToolStripGrid_.Items.Add("Show All")
        stripItem.Name = MenuShowAll

        stripItem = Me.ToolStripGrid_.Items.Add("Close All")
        stripItem.Name = MenuCloseAll

        stripItem = Me.ToolStripGrid_.Items.Add("Asset Distribution")
        stripItem.Name = MenuAssetDistribution

        ' The toolbar is hosted in pnlToolStrip and docked to its top.
        Me.pnlToolStrip.Controls.Add(Me.ToolStripGrid_)
    End Sub

    ''' <summary>
    ''' Intialize the Asset grid control
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitAssetGrid()
        ' Removes any earlier grid from the panel before a new one replaces it, so calling this
        ' again does not stack grids.
        If Me.pnlMainGrid.Controls.Contains(Me.grdAsset_) Then
            Me.pnlMainGrid.Controls.Remove(Me.grdAsset_)
        End If
        Me.grdAsset_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        ' The settings below come after InitGrid, so they override any values it sets for the same
        ' properties.
        InitGrid(Me.grdAsset_)

        Me.pnlMainGrid.Controls.Add(Me.grdAsset_)

        With Me.grdAsset_
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            .DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 9
            ' Synchronized sizing keeps matching columns in different bands the same width when
            ' one is resized.
            .DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
            .Dock = DockStyle.Fill
            .BringToFront()
            ' Tabbing from the last cell moves focus to the next control instead of wrapping
            ' inside the grid.
            .DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        End With
    End Sub

    ''' <summary>
    ''' Refresh and register the DSET object to Control Banding and Column position and Other related fields options also.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshAssetGrid()

        ' Runs only when no provider is set. In that case it also replaces the CaseManager and the
        ' binding source.
        If Me.moDataProvider_ Is Nothing Then
            Me.moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), CIS.Data.IDataProvider)
            Me.CaseManager_ = Me.moDataProvider_.CaseManager()
            Me.AssetDataBinder_ = New BindingSource()
        End If
        ' Row 0 is a root group row, so activating it fires AfterRowActivate with no record ID,
        ' and that disables Edit and Delete until a record row is chosen.
        If Me.grdAsset_.Rows.Count > 0 Then
            Me.grdAsset_.Rows(0).Activate()
        End If
        ' If the child band already exists from an earlier binding, its Title dropdown is rebuilt
        ' from the current plaintiff and defendant names before the data is rebound.
        If Not grdAsset_.DisplayLayout Is Nothing Then
            If grdAsset_.DisplayLayout.Bands.Exists("RelateID") Then
                Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand = grdAsset_.DisplayLayout.Bands("RelateID")
                If band.Columns.Exists("TitleID") Then
                    Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn = band.Columns("TitleID")
                    col.ValueList = GetTitleList()
                End If
            End If
        End If
        ' PartE is read again from CaseManager_, not taken from AssetsLibilityBO_.
        Me.AssetDataBinder_.DataSource = Me.CaseManager_.PartE.Assets.DSet()
        Me.grdAsset_.DataSource = Me.AssetDataBinder_
        ' Walks only the root rows, so only a group row can match. The first row whose GroupID
        ' equals Group_ is activated and expanded, and Group_ is cleared whether or not a match
        ' was found, so a later refresh does not jump back to that group.
        If Me.Group_ <> Nothing Then
            For i As Integer = 0 To Me.grdAsset_.Rows.Count - 1
                If Me.grdAsset_.Rows(i).Cells("GroupID").Value = Me.Group_ Then
                    Me.grdAsset_.Rows(i).Activate()
                    Me.grdAsset_.ActiveRow.Expanded = True
                    Exit For
                End If
            Next
            'force Me.Group_ to nothing
            Me.Group_ = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Return Title List
    ''' </summary>
    ''' <returns> a valuelist </returns>
    ''' <remarks></remarks>
    Private Function GetTitleList() As Infragistics.Win.ValueList
        ' Titles depend on the Name1 values of the plaintiff and defendant, so the list is rebuilt
        ' from the provider on each call rather than cached. Each table row adds its TitleID as
        ' the value and its Description as the shown text.
        Dim dtbl As DataTable
        Dim vList As New Infragistics.Win.ValueList
        Dim pName As String = CaseManager_.PlaintiffInfoBO.Name1
        Dim dName As String = CaseManager_.DefendantInfoBO.Name1
        dtbl = moDataProvider_.GetTitleList(pName, dName)
        For Each dr As DataRow In dtbl.Rows
            vList.ValueListItems.Add(dr("TitleID"), CType(dr("Description"), String))
        Next
        Return vList
    End Function
    ''' <summary>
    ''' Return status List
    ''' </summary>
    ''' <returns> a valuelist </returns>
    ''' <remarks></remarks>
    Private Function GetStatusList() As Infragistics.Win.ValueList
        ' Same pattern, using StatusID and Description. It is called once each time the layout is
        ' initialised.
        Dim dtbl As DataTable
        Dim vList As New Infragistics.Win.ValueList

        dtbl = moDataProvider_.GetStatusList()
        For Each dr As DataRow In dtbl.Rows
            vList.ValueListItems.Add(dr("StatusID"), CType(dr("Description"), String))
        Next
        Return vList
    End Function

    ''' <summary>
    ''' Bind the total controls and the notes
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MapTotalControls()
        ' Each editor's bindings are cleared before a new one is added. This lets the method run
        ' again, from RefreshControl or from OnTotalsChanged, without binding Value twice, which
        ' WinForms rejects.
        With Me.uneTotalGrossAssets
            .DataBindings.Clear()
            ' The gross total binds to the Assets child object, while the two distribution totals
            ' bind to PartE itself. OnPropertyChanged writes edits back at once.
            .DataBindings.Add("Value", Me.AssetsLibilityBO_.Assets, "TotalCurrentValue", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uneDistributionTotal
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.AssetsLibilityBO_, "AssetsDistributionCISTotal", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uneNoDistributionTotal
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.AssetsLibilityBO_, "AssetsNoDistributionTotal", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtAssetsNotes
            .DataBindings.Clear()
            ' The notes binding uses the default update mode, so the text is written back on
            ' validation rather than on each keystroke.
            .DataBindings.Add("Text", Me.AssetsLibilityBO_, "AssetsNotes")
        End With
    End Sub

    ''' <summary>
    ''' Select the active row and enable the edit and delete menu items.
    ''' </summary>
    ''' <remarks>
    ''' Edit and delete are disabled when no asset record is active.
    ''' </remarks>
    Private Sub grdAsset__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAsset_.AfterRowActivate
        ' GetCurrentID returns Nothing for a group row, so Edit and Delete are enabled only while
        ' a record row in the child band is active.
        Dim CurrID As Guid = Me.GetCurrentID
        '' required to see selection after grid has been refreshed
        With Me.grdAsset_
            ' Clearing the selection and then selecting the active row keeps the highlight on the
            ' active row after the grid is rebound.
            .Selected.Rows.Clear()
            .ActiveRow.Selected = True
        End With
        If CurrID = Nothing Then
            Me.ToolStripGrid_.Items(MenuEdit).Enabled = False
            Me.ToolStripGrid_.Items(MenuDelete).Enabled = False
        Else
            Me.ToolStripGrid_.Items(MenuEdit).Enabled = True
            Me.ToolStripGrid_.Items(MenuDelete).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the row's expanded state in its Tag after each collapse, and the next handler does
    ''' the same after each expand.
    ''' </summary>
    Private Sub grdAsset__AfterRowCollapsed(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdAsset_.AfterRowCollapsed
        e.Row.Tag = e.Row.Expanded
    End Sub

    Private Sub grdAsset__AfterRowExpanded(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdAsset_.AfterRowExpanded
        e.Row.Tag = e.Row.Expanded
    End Sub

    ''' <summary>
    ''' Status and Exempt edits are committed to the data source at once instead of when the user
    ''' leaves the row.
    ''' </summary>
    Private Sub grdAsset__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAsset_.CellChange
        If e.Cell.Column.Key = "StatusID" Or e.Cell.Column.Key = "Exempt" Then
            e.Cell.Row.Update()
        End If
    End Sub

    ''' <summary>
    ''' Only the endnote button column is handled. The record ID comes from the grid's active row,
    ''' not from e.Cell.Row.
    ''' </summary>
    Private Sub grdAsset__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAsset_.ClickCellButton
        'grab id for selected entity
        Dim CurrID As Guid

        Select Case e.Cell.Column.Key
            Case ColEndNote
                CurrID = Me.GetCurrentID

                Me.AddEditEndNote(CurrID, e.Cell)
        End Select
    End Sub

    ''' <summary>
    ''' Double-clicking a group row yields Nothing and does nothing.
    ''' </summary>
    Private Sub grdAsset__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdAsset_.DoubleClickRow
        Dim CurrID As Guid = Me.GetCurrentID
        If CurrID <> Nothing Then
            Me.AddEdit(CurrID)
        End If
    End Sub

    ''' <summary>
    ''' Get the current record id.
    ''' </summary>
    ''' <returns>GUID if any active record found; otherwise Nothing.</returns>
    ''' <remarks></remarks>
    Private Function GetCurrentID() As Guid

        'hold value to return at the end of function
        Dim ReturnID As Guid = Nothing

        'previous selection is saved to var
        If Me.grdAsset_.ActiveRow Is Nothing Then Return Nothing
        ' Rows in the root band Table1 are group rows and count as having no record. For any other
        ' row, its AssetLiabilityID value is cast to a Guid.
        If Me.grdAsset_.ActiveRow.Band Is Me.grdAsset_.DisplayLayout.Bands.Item("Table1") Then Return Nothing
        ReturnID = CType(Me.grdAsset_.ActiveRow.Cells("AssetLiabilityID").Value, Guid)

        'return
        Return ReturnID
    End Function

    ''' <summary>
    ''' Expects the bound DataSet to expose a root table Table1 and a relation RelateID, since both
    ''' bands are fetched by key. The title and status lists are loaded here each time a layout is
    ''' initialised.
    ''' </summary>
    Private Sub grdAsset__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAsset_.InitializeLayout
        Dim band1 As Infragistics.Win.UltraWinGrid.UltraGridBand = e.Layout.Bands.Item("Table1")
        Dim columns1 As Infragistics.Win.UltraWinGrid.ColumnsCollection = band1.Columns
        Dim band2 As Infragistics.Win.UltraWinGrid.UltraGridBand = e.Layout.Bands.Item("RelateID")
        Dim columns2 As Infragistics.Win.UltraWinGrid.ColumnsCollection = band2.Columns
        band1.ColHeadersVisible = False
        band2.ColHeadersVisible = False
        ' GroupID stays hidden, but RefreshAssetGrid, AddEdit and the Delete action still read it
        ' to remember the group.
        With columns1.Item("GroupID")
            .Hidden = True
            .Header.Caption = ""
            .Width = 5
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
            .CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        End With
        With columns1.Item("Description")
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
            .Header.VisiblePosition = 2
            .Width = 735
            .CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        End With
        ' Every child column is hidden first, so only the columns shown explicitly below appear,
        ' in VisiblePosition order 1 to 7. Any other column in the DataSet stays hidden.
        Dim enumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator = columns2.GetEnumerator()
        Dim myCol As Infragistics.Win.UltraWinGrid.UltraGridColumn
        While enumerator.MoveNext()
            myCol = enumerator.Current
            myCol.Hidden = True
        End While
        'notes column is defined within the constant ColEndNote
        With columns2.Item("Description")
            .Header.Caption = "Description"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 170
        End With
        With columns2.Item("TitleID")
            .Header.Caption = "Title"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            ' The first title list. RefreshAssetGrid replaces it on later refreshes.
            .ValueList = GetTitleList()
            .Width = 49
        End With
        With columns2.Item("Details")
            .Header.Caption = "Details"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 172
        End With
        With columns2.Item("CurrentValue")
            .Header.Caption = "$ Value"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 80
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            ' No decimals, thousands separators, and negatives in parentheses: 1234567 shows as
            ' 1,234,567 and -500 shows as (500).
            .Format = "#,##0;(#,##0)"
            ' Ten n positions allow at most ten digits to be entered.
            .MaskInput = "{LOC}nnnnnnnnnn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = Nothing
        End With
        With columns2.Item("StatusID")
            .Header.Caption = "Status"
            .Header.VisiblePosition = 5
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            .ValueList = GetStatusList()
            .Width = 75
        End With
        With columns2.Item("Exempt")
            .Header.Caption = "Exempt"
            .Header.VisiblePosition = 6
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 50
        End With
        With columns2.Item("EvalDate")
            .Header.Caption = "Date of Evaluation (Mo/Day/Yr)."
            .Header.VisiblePosition = 7
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 90
        End With
        'notes addition
        If columns2.Exists(ColEndNote) Then columns2.Remove(ColEndNote)
        'define new column
        With columns2.Add(ColEndNote)
            .Header.Caption = ""
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 20
            .TabStop = False
            ' The Edit click action lets a click fire ClickCellButton, and TabStop False keeps
            ' tabbing from landing on the button.
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        End With
    End Sub

    ''' <summary>
    ''' Hide the value of gifted or sold assets and set the endnote button image of the row
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdAsset__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdAsset_.InitializeRow
        ' Runs for rows in both bands, but only child-band record rows are changed. Gifted or Sold
        ' records hide the value cell and any other status shows it again, which matters because
        ' rows are initialised again after edits and a status can change back.
        Dim bndCol As Infragistics.Win.UltraWinGrid.UltraGridBand = _
                        Me.grdAsset_.DisplayLayout.Bands.Item("RelateID")

        If e.Row.Band Is bndCol Then
            Dim Status As CIS.Common.ALStatusType
            Dim ID As Guid
            ' StatusID is cast straight to ALStatusType, so the status IDs from the lookup table
            ' must match that enum's values.
            Status = CType(e.Row.Cells("StatusID").Value, CIS.Common.ALStatusType)
            If Status = CIS.Common.ALStatusType.Gifted Or Status = CIS.Common.ALStatusType.Sold Then
                e.Row.Cells("CurrentValue").Hidden = True
            Else
                e.Row.Cells("CurrentValue").Hidden = False
            End If
            ID = CType(e.Row.Cells("AssetLiabilityID").Value, Guid)
            ' Endnotes for records are keyed by the string form of the record's Guid.
            Me.RefreshButtonImage(ID, e.Row.Cells(ColEndNote))
        End If
    End Sub

    ''' <summary>
    ''' Key handling is passed to the shared GridKeyDown and GridKeyUp helpers, along with this
    ''' grid.
    ''' </summary>
    Private Sub grdAsset__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAsset_.KeyDown
        GridKeyDown(Me.grdAsset_, sender, e)
    End Sub

    Private Sub grdAsset__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAsset_.KeyUp
        GridKeyUp(Me.grdAsset_, sender, e)
    End Sub

    ''' <summary>
    ''' Handles the selection from the toolstripitem
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">ToolStripItemClickedEventArgs</param>
    ''' <remarks></remarks>
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim mstrMessage As String = ""
        Dim CurrID As Guid
        ' Chooses the action by the clicked item's Name. Edit and Delete read the active ID again,
        ' so a group row can never be edited or deleted through them.
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ' Nothing as the record ID means a new record. AddEdit reads the group from
                    ' the active row, and any exception it raises is shown here in a message box.
                    Me.AddEdit(Nothing)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
            Case MenuEdit
                'grab id of row to be edited
                CurrID = Me.GetCurrentID
                If CurrID <> Nothing Then
                    Me.AddEdit(CurrID)
                End If
            Case MenuDelete
                Try
                    mstrMessage = "Delete selected record. Continue?"
                    ' Button2 makes No the default answer, so pressing Enter cancels the delete.
                    If MessageBox.Show(mstrMessage, MenuDelete, _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        CurrID = Me.GetCurrentID()
                        If CurrID <> Nothing Then
                            ' The group is captured before the delete so the refresh that follows
                            ' can reopen the same group.
                            Me.Group_ = CType(Me.grdAsset_.ActiveRow.Cells("GroupID").Value, Common.AssetGroup)
                            Me.CaseManager_.PartE.Assets().Delete(CurrID, False)
                            Me.RefreshAssetGrid()
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    ' Raised in Finally, so listeners are told after a confirmed, cancelled or
                    ' failed delete alike.
                    RaiseEvent AfterCellUpdate()
                End Try
            Case MenuShowAll
                ' 26.07.07 Modification for ShowAll & CloseAll Functionality
                Me.grdAsset_.Rows.ExpandAll(True)
            Case MenuCloseAll
                Me.grdAsset_.Rows.CollapseAll(True)
            Case MenuAssetDistribution
                Try
                    ' The distribution view loads its data before being placed in a fixed-size
                    ' modal form centred on its parent. Using disposes the form, and with it the
                    ' child control, once the dialog closes.
                    Dim oUC As New ucAssetDistribution
                    With oUC
                        .Dock = DockStyle.Fill
                        .RefreshControl()
                    End With
                    Using Frm As New Form
                    With Frm
                        .Width = 810
                        .Height = 590
                        .StartPosition = FormStartPosition.CenterParent
                        .ShowIcon = False
                        .FormBorderStyle = FormBorderStyle.FixedSingle
                        .Text = "Asset Distribution"
                        oUC.Parent = Frm
                        .ShowDialog()
                    End With
                    End Using
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub
#Region " EndNote related stuff "
    ''' <summary>
    ''' Set the images of the endnote buttons
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetImages()
        ' Each summary endnote button's image shows whether its note has any text.
        RefreshButtonImage(Me.E_TotalAssets_EN)
        RefreshButtonImage(Me.E_TotalToDistribute_EN)
        RefreshButtonImage(Me.E_TotalNotToDistribute_EN)
    End Sub
    ''' <summary>
    ''' All three summary buttons share this handler, and each button's Name becomes its endnote
    ''' key.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles E_TotalAssets_EN.Click, E_TotalToDistribute_EN.Click, E_TotalNotToDistribute_EN.Click
        Dim btn As Button = CType(sender, Button)
        AddEditEndNote(btn.Name, btn)
    End Sub
    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
        Dim frmEN As frmEndNote
        Dim EndNoteName As String
        Try
            ' Endnote keys use dots where control names use underscores, so a button named
            ' E_TotalAssets_EN opens the note E.TotalAssets.EN.
            EndNoteName = Name.Replace("_", ".")
            frmEN = New frmEndNote
            With frmEN
                .init(EndNoteName)
                ' The button image is refreshed only when the dialog returns OK.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    RefreshButtonImage(btn)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Overload for grid rows. The note key is the record's Guid string, and after OK the cell's
    ''' button image is refreshed and the grid redrawn.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)
        Dim frmEN As frmEndNote
        Try
            frmEN = New frmEndNote
            With frmEN
                .init(RecID.ToString)
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    RefreshButtonImage(RecID, cell)
                    Me.grdAsset_.Update()
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Shows the Edit image when the stored note has any text other than spaces, and the New image
    ''' otherwise, so a note of only spaces counts as empty.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)
        If Me.CaseManager_.EndNotes.GetNote(RecID.ToString).Trim.Length > 0 Then
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If
    End Sub
    ''' <summary>
    ''' Same rule, with the button's Name turned into the endnote key by replacing underscores with
    ''' dots.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim EndNoteName As String
        EndNoteName = btn.Name.Replace("_", ".")
        If Me.CaseManager_.EndNotes.GetNote(EndNoteName).Trim.Length > 0 Then
            btn.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            btn.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reads GroupID from the active row before anything else, so there must be an active row. A
    ''' RecID of Nothing creates a new record in that group. On OK the grid is rebound and Group_
    ''' reopens the group.
    ''' </summary>
    Private Sub AddEdit(ByVal RecID As Guid)

        'insure variables hold proper values
        Me.Group_ = CType(Me.grdAsset_.ActiveRow.Cells("GroupID").Value, Common.AssetGroup)

        Dim oFrmEdit As frmAssetDetail = Nothing

        Try

            oFrmEdit = New frmAssetDetail(CaseManager_)

            With oFrmEdit
                .init(Me.Group_, RecID)

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Me.RefreshAssetGrid()
                End If

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

        Finally
            ' Runs whatever the outcome. It fires InitializeRow again so the Gifted or Sold hiding
            ' and the endnote images are recomputed, and it disposes the modal form, which
            ' ShowDialog does not do by itself.
            Me.grdAsset_.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)
            If oFrmEdit IsNot Nothing Then oFrmEdit.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Rebinds all three totals and the notes whenever PartE reports that its totals changed.
    ''' </summary>
    Private Sub PartEBO__OnTotalsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AssetsLibilityBO_.OnTotalsChanged
        Me.MapTotalControls()
    End Sub

#End Region

End Class
End Namespace
