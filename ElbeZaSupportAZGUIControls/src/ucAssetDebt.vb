' Shows one group of a case's assets or debts in an editable grid, with a caption and an Add New
' button above it. The constructor used fixes whether the control serves assets or debts and which
' group, and builds the toolbar and an empty grid. Nothing is bound until RefreshControl runs: its
' first call fetches the data provider and case manager, and then it binds a filtered view.
' Binding fires the grid's layout and row events, which shape the columns and set per-row cell
' visibility and end-note icons. Cell buttons, double-clicks and the toolbar open detail, end-note
' or delete flows through the case manager.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data

Partial Public Class ucAssetDebt
    Implements ISupportAZControl

#Region " Data Members "

    ''' <summary>
    ''' Raised from the Delete button's Finally block, so listeners hear about it after every Delete
    ''' click, whether the user confirmed, declined or hit an error.
    ''' </summary>
    Public Event AfterCellUpdate()
    Const MenuAdd As String = "Add"
    Const ColDelete As String = "Delete"
    Const ColEndNote As String = "EndNote"
    Const ColDetailData As String = "DetailData"
    Const ColExempt As String = "Exempt"
    ''' <summary>
    ''' The provider, case manager and binder stay Nothing until the first RefreshAssetDebtGrid
    ''' call, so any handler that uses them assumes RefreshControl has already run.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Set once by the constructor and never changed. It selects the grid style, the columns, the
    ''' caption, the delete target and the detail dialog.
    ''' </summary>
    Private Type_ As Common.AssetDebt
    ''' <summary>
    ''' Holds either an AssetGroup or a DebtGroup value as a plain number, and is cast back to the
    ''' matching enum wherever Type_ says which one it is.
    ''' </summary>
    Private Group_ As Integer
    Private caption_ As String
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdAssetDebt_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents AssetDebtDataBinder_ As BindingSource
#End Region

#Region " Constructor "

    ''' <summary>
    ''' Passing an AssetGroup puts the control in asset mode. The DebtGroup overload is the only way
    ''' to get debt mode.
    ''' </summary>
    Public Sub New(ByVal Group As Common.AssetGroup)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Type_ = Common.AssetDebt.Asset
        Group_ = CType(Group, Integer)
        caption_ = Caption

        ' Builds the toolbar and an empty grid only. Data arrives on the first RefreshControl
        ' call.
        InitControl()
    End Sub

    Public Sub New(ByVal Group As Common.DebtGroup)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Type_ = Common.AssetDebt.Debt
        Group_ = CType(Group, Integer)
        caption_ = Caption

        InitControl()
    End Sub

#End Region

#Region " Public Methods "
    Friend Property Caption() As String
        Get
            Return caption_
        End Get
        Set(ByVal Value As String)
            caption_ = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be called at least once before the grid shows any rows, and again whenever the
    ''' underlying data should be re-read.
    ''' </summary>
    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        RefreshAssetDebtGrid()
    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' The toolbar is added before the grid. The grid then takes the Fill dock and is brought to
    ''' the front, so it occupies the space left below the top-docked toolbar.
    ''' </summary>
    Private Sub InitControl()
        InitGridToolStrip()
        InitAssetDebtGrid()
    End Sub
    Private Sub InitGridToolStrip()
        ToolStripGrid_ = New ToolStrip

        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        ' The caption label is the first toolbar item and shows GetCaption's text in 9-point bold
        ' Arial.
        Dim labUsed As New ToolStripLabel()
        labUsed.Text = GetCaption()
        Dim fnt12B As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        labUsed.Font = fnt12B
        ToolStripGrid_.Items.Add(labUsed)

        ' The button's Name, not its text, is what the ItemClicked handler matches on. Only this
        ' item carries the MenuAdd name, so clicking the caption label does nothing.
        Dim tsi As ToolStripItem = ToolStripGrid_.Items.Add("Add New", Registrar.Instance().GetImage("imgAdd"))
        tsi.Name = MenuAdd

        Controls.Add(ToolStripGrid_)
    End Sub
    Private Sub InitAssetDebtGrid()
        ' Any earlier grid instance is taken out of Controls first, so rebuilding never leaves two
        ' grids stacked in the control.
        If Controls.Contains(grdAssetDebt_) Then
            Controls.Remove(grdAssetDebt_)
        End If
        grdAssetDebt_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        ' Assets get the editable grid setup and debts the read-only one. The shared display
        ' settings below are applied to both.
        If Type_ = Common.AssetDebt.Asset Then
            InitGrid(grdAssetDebt_)
        Else
            InitReadOnlyGrid(grdAssetDebt_)
        End If

        Controls.Add(grdAssetDebt_)

        With grdAssetDebt_
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            .Dock = DockStyle.Fill
            .BringToFront()
            .DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        End With
    End Sub
    ''' <summary>
    ''' On the first call it creates the provider, binder and case manager. Later calls reuse them
    ''' and only swap in a fresh view for the same type and group.
    ''' </summary>
    Private Sub RefreshAssetDebtGrid()
        ' Populate datasource for the AssetDebtDB grid
        If moDataProvider_ Is Nothing Then
            ' The provider is looked up by plugin name through the Registrar. Its CaseManager
            ' supplies the asset and debt collections and the end notes used by the rest of this
            ' control.
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)
            AssetDebtDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager()
        End If


        ' Group_ is cast back to the enum that matches Type_, so the same number selects an
        ' AssetGroup view in asset mode or a DebtGroup view in debt mode.
        If Type_ = Common.AssetDebt.Asset Then
            AssetDebtDataBinder_.DataSource = CaseManager_.AssetDebt.Assets.GetDataView(CType(Group_, Common.AssetGroup))
        Else
            AssetDebtDataBinder_.DataSource = CaseManager_.AssetDebt.Debts.GetDataView(CType(Group_, Common.DebtGroup))
        End If
        ' Mono's BindingSource clears the view's group filter as it takes the view, so it gets the filter too.
        AssetDebtDataBinder_.Filter = "GroupID = " & Group_

        ' Assigning the data source makes the grid fire InitializeLayout and then InitializeRow
        ' for each row. Those handlers call GetTitleList, GetStatusList and the end-note lookup,
        ' so moDataProvider_ and CaseManager_ must be set before this line.
        grdAssetDebt_.DataSource = AssetDebtDataBinder_
    End Sub
    ''' <summary>
    ''' Builds the dropdown for the TitleID column. Each item's data value is the row's TitleID and
    ''' its display text is Description, so the cell stores the ID and shows the text. An empty
    ''' table yields an empty list.
    ''' </summary>
    Private Function GetTitleList() As Infragistics.Win.ValueList
        Dim vList As New Infragistics.Win.ValueList()
        Dim tblTemp As DataTable = moDataProvider_.GetTitleList()
        Dim Row As DataRow
        For Each Row In tblTemp.Rows
            vList.ValueListItems.Add(Row("TitleID"), CType(Row("Description"), String))
        Next
        Return vList
    End Function
    ''' <summary>
    ''' Same pattern as GetTitleList, keyed on StatusID, and used for the Status dropdown in both
    ''' modes.
    ''' </summary>
    Private Function GetStatusList() As Infragistics.Win.ValueList
        Dim vList As New Infragistics.Win.ValueList()
        Dim tblTemp As DataTable = moDataProvider_.GetStatusList()
        Dim Row As DataRow
        For Each Row In tblTemp.Rows
            vList.ValueListItems.Add(Row("StatusID"), CType(Row("Description"), String))
        Next
        Return vList
    End Function
    ''' <summary>
    ''' Dispatches on Type_ to the asset or debt caption table. Any other Type_ value yields an
    ''' empty caption.
    ''' </summary>
    Private Function GetCaption() As String
        Select Case Type_
            Case Common.AssetDebt.Asset
                Return GetAssetCaption(CType(Group_, Common.AssetGroup))
            Case Common.AssetDebt.Debt
                Return GetDebtCaption(CType(Group_, Common.DebtGroup))
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Maps each asset group to a numbered heading. For example, RealProperty gives "5. Real
    ''' Property". A group not listed here leaves Cap at its initial empty string.
    ''' </summary>
    Private Function GetAssetCaption(ByVal Group As Common.AssetGroup) As String

        Dim Cap As String = ""
        Select Case Group
            Case Common.AssetGroup.CashAndFinancialInstitutionAccounts
                Cap = "1. Cash and Financial Institution Accounts"
            Case Common.AssetGroup.InvestmentsStocksBondsNotesCertificaesOfDesposit
                Cap = "2. Investments: stocks, bonds, notes, certificates of deposit, mortgages, deeds of trust, etc."
            Case Common.AssetGroup.LifeInsuranceCompanyOwnerPolicyNumberInsuredBeneficiaryValues
                Cap = "3. Life Insurance: company name, owner, policy number, insured, beneficiary, death benefits and cash surrender value (if any)"
            Case Common.AssetGroup.RetirementPension
                Cap = "4. Retirement Plans:  pension, profit-sharing, 401(k), deferred compensation."
            Case Common.AssetGroup.RealProperty
                Cap = "5. Real Property"
            Case Common.AssetGroup.BusinessInterestsCorporationsPartnershipsLimitedProprietorships
                Cap = "6. Business Interests:  corporations, partnerships, limited liability corporations, joint ventures, proprietorships"
            Case Common.AssetGroup.VehiclesCarsMotorCyclesMotorHomesBoatsTrailers
                Cap = "7. Vehicles: cars, motorcycles, motor homes, boats, trailers, etc."
            Case Common.AssetGroup.PersonalPropertyMoreThat100InValuesHouseInventory
                Cap = "8. Personal Property over $100 in Value:  household goods, personal effects, antiques, objects of intrinsic value"
            Case Common.AssetGroup.MiscellaneousAssets
                Cap = "9. Miscellaneous Assets"
        End Select
        Return Cap
    End Function
    Private Function GetDebtCaption(ByVal Group As Common.DebtGroup) As String
        Dim Cap As String = ""
        Select Case Group
        End Select
        Return Cap
    End Function

#Region " Grid Events "

    ''' <summary>
    ''' A change in the Exempt column is committed to the data source at once with Row.Update,
    ''' instead of waiting for the row to lose focus.
    ''' </summary>
    Private Sub grdAssetDebt__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAssetDebt_.CellChange
        If e.Cell.Column.Key = ColExempt Then
            e.Cell.Row.Update()
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the key of the column whose button was clicked. Delete, DetailData and EndNote
    ''' are unbound columns added in InitializeLayout.
    ''' </summary>
    Private Sub grdAssetDebt__ClickCellButton(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAssetDebt_.ClickCellButton
        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    Dim strQuestion As String = "Delete selected record. Continue?"
                    ' Button2 (No) is the default, so pressing Enter at the prompt does not
                    ' delete.
                    If MessageBox.Show(strQuestion, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        ' The record comes from the binder's Current item, not from e.Cell.Row. It
                        ' relies on the binder's position following the grid's active row.
                        Dim RowView As DataRowView = CType(AssetDebtDataBinder_.Current, DataRowView)
                        Dim Row As DataRow = RowView.Row
                        Dim AssetDebtID As Guid = CType(Row("AssetDebtID"), Guid)
                        If Type_ = Common.AssetDebt.Asset Then
                            ' The case manager's collection removes the record by its AssetDebtID.
                            ' Any exception is shown to the user instead of propagating.
                            CaseManager_.AssetDebt.Assets.Delete(AssetDebtID, True)
                        Else
                            CaseManager_.AssetDebt.Debts.Delete(AssetDebtID, True)
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try
            ' Same immediate commit as in CellChange, for clicks that arrive through a cell button
            ' rather than an edit.
            Case ColExempt
                e.Cell.Row.Update()
            ' Passes the cell along so the end-note dialog can refresh that cell's button image
            ' after saving.
            Case ColEndNote
                Dim RowView As DataRowView = CType(AssetDebtDataBinder_.Current, DataRowView)
                Dim Row As DataRow = RowView.Row
                Dim RecID As Guid = CType(Row("AssetDebtID"), Guid)
                AddEditEndNote(RecID, e.Cell)
            Case ColDetailData
                Dim RowView As DataRowView = CType(AssetDebtDataBinder_.Current, DataRowView)
                Dim Row As DataRow = RowView.Row
                Dim RecID As Guid = CType(Row("AssetDebtID"), Guid)
                EditDetails(RecID)
        End Select
    End Sub
    ''' <summary>
    ''' Fires when a data source is bound. It hides every bound column, then re-shows and orders
    ''' only the ones this mode needs, and appends the unbound button columns.
    ''' </summary>
    Private Sub grdAssetDebt__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAssetDebt_.InitializeLayout
        Dim Band As Infragistics.Win.UltraWinGrid.UltraGridBand = e.Layout.Bands(0)
        Dim colCollection As Infragistics.Win.UltraWinGrid.ColumnsCollection = Band.Columns
        Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn

        ' Band headers are switched off, so the captions set below do not appear in a band header
        ' row.
        Band.ColHeadersVisible = False

        ' Hiding everything first means a new column in the data view stays invisible unless this
        ' handler lists it.
        For Each Column In colCollection
            Column.Hidden = True
        Next

        ' Inserted at index 0 with VisiblePosition 0, so the delete button is always the leftmost
        ' cell. TabStop False keeps keyboard tabbing off it.
        With colCollection.Insert(0, ColDelete)
            .Header.Caption = " "
            .Header.VisiblePosition = 0
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            .CellButtonAppearance.Image = Registrar.Instance().GetImage("imgRemoveSmall")
            .Width = 20
            .TabStop = False
        End With

        ' Asset order: Description, valuation date, Title, $ Value (NetValue), Status, Exempt,
        ' Details.
        If Type_ = Common.AssetDebt.Asset Then
            With colCollection("Description")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 285
            End With
            With colCollection("EvalDate")
                .Header.Caption = "Valuation Date(Mo/Day/Yr)."
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 90
            End With
            With colCollection("TitleID")
                .Header.Caption = "Title"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                ' The dropdown shows the description while the cell keeps the TitleID, as built in
                ' GetTitleList.
                .ValueList = GetTitleList()

                .Width = 49
            End With
            With colCollection("NetValue")
                .Header.Caption = "$ Value"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 80
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                ' Positive numbers show with thousands separators and negatives in parentheses.
                ' For example, 1234567 displays as 1,234,567 and -1500 displays as (1,500).
                .Format = "#,##0;(#,##0)"
                ' The mask allows up to ten digit places with the locale's formatting. The same
                ' mask and format are repeated for the debt money columns.
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Chr(0)
            End With
            With colCollection("StatusID")
                .Header.Caption = "Status"
                .Header.VisiblePosition = 5
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .ValueList = GetStatusList()
                .Width = 75
            End With
            With colCollection(ColExempt)
                .Header.Caption = ColExempt
                .Header.VisiblePosition = 6
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 60
            End With
            ' Added with Add rather than Insert because its place comes from VisiblePosition, not
            ' from its index in the collection.
            With colCollection.Add(ColDetailData)
                .Header.Caption = "Details"
                .Header.VisiblePosition = 7
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance().GetImage("Details")
                .Width = 52
            End With
        End If

        ' Debt order differs from assets: Description, Ownership (TitleID), Monthly Payment
        ' (CurrentValue), Status, Total Owed, valuation date, Exempt, Details.
        If Type_ = Common.AssetDebt.Debt Then
            With colCollection("Description")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 240
            End With
            With colCollection("TitleID")
                .Header.Caption = "Ownership"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .ValueList = GetTitleList()

                .Width = 39
            End With
            ' In debt mode the CurrentValue field is labelled Monthly Payment. It gets the same
            ' money format and mask as NetValue in asset mode.
            With colCollection("CurrentValue")
                .Header.Caption = "Monthly Payment"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 80
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Chr(0)
            End With
            With colCollection("StatusID")
                .Header.Caption = "Status"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .ValueList = GetStatusList()
                .Width = 70
            End With
            With colCollection("TotalOwed")
                .Header.Caption = "Total Owed"
                .Header.VisiblePosition = 5
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 80
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Chr(0)
            End With
            With colCollection("EvalDate")
                .Header.Caption = "Valuation Date(Mo/Day/Yr)."
                .Header.VisiblePosition = 6
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 90
            End With
            With colCollection(ColExempt)
                .Header.Caption = ColExempt
                .Header.VisiblePosition = 7
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 60
            End With
            With colCollection.Add(ColDetailData)
                .Header.Caption = "Details"
                .Header.VisiblePosition = 8
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance().GetImage("Details")
                .Width = 50
            End With
        End If

        ' The end-note column has no VisiblePosition set. Its image is set per row in
        ' InitializeRow through RefreshButtonImage, not here.
        With colCollection.Add(ColEndNote)
            .Header.Caption = "EN"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            .Width = 20
            .TabStop = False
        End With

    End Sub
    ''' <summary>
    ''' Runs for each row on binding and again on every Rows.Refresh with FireInitializeRow. It
    ''' resets cell visibility from the row's status and sets the end-note icon.
    ''' </summary>
    Private Sub grdAssetDebt__InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdAssetDebt_.InitializeRow
        Dim AssetDebtDB_Band As Infragistics.Win.UltraWinGrid.UltraGridBand = grdAssetDebt_.DisplayLayout.Bands(0)
        ' Only rows of the top band are handled. Rows of any other band return before their cells
        ' are looked up.
        If Not e.Row.Band Is AssetDebtDB_Band Then Exit Sub

        ' StatusID holds the numeric status, cast to ALStatusType. Only Missing and Destroyed hide
        ' value cells.
        Dim Mode As Common.ALStatusType = CType(e.Row.Cells("StatusID").Value, Common.ALStatusType)
        If Mode = Common.ALStatusType.Missing _
                  Or Mode = Common.ALStatusType.Destroyed Then

            If Type_ = Common.AssetDebt.Asset Then
                e.Row.Cells("NetValue").Hidden = True

            End If

            ' For a debt, Total Owed is always hidden here. Monthly Payment is hidden only when
            ' its text is blank or exactly "0", so a payment of 250 stays visible while 0 is
            ' hidden.
            If Type_ = Common.AssetDebt.Debt Then
                e.Row.Cells("TotalOwed").Hidden = True

                Dim CurrentValue As String = ""
                CurrentValue = e.Row.Cells("CurrentValue").Value.ToString
                If CurrentValue.Trim.Length = 0 Or CurrentValue = "0" Then
                    e.Row.Cells("CurrentValue").Hidden = True
                End If
            End If


        Else
            ' InitializeRow fires again on every refresh, so a row whose status has moved away
            ' from Missing or Destroyed must have its value cells shown again here.
            e.Row.Cells("CurrentValue").Hidden = False
            e.Row.Cells("TotalOwed").Hidden = False
            If Type_ = Common.AssetDebt.Asset Then
                e.Row.Cells("NetValue").Hidden = False
            End If
        End If

        ' Every row's end-note button gets an icon showing whether a note already exists for this
        ' AssetDebtID.
        Dim AssetDebtID As Guid = CType(e.Row.Cells("AssetDebtID").Value, Guid)
        RefreshButtonImage(AssetDebtID, e.Row.Cells(ColEndNote))

    End Sub
    ''' <summary>
    ''' Key handling for the grid is forwarded, together with the grid itself, to the shared
    ''' GridKeyDown and GridKeyUp routines.
    ''' </summary>
    Private Sub grdAssetDebt__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAssetDebt_.KeyDown
        GridKeyDown(grdAssetDebt_, sender, e)
    End Sub
    Private Sub grdAssetDebt__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAssetDebt_.KeyUp
        GridKeyUp(grdAssetDebt_, sender, e)
    End Sub
    ''' <summary>
    ''' Dispatches on the clicked item's Name. Exceptions raised while adding are shown in a message
    ''' box rather than thrown.
    ''' </summary>
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try

                    If Type_ = Common.AssetDebt.Asset Then
                        ' In asset mode the new record is added straight to the case manager's
                        ' asset collection for this group, with no dialog.
                        CaseManager_.AssetDebt.Assets.AddNew(CType(Group_, Common.AssetGroup))
                    Else
                        ' In debt mode the new record is entered through the debt detail dialog
                        ' instead.
                        AddDebtRow(MenuAdd)
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Opens the detail dialog for the binder's current row. It handles the same grid as the other
    ''' handlers, in either mode.
    ''' </summary>
    Private Sub grdDebt__DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdAssetDebt_.DoubleClickRow
        Try
            Dim RowView As DataRowView = CType(AssetDebtDataBinder_.Current, DataRowView)
            Dim Row As DataRow = RowView.Row
            Dim RecID As Guid = CType(Row("AssetDebtID"), Guid)
            EditDetails(RecID)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Opens the debt detail dialog on a fresh DebtDetail. On OK, the grid rows are re-initialised
    ''' so visibility and icons are recalculated.
    ''' </summary>
    Private Sub AddDebtRow(ByVal Key As String)
        'Add new debt
        Dim RecID As Guid = Guid.Empty
        Dim Item As New DebtDetail()
        Using Dialog As New frmDebtDetail(Item)
            With Dialog
                ' init is called with False here but with True in EditDetails, which opens an
                ' existing record.
                .init(False)
                If .ShowDialog() = DialogResult.OK Then
                    grdAssetDebt_.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)
                End If
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Opens the end-note dialog keyed by the record's Guid as a string, the same key
    ''' RefreshButtonImage looks notes up by.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)
        'Open EndNote

        Try
            Using EndNoteDialog As New frmEndNote()
                With EndNoteDialog
                    .init(RecID.ToString)
                    If .ShowDialog() = DialogResult.OK Then
                        ' Only an OK result updates the icon, so cancelling leaves the button
                        ' showing the state it had before.
                        RefreshButtonImage(RecID, cell)
                        grdAssetDebt_.Update()
                    End If
                End With
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the edit icon when a note with non-blank text exists and the new icon otherwise. For
    ''' example, a note of only spaces trims to length 0 and shows the new icon.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)
        If CaseManager_.EndNotes.GetNote(RecID.ToString).Trim.Length > 0 Then
            cell.ButtonAppearance.Image = Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance().GetImage("imgEndNoteNew")
        End If
    End Sub

    ''' <summary>
    ''' Picks the asset or debt detail type and dialog from Type_, loads the record by RecID, and
    ''' re-initialises the grid rows when the dialog returns OK.
    ''' </summary>
    Private Sub EditDetails(ByVal RecID As Guid)
        Select Case Type_
            Case Common.AssetDebt.Asset
                Try
                    ' An empty Guid means there is no record to open. Return leaves the method at
                    ' once, passing through the empty Finally.
                    If RecID = Guid.Empty Then Return
                    Dim AssetDetails As New AssetDetail(RecID)
                    Using Dialog As New frmAssetDetail(AssetDetails)
                        With Dialog
                            .init(True)
                            If .ShowDialog() = DialogResult.OK Then
                                ' FireInitializeRow re-runs the row handler, so status-based
                                ' hiding and end-note icons reflect the edited values.
                                grdAssetDebt_.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)
                            End If
                        End With
                    End Using
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                End Try
            Case Common.AssetDebt.Debt
                Try
                    If RecID = Guid.Empty Then Return
                    Dim DebtDetails As New DebtDetail(RecID)
                    Using Dialog As New frmDebtDetail(DebtDetails)
                        With Dialog
                            .init(True)
                            If .ShowDialog() = DialogResult.OK Then
                                grdAssetDebt_.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)
                            End If
                        End With
                    End Using
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                End Try
        End Select
    End Sub

#End Region


End Class
