Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.SupportNY.Data

Namespace Controls
    ''' <summary>
    ''' A list of the case on an editable grid: Add New adds a row, the row's button deletes it
    ''' after a question. Columns are given as "Key|Caption|Width".
    ''' </summary>
    Public MustInherit Class ucGridList
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' Raised in the Finally of the delete-button handler, so listeners hear of every click on
        ''' the delete column, whether the user answered Yes or No or the delete threw; adding a row
        ''' does not raise it.
        ''' </summary>
        Public Event AfterCellUpdate()

#Region " Fields "
        ''' <summary>
        ''' The toolstrip item gets this Name, and ItemClicked matches on the Name rather than the
        ''' shown text.
        ''' </summary>
        Private Const MenuAdd As String = "Add"
        ''' <summary>
        ''' Used both as the key of the inserted button column and as the caption of the
        ''' confirmation box.
        ''' </summary>
        Private Const ColDelete As String = "Delete"
        Private WithEvents ToolStripGrid_ As New ToolStrip
        Protected WithEvents Grid_ As New UltraGrid
        Private Binder_ As New BindingSource
        ''' <summary>
        ''' Name of the column that holds each row's Guid; it is read only when a row's delete
        ''' button is pressed.
        ''' </summary>
        Private KeyColumn_ As String
        ''' <summary>
        ''' Each entry is "Key|Caption|Width"; the array order gives the visible order after the
        ''' delete column.
        ''' </summary>
        Private Columns_() As String
        Protected moDataProvider_ As IDataProvider
        Protected CaseManager_ As ElbeZa.SupportNY.BO.CaseManager
#End Region

        ''' <summary>
        ''' Nothing is bound here; the grid stays empty until RefreshControl runs.
        ''' </summary>
        Protected Sub New(ByVal KeyColumn As String, ByVal ParamArray Columns() As String)
            KeyColumn_ = KeyColumn
            Columns_ = Columns
            ToolStripGrid_.Dock = DockStyle.Top
            ToolStripGrid_.Items.Add("Add New", Registrar.Instance.GetImage("imgAdd")).Name = MenuAdd
            InitGrid(Grid_)
            Grid_.Dock = DockStyle.Fill
            Controls.Add(Grid_)
            Controls.Add(ToolStripGrid_)
            ' The grid is brought to the front so it is docked last: the toolstrip takes the top
            ' strip first, and Fill then gets only the space below it.
            Grid_.BringToFront()
        End Sub

        ''' <summary>
        ''' Called only from RefreshControl, after CaseManager_ has been set there.
        ''' </summary>
        Protected MustOverride Function GetDataView() As DataView
        Protected MustOverride Sub AddRow()
        Protected MustOverride Sub DeleteRow(ByVal ID As Guid)

        ''' <summary>Binds the grid to the current case's list.</summary>
        Public Sub RefreshControl()
            ' Provider and case manager are looked up on every refresh, so the list follows the
            ' provider's current case; this replaces any manager a subclass constructor stored.
            moDataProvider_ = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
            CaseManager_ = moDataProvider_.CaseManager
            ' The binder takes the view's filter: Mono's BindingSource puts its own Filter on the
            ' view it is given.
            Dim oView As DataView = GetDataView()
            Binder_.Filter = oView.RowFilter
            Binder_.DataSource = oView
            Grid_.DataSource = Binder_
        End Sub

        ''' <summary>
        ''' Every column of the bound view is hidden first, and only the keys named in Columns_ are
        ''' shown again, so a key column such as ChildID stays hidden unless listed. Each key must
        ''' name a column of the band, or the indexer lookup fails.
        ''' </summary>
        Private Sub Grid__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles Grid_.InitializeLayout
            Dim columns As ColumnsCollection = e.Layout.Bands(0).Columns
            For Each oCol As UltraGridColumn In columns
                oCol.Hidden = True
            Next
            With columns.Insert(0, ColDelete)
                .Header.Caption = " "
                .Style = ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgRemoveSmall")
                .Width = 20
                .TabStop = False
            End With
            ' VisiblePosition is i + 1 because the delete column holds 0; for example "DOB|Date of
            ' Birth|90" at i = 3 gets caption "Date of Birth", position 4 and width 90.
            For i As Integer = 0 To Columns_.Length - 1
                Dim Parts() As String = Columns_(i).Split("|"c)
                With columns(Parts(0))
                    .Header.Caption = Parts(1)
                    .Header.VisiblePosition = i + 1
                    .Width = CInt(Parts(2))
                    .Hidden = False
                End With
            Next
        End Sub

        ''' <summary>
        ''' Clicks on any other button column are ignored; the default button is No (Button2), so
        ''' Enter alone does not delete.
        ''' </summary>
        Private Sub Grid__ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles Grid_.ClickCellButton
            If e.Cell.Column.Key <> ColDelete Then Return
            Try
                If MessageBox.Show("Delete selected record. Continue?", ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    ' The row's key cell is converted to a Guid and handed to the subclass, which
                    ' removes the record from the business object.
                    DeleteRow(CType(e.Cell.Row.Cells(KeyColumn_).Value, Guid))
                End If
            Catch ex As Exception
                ' A failed conversion or delete is reported to the user instead of propagating.
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            Finally
                RaiseEvent AfterCellUpdate()
            End Try
        End Sub

        Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
            If e.ClickedItem.Name <> MenuAdd Then Return
            Try
                ' Errors from the subclass are shown the same way as delete errors.
                AddRow()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            End Try
        End Sub

        Private Sub Grid__KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid_.KeyDown
            GridKeyDown(Grid_, sender, e)
        End Sub

        Private Sub Grid__KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid_.KeyUp
            GridKeyUp(Grid_, sender, e)
        End Sub
    End Class

    ''' <summary>The children of one party (this relationship or another one).</summary>
    Public Class ucChildren
        Inherits ucGridList

        Private Party_ As ChildParty

        Public Sub New(ByVal Party As ChildParty)
            ' ChildID is the Guid key; the remaining entries fix the six visible columns.
            MyBase.New("ChildID", "FName|First Name|110", "MidInitials|MI|35", "LName|Last Name|110", "DOB|Date of Birth|90", _
                       "SSN|SSN|90", "ResideWith|Resides With|100")
            Party_ = Party
        End Sub

        Protected Overrides Function GetDataView() As DataView
            ' The view is taken for this control's party, so each panel lists only its own party's
            ' children.
            Return CaseManager_.ChildrenBO.GetDataView(Party_)
        End Function

        Protected Overrides Sub AddRow()
            ' New rows are created for this control's party.
            CaseManager_.ChildrenBO.AddNew(Party_)
        End Sub

        Protected Overrides Sub DeleteRow(ByVal ID As Guid)
            CaseManager_.ChildrenBO.Delete(ID)
        End Sub
    End Class

    ''' <summary>The other expenses (description and weekly amount) of Expense2.</summary>
    Public Class ucOtherExp
        Inherits ucGridList

        Public Sub New(ByVal Manager As ElbeZa.SupportNY.BO.CaseManager)
            MyBase.New("OtherExpID", "Notes|Other Expense|300", "Amount|Amount|90")
            ' The stored manager is replaced by the provider's manager on each RefreshControl,
            ' before GetDataView runs.
            CaseManager_ = Manager
        End Sub

        Protected Overrides Function GetDataView() As DataView
            Return CaseManager_.FinancesExpense.OtherExp.GetDataView
        End Function

        Protected Overrides Sub AddRow()
            CaseManager_.FinancesExpense.OtherExp.AddNew()
        End Sub

        Protected Overrides Sub DeleteRow(ByVal ID As Guid)
            CaseManager_.FinancesExpense.OtherExp.Delete(ID)
        End Sub
    End Class

    ''' <summary>The dependents claimed on the tax return (Gross Income).</summary>
    Public Class ucDependentsClaimed
        Inherits ucGridList

        Public Sub New(ByVal Manager As ElbeZa.SupportNY.BO.CaseManager)
            MyBase.New("DependentsClaimedID", "DependentName|Name of Dependent|250", "SSN|SSN|100")
            CaseManager_ = Manager
        End Sub

        Protected Overrides Function GetDataView() As DataView
            Return CaseManager_.FinancesIncome.DependentsClaimed.GetDataView
        End Function

        Protected Overrides Sub AddRow()
            CaseManager_.FinancesIncome.DependentsClaimed.AddNew()
        End Sub

        Protected Overrides Sub DeleteRow(ByVal ID As Guid)
            CaseManager_.FinancesIncome.DependentsClaimed.Delete(ID)
        End Sub
    End Class
End Namespace
