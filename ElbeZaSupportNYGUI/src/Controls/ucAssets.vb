' Shows a case's assets in a two-level grid. Category rows come from the data provider, and
' beneath each sit the asset rows whose GroupID matches. A toolstrip lets the user add, edit,
' delete, expand and collapse them. Construction builds the toolstrip and grid, but data appears
' only after RefreshControl binds the assets business object, rebuilds the grid's DataSet and
' binds the total and notes controls. Add, edit and delete go through the case manager or an asset
' dialog and then rebuild the whole grid, using InternalCall_ and Group_ to reopen the category
' that was worked on. End-note buttons on each asset row and on the total-assets button open a
' note dialog keyed by the record's GUID or the button's name, and their images show whether a
' note exists.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.GUI.Controls.General
Imports System.Windows.Forms
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit

Namespace Controls

    Public Class ucAssets
        Implements ISupportNYControl

#Region "Events"

        Public Event OnAssetsChanged()

#End Region

#Region "Members"

        ''' <summary>
        ''' Source of the assets business object, the asset table copied into the grid, deletions
        ''' and end notes; taken from the data provider in the constructor.
        ''' </summary>
        Private CaseManager_ As CaseManager
        Private moDataProvider_ As IDataProvider
        ''' <summary>
        ''' Bound to the total and notes controls by MapTotalControls and reassigned from the case
        ''' manager on every RefreshControl, so it must be set before those bindings are made.
        ''' </summary>
        Private WithEvents AssetsDebtsBO_ As AssetsDebts
        ''' <summary>
        ''' Names of the toolstrip items; ItemClicked dispatches on them and the row-activation
        ''' handler indexes Items by them, so each must match a Name given in InitGridToolStrip.
        ''' </summary>
        Private Const MenuAdd As String = "Add"
        Private Const MenuEdit As String = "Edit"
        Private Const MenuDelete As String = "Delete"
        Private Const MenuShowAll As String = "ShowAll"
        Private Const MenuCloseAll As String = "CloseAll"
        ''' <summary>
        ''' Key of the unbound button column added to the asset band for end notes; ClickCellButton
        ''' and InitializeRow find the column by this key.
        ''' </summary>
        Private Const ColEndNote As String = "EndNote"
        Private WithEvents ToolStripGrid_ As ToolStrip
        Private WithEvents grdAsset_ As Infragistics.Win.UltraWinGrid.UltraGrid
        Private WithEvents AssetDataBinder_ As BindingSource
        Private dsetAssets_ As DataSet
        Private dtAssetsGroup_ As DataTable = Nothing
        Private dtAssetsItems_ As DataTable = Nothing
        ''' <summary>
        ''' Chooses how RefreshAssetGrid restores the view: False collapses every row, True
        ''' reactivates and expands the category in Group_. Set True just before the rebuilds after
        ''' add, edit and delete, and reset to False by RefreshControl.
        ''' </summary>
        Private InternalCall_ As Boolean = False
        Public Event AfterCellUpdate()
        ''' <summary>
        ''' GroupID of the row that was active when add, edit or delete began; passed to the asset
        ''' dialog and used to find the category row again after the rebuild.
        ''' </summary>
        Private Group_ As AssetGroup = 0

#End Region

#Region "Constructors"

        ''' <summary>
        ''' Resolves the data provider through the registrar's plugin lookup and takes its case
        ''' manager before InitControl, because InitDataTable already reads both the category list
        ''' and the case manager's assets here.
        ''' </summary>
        Public Sub New()

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin( _
                 "ElbeZa.SupportNY.Data.DataProvider")
            End If
            CaseManager_ = moDataProvider_.CaseManager
            AssetDataBinder_ = New BindingSource
            InternalCall_ = False
            InitControl()
        End Sub

#End Region

#Region "Methods"

        ''' <summary>
        ''' Reloads everything from the case manager. The business object is taken first because
        ''' MapTotalControls binds to it, and the rebuild collapses all categories because
        ''' InternalCall_ is reset to False.
        ''' </summary>
        Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl

            InternalCall_ = False

            AssetsDebtsBO_ = CaseManager_.AssetsDebts

            'Load main grid
            RefreshAssetGrid()

            'Map total controls
            MapTotalControls()

            'Load toolbar images
            SetImages()

        End Sub

        ''' <summary>
        ''' The toolstrip and grid are created before any data work; the DataSet built here is
        ''' replaced by the first RefreshAssetGrid.
        ''' </summary>
        Private Sub InitControl()

            'Build toolstrip
            InitGridToolStrip()

            'Build Grid
            InitAssetGrid()

            'Init Data View
            InitDataTable()

        End Sub

        ''' <summary>
        ''' Creates a fresh toolstrip docked at the top of its panel. For Add, Show All and Close
        ''' All the item Name differs from its text, and the handlers look items up by Name, not
        ''' text.
        ''' </summary>
        Private Sub InitGridToolStrip()
            ToolStripGrid_ = New ToolStrip

            With ToolStripGrid_
                .Items.Clear()
                .Dock = DockStyle.Top

                'Add caption
                Dim Caption As New ToolStripLabel()
                Dim _font As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                Caption.Font = _font

                'Add buttons
                Dim btn As ToolStripItem
                ' The bold caption label is added first, so the buttons follow it from left to
                ' right.
                ToolStripGrid_.Items.Add(CType(Caption, ToolStripItem))
                btn = ToolStripGrid_.Items.Add("Add New", ElbeZa.Registrar.Instance.GetImage("imgAdd"))
                btn.Name = MenuAdd
                btn = ToolStripGrid_.Items.Add(MenuEdit, ElbeZa.Registrar.Instance.GetImage("imgEdit"))
                btn.Name = MenuEdit
                btn = ToolStripGrid_.Items.Add(MenuDelete, ElbeZa.Registrar.Instance.GetImage("imgRemoveSmall"))
                btn.Name = MenuDelete
                btn = ToolStripGrid_.Items.Add("Show All")
                btn.Name = MenuShowAll
                btn = ToolStripGrid_.Items.Add("Close All")
                btn.Name = MenuCloseAll
            End With
            pnlToolStrip.Controls.Add(ToolStripGrid_)

        End Sub

        ''' <summary>
        ''' Removes any grid already in the panel before creating a new one, so calling this again
        ''' does not leave two grids in it.
        ''' </summary>
        Private Sub InitAssetGrid()
            If pnlMainGrid.Controls.Contains(grdAsset_) Then
                pnlMainGrid.Controls.Remove(grdAsset_)
            End If

            'Build Grid
            grdAsset_ = New UltraGrid
            InitGrid(grdAsset_)
            pnlMainGrid.Controls.Add(grdAsset_)

            'Set Grid layout properties
            With grdAsset_
                .DisplayLayout.AutoFitStyle = AutoFitStyle.None
                .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
                .DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 9
                .DisplayLayout.Override.AllowColSizing = AllowColSizing.Free

                ' Fill docking plus BringToFront make the grid take the space left by the panel's
                ' other docked children; Tab on the last cell moves focus out of the grid.
                .Dock = DockStyle.Fill
                .BringToFront()
                .DisplayLayout.TabNavigation = TabNavigation.NextControlOnLastCell
            End With

        End Sub

        ''' <summary>
        ''' Rebuilds the bound DataSet from scratch: the category table, keyed on GroupID, is the
        ''' parent, and a copy of the case manager's asset table is the child, joined on GroupID by
        ''' the relation RelateID. Because the child is a copy, edits in the grid do not reach the
        ''' business object's own table; changes show up only through a rebuild.
        ''' </summary>
        Private Sub RefreshAssetGrid()
            ' Resolves the provider again, with a new binding source, when the field is empty, so
            ' a rebuild still has a provider and case manager to read from.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin( _
                "ElbeZa.SupportNY.Data.DataProvider")
                CaseManager_ = moDataProvider_.CaseManager()
                AssetDataBinder_ = New BindingSource
            End If

            dsetAssets_ = New DataSet("AssetsDebts")
            dtAssetsItems_ = New DataTable
            dtAssetsGroup_ = New DataTable
            dsetAssets_.Tables.Clear()
            dtAssetsGroup_ = moDataProvider_.GetAssetCategoryList()
            Dim PrimaryKeyCol(0) As DataColumn
            PrimaryKeyCol(0) = dtAssetsGroup_.Columns("GroupID")
            ' A primary key on GroupID gives the relation a unique parent column to join on.
            dtAssetsGroup_.PrimaryKey = PrimaryKeyCol
            dsetAssets_.Tables.Add(dtAssetsGroup_)

            dtAssetsItems_ = CaseManager_.AssetsDebts.Assets.GetDataView.Table.Copy
            dsetAssets_.Tables.Add(dtAssetsItems_)

            ' The relation name becomes the asset band's key, which the layout and row handlers
            ' look up as RelateID. With the default constraints, the relation cannot be added if
            ' an asset's GroupID has no matching category.
            dsetAssets_.Relations.Add("RelateID", dtAssetsGroup_.Columns("GroupID"), dtAssetsItems_.Columns("GroupID"))

            If grdAsset_.Rows.Count > 0 Then
                grdAsset_.Rows(0).Activate()
            End If

            ' Assigning the new DataSet through the binding source rebinds the grid, which raises
            ' InitializeLayout and InitializeRow for the new rows.
            AssetDataBinder_.DataSource = dsetAssets_

            grdAsset_.DataSource = AssetDataBinder_
            'this code will collapse all categories when the control is  reloaded
            If InternalCall_ = False Then
                grdAsset_.Rows.CollapseAll(True)
            Else
                ' After an internal change, the top-level category whose GroupID equals Group_ is
                ' activated and then expanded; editing an asset in group 3, for example, leaves
                ' category 3 open with its assets visible. If Group_ is None the loop is skipped
                ' and whichever row is active is expanded.
                If Group_ <> AssetGroup.None Then
                    For index As Integer = 0 To grdAsset_.Rows.Count - 1
                        If grdAsset_.Rows(index).Cells("GroupID").Value = Group_ Then
                            grdAsset_.Rows(index).Activate()
                        End If
                    Next
                End If
                grdAsset_.ActiveRow.Expanded = True
            End If
        End Sub

        ''' <summary>
        ''' Builds the same parent-child DataSet as RefreshAssetGrid but does not bind it; since it
        ''' runs from the constructor, the case manager must already expose its assets at
        ''' construction time.
        ''' </summary>
        Private Sub InitDataTable()
            'Build Data View
            dsetAssets_ = New DataSet("AssetsDebts")
            dtAssetsItems_ = New DataTable
            dtAssetsGroup_ = New DataTable
            dsetAssets_.Tables.Clear()
            dtAssetsGroup_ = moDataProvider_.GetAssetCategoryList()
            Dim PrimaryKeyCol(0) As DataColumn
            PrimaryKeyCol(0) = dtAssetsGroup_.Columns("GroupID")
            dtAssetsGroup_.PrimaryKey = PrimaryKeyCol
            dsetAssets_.Tables.Add(dtAssetsGroup_)

            dtAssetsItems_ = CaseManager_.AssetsDebts.Assets.GetDataView.Table.Copy
            dsetAssets_.Tables.Add(dtAssetsItems_)

            dsetAssets_.Relations.Add("RelateID", dtAssetsGroup_.Columns("GroupID"), dtAssetsItems_.Columns("GroupID"))
        End Sub

        ''' <summary>
        ''' Turns the provider's title table into a value list mapping each TitleID to its
        ''' Description, so the Title column stores IDs but shows text; a new list is built on every
        ''' layout pass.
        ''' </summary>
        Private Function GetTitleList() As ValueList
            Dim ButtonValueList As New ValueList
            Dim TableTitles As DataTable = moDataProvider_.GetTitleList()
            For Each row As DataRow In TableTitles.Rows
                ButtonValueList.ValueListItems.Add(row("TitleID"), CStr(row("Description")))
            Next
            Return ButtonValueList
        End Function

        ''' <summary>
        ''' Same mapping for balance statuses, StatusID to Description, used by the Status column.
        ''' </summary>
        Private Function GetStatusList() As ValueList
            Dim ButtonValueList As New ValueList
            Dim TableStatus As DataTable = moDataProvider_.GetStatusList()
            For Each row As DataRow In TableStatus.Rows
                ButtonValueList.ValueListItems.Add(row("StatusID"), CStr(row("Description")))
            Next
            Return ButtonValueList
        End Function

        ''' <summary>
        ''' Clears old bindings before adding new ones, because RefreshControl calls this each time
        ''' and WinForms rejects a second binding to the same property. The total follows
        ''' TotalCurrentValue as soon as the property changes; the notes text uses the default
        ''' update mode.
        ''' </summary>
        Private Sub MapTotalControls()
            With uneTotalGrossAssets
                .DataBindings.Clear()
                .DataBindings.Add("Value", AssetsDebtsBO_.Assets,
                    "TotalCurrentValue", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With txtAssetsNotes
                .DataBindings.Clear()
                .DataBindings.Add("Text", AssetsDebtsBO_, "AssetsNotes")
            End With
        End Sub

        ''' <summary>
        ''' Edit and Delete are enabled only while an asset row is active; GetCurrentID yields an
        ''' empty GUID for a category row or when no row is active.
        ''' </summary>
        Private Sub grdAsset__AfterRowActivate(sender As Object, e As EventArgs) Handles grdAsset_.AfterRowActivate
            Dim id As Guid = GetCurrentID()
            If id = Nothing Then
                ToolStripGrid_.Items(MenuEdit).Enabled = False
                ToolStripGrid_.Items(MenuDelete).Enabled = False
            Else
                ToolStripGrid_.Items(MenuEdit).Enabled = True
                ToolStripGrid_.Items(MenuDelete).Enabled = True
            End If
        End Sub

        ''' <summary>
        ''' Keeps the row's Tag equal to its expanded state after a collapse; the expand handler
        ''' below does the same, so any row the user has toggled carries True or False in Tag.
        ''' </summary>
        Private Sub grdAsset__AfterRowCollapsed(sender As Object, e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdAsset_.AfterRowCollapsed
            e.Row.Tag = e.Row.Expanded
        End Sub

        Private Sub grdAsset__AfterRowExpanded(sender As Object, e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdAsset_.AfterRowExpanded
            e.Row.Tag = e.Row.Expanded
        End Sub

        ''' <summary>
        ''' Only the end-note column has buttons; the note is looked up by the GUID of the active
        ''' asset row.
        ''' </summary>
        Private Sub grdAsset__ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAsset_.ClickCellButton
            Select Case e.Cell.Column.Key
                Case ColEndNote
                    Dim id As Guid = GetCurrentID()
                    AddEditEndNote(id, e.Cell)
            End Select
        End Sub

        ''' <summary>
        ''' Double-clicking a category row yields an empty GUID and does nothing; an asset row opens
        ''' the edit dialog.
        ''' </summary>
        Private Sub grdAsset__DoubleClickRow(sender As Object, e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdAsset_.DoubleClickRow
            Dim id As Guid = GetCurrentID()
            If id <> Nothing Then
                AddEdit(id)
            End If
        End Sub

        ''' <summary>
        ''' Returns the AssetDebtID of the active asset row, or an empty GUID when nothing is active
        ''' or the active row belongs to the category band, Table1; callers compare the result with
        ''' Nothing to tell the cases apart.
        ''' </summary>
        Private Function GetCurrentID() As Guid
            Dim id As Guid = Nothing
            If (grdAsset_.ActiveRow Is Nothing) Then
                Return Nothing
            End If
            If grdAsset_.ActiveRow.Band Is grdAsset_.DisplayLayout.Bands("Table1") Then Return Nothing
            id = grdAsset_.ActiveRow.Cells("AssetDebtID").Value()
            Return id
        End Function

        ''' <summary>
        ''' Runs whenever the grid is bound, so it is applied again to each fresh layout. Both bands
        ''' hide their headers; the category band shows only its bold Description, and the asset
        ''' band hides every column, then reveals six in a fixed order: Location, Source of Funds,
        ''' Title, Current Value, Status and Exempt.
        ''' </summary>
        Private Sub grdAsset__InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAsset_.InitializeLayout
            Dim parentBand As UltraGridBand
            Dim childBand As UltraGridBand
            Dim parentColumn As ColumnsCollection
            Dim childColumn As ColumnsCollection

            parentBand = e.Layout.Bands("Table1")
            parentColumn = parentBand.Columns

            childBand = e.Layout.Bands("RelateID")
            childColumn = childBand.Columns

            parentBand.ColHeadersVisible = False
            childBand.ColHeadersVisible = False

            'Hide GroupID
            With parentColumn("GroupID")
                .Hidden = True
                .Header.Caption = ""
                .Width = 5
                ' RowSelect makes a click select the whole row instead of entering the cell
                ' editor; the asset columns below use it too.
                .CellClickAction = CellClickAction.RowSelect
                .CellAppearance.FontData.Bold = DefaultableBoolean.True ' Enable bold font
            End With

            'Parent
            With parentColumn("Description")
                .CellClickAction = CellClickAction.RowSelect
                .Header.VisiblePosition = 2
                .Width = 714
                .CellAppearance.FontData.Bold = DefaultableBoolean.True ' Enable bold font
            End With

            'Hide particular columns from the grid
            Dim col As UltraGridColumn
            ' Hiding every asset column first means fields such as AssetDebtID and GroupID stay
            ' hidden yet remain readable through Cells, as GetCurrentID and AddEdit need.
            For Each col In childColumn
                col.Hidden = True
            Next

            'Location
            With childColumn("Location")
                .Header.Caption = "Location"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .CellClickAction = CellClickAction.RowSelect
                .Width = 220
            End With

            'SourceOfFunds
            With childColumn("SourceOfFunds")
                .Header.Caption = "Source of Funds"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .CellClickAction = CellClickAction.RowSelect
                .Width = 195
            End With

            'Add Title column
            With childColumn("TitleID")
                .Header.Caption = "Title"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
                .ValueList = GetTitleList()
                .CellClickAction = CellClickAction.RowSelect
                .CellDisplayStyle = CellDisplayStyle.FormattedText
                .Width = 49
            End With

            'Balance
            With childColumn("Balance")
                .Header.Caption = "Current Value"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 80
                .CellAppearance.TextHAlign = HAlign.Right

                ' Set the Currency format
                .Format = "#,##0;(#,##0)"

                ' Set the MaskInput to use the currency symbol and the mask to import 10 digits
                .MaskInput = "{LOC}nnnnnnnnnn"

                ' Set the MaskDisplayMode to IncludeBoth
                .MaskDisplayMode = MaskMode.IncludeBoth

                ' Set the MaskClipMode to IncludeLiterals (currency)
                .MaskClipMode = MaskMode.IncludeLiterals
                ' A null prompt character leaves unfilled mask positions blank while editing.
                .PromptChar = ControlChars.NullChar
                .CellClickAction = CellClickAction.RowSelect
            End With
            'BalanceStatus
            With childColumn("BalanceStatusID")
                .Header.Caption = "Status"
                .Header.VisiblePosition = 5
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
                .ValueList = GetStatusList()
                .CellClickAction = CellClickAction.RowSelect
                .CellDisplayStyle = CellDisplayStyle.FormattedText
                .Width = 70
            End With
            'Exempt
            With childColumn("Exempt")
                .Header.Caption = "Exempt"
                .Header.VisiblePosition = 6
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 60
                .CellClickAction = CellClickAction.RowSelect
            End With

            ' The end-note column is unbound and added here, so any copy from an earlier layout
            ' pass is removed first to keep a single column with that key.
            If childColumn.Exists(ColEndNote) Then
                childColumn.Remove(ColEndNote)
            End If

            With childColumn.Add(ColEndNote)
                .Header.Caption = ""
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Width = 20
                .TabStop = False
                ' Unlike the other columns, this one uses Edit so a click reaches its cell button
                ' and raises ClickCellButton; TabStop False keeps Tab from stopping on it.
                .CellClickAction = CellClickAction.Edit
            End With
        End Sub

        ''' <summary>
        ''' Runs for each row as it is created and again when AddEdit refreshes the rows; only asset
        ''' rows are changed.
        ''' </summary>
        Private Sub grdAsset__InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdAsset_.InitializeRow
            Dim childBand_ As UltraGridBand
            childBand_ = grdAsset_.DisplayLayout.Bands("RelateID")


            If e.Row.Band Is childBand_ Then

                Dim BalanceStatus As ALStatusType =
                CInt(e.Row.Cells("BalanceStatusID").Value)

                ' An exempted or unknown status blanks the Current Value cell and any other status
                ' shows it, so a row whose status changes back is shown again on the next refresh.
                If (BalanceStatus = ALStatusType.EXEMPTED) Or (BalanceStatus = ALStatusType.UNKNOWN) Then
                    e.Row.Cells("Balance").Hidden = True
                Else
                    e.Row.Cells("Balance").Hidden = False
                End If

                Dim AssetDebtID As Guid =
                e.Row.Cells("AssetDebtID").Value

                ' Picks the new-note or edit-note image for this row's button from whether a note
                ' exists for its GUID.
                RefreshButtonImage(AssetDebtID, e.Row.Cells(ColEndNote))

            End If
        End Sub

        Private Sub grdAsset__KeyDown(sender As Object, e As KeyEventArgs) Handles grdAsset_.KeyDown
            modMain.GridKeyDown(grdAsset_, sender, e)
        End Sub

        Private Sub grdAsset__KeyUp(sender As Object, e As KeyEventArgs) Handles grdAsset_.KeyUp
            modMain.GridKeyUp(grdAsset_, sender, e)
        End Sub

        ''' <summary>
        ''' Dispatches on the clicked item's Name. Add passes an empty GUID so the dialog creates a
        ''' new asset in the active row's group; Edit needs an asset row.
        ''' </summary>
        Private Sub ToolStripGrid__ItemClicked(sender As Object,
            e As ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked

            Dim ErrorMsg As String = ""

            Select Case e.ClickedItem.Name
                Case MenuAdd
                    Try
                        AddEdit(Guid.Empty)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                    End Try
                Case MenuEdit
                    Dim id As Guid = GetCurrentID()
                    If id = Nothing Then
                        Exit Sub
                    End If
                    AddEdit(id)
                Case MenuDelete
                    ' Deletion asks first, with No as the default button. The active row's group
                    ' is saved before the delete so the rebuild can reopen that category, and a
                    ' category row gives an empty GUID, so nothing is deleted. AfterCellUpdate is
                    ' raised from Finally, so listeners hear it even after a No or an error.
                    Try
                        Dim strMessage As String = "Delete selected record. Continue?"
                        Dim dlgResult As Windows.Forms.DialogResult = _
                            MessageBox.Show(strMessage, MenuDelete, _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button2)
                        If dlgResult = Windows.Forms.DialogResult.Yes Then
                            Dim id As Guid = GetCurrentID()
                            Group_ = CInt(grdAsset_.ActiveRow.Cells("GroupID").Value)
                            If id <> Nothing Then
                                CaseManager_.AssetsDebts.Assets.Delete(id, False)
                                InternalCall_ = True
                                RefreshAssetGrid()
                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                    Finally

                        RaiseEvent AfterCellUpdate()
                    End Try
                ' Both act recursively on every level of rows.
                Case MenuShowAll
                    grdAsset_.Rows.ExpandAll(True)
                Case MenuCloseAll
                    grdAsset_.Rows.CollapseAll(True)
            End Select
        End Sub

        ''' <summary>
        ''' Only the total-assets end-note button needs its image set here; grid buttons get theirs
        ''' in InitializeRow.
        ''' </summary>
        Private Sub SetImages()
            RefreshButtonImage(E_TotalAssets_EN)
        End Sub

        ''' <summary>
        ''' The button's Name is its note key with underscores turned into dots, so E_TotalAssets_EN
        ''' opens the note stored as E.TotalAssets.EN.
        ''' </summary>
        Private Sub OnButtonClick(sender As Object, e As EventArgs) Handles E_TotalAssets_EN.Click
            Dim btn As Button = CType(sender, Button)
            AddEditEndNote(btn.Name.ToString, btn)
        End Sub

        ''' <summary>
        ''' Opens the note dialog for the dotted key, refreshes the button's image only when the
        ''' dialog returns OK, and disposes the dialog whether or not it failed.
        ''' </summary>
        Private Sub AddEditEndNote(Name As String, btn As Button)
            Try
                Dim strEndNoteName As String
                Dim frmEndNote_ As frmEndNote
                Try
                    strEndNoteName = Name.Replace("_", ".")
                    frmEndNote_ = New frmEndNote
                    With frmEndNote_
                        .init(strEndNoteName)
                        If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                            RefreshButtonImage(btn)
                        End If
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    If frmEndNote_ IsNot Nothing Then frmEndNote_.Dispose()
                End Try
            Finally
            End Try
        End Sub

        ''' <summary>
        ''' Grid counterpart: the note key is the asset's GUID string, and after OK the cell's image
        ''' is refreshed and the grid updated.
        ''' </summary>
        Private Sub AddEditEndNote(ByVal RecID As Guid,
            cell As UltraGridCell)
            Try
                Dim frmEndNote_ As frmEndNote
                Try
                    frmEndNote_ = New frmEndNote
                    With frmEndNote_
                        .init(RecID.ToString)
                        If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                            RefreshButtonImage(RecID, cell)
                            grdAsset_.Update()
                        End If
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    If frmEndNote_ IsNot Nothing Then frmEndNote_.Dispose()
                End Try
            Finally
            End Try
        End Sub

        ''' <summary>
        ''' A note that is only whitespace counts as absent: a note of three spaces trims to length
        ''' 0 and gets the new-note image, while any visible text gets the edit image.
        ''' </summary>
        Private Sub RefreshButtonImage(ByVal RecID As Guid,
            cell As UltraGridCell)
            If CaseManager_.EndNotes.GetNote(RecID.ToString).Trim.Length > 0 Then
                cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
            Else
                cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteNew")
            End If
        End Sub

        ''' <summary>
        ''' Derives the key from the button name exactly as OnButtonClick does, so the image matches
        ''' the note the dialog edits.
        ''' </summary>
        Private Sub RefreshButtonImage(ByVal btn As Button)
            Dim RecID As String = btn.Name.Replace("_", ".")
            If CaseManager_.EndNotes.GetNote(RecID).Trim.Length > 0 Then
                btn.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
            Else
                btn.Image = Registrar.Instance.GetImage("imgEndNoteNew")
            End If
        End Sub

        ''' <summary>
        ''' Shared by add and edit: an empty RecID asks the dialog for a new asset in the active
        ''' row's group. The group is read before the dialog opens and needs an active row; from the
        ''' Add button, a missing row raises an exception that the caller shows in a message box.
        ''' </summary>
        Private Sub AddEdit(RecID As Guid)
            Group_ = CInt(grdAsset_.ActiveRow.Cells("GroupID").Value)
            Try
                Dim frm As frmAsset
                Try
                    frm = New frmAsset(CaseManager_)
                    With frm
                        .init(Group_, RecID)
                        If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                            ' On OK, the flag makes the rebuild reopen the group just edited
                            ' instead of collapsing everything.
                            InternalCall_ = True
                            RefreshAssetGrid()
                        End If
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    If frm IsNot Nothing Then frm.Dispose()
                End Try
            Finally
                ' Runs even after Cancel or an error, raising InitializeRow again for every row so
                ' Balance visibility and end-note images match the current data.
                grdAsset_.Rows.Refresh(RefreshRow.FireInitializeRow)
            End Try
        End Sub

        Private Sub ucAssets_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        End Sub

#End Region

    End Class

End Namespace
