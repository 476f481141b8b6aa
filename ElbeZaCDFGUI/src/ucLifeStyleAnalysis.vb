' Shows a case's lifestyle-analysis data in one hierarchical grid with a toolbar for editing
' transactions, printing reports and exporting. DataLoadType and ParentID choose which view
' RefreshControl loads, and grdDetails__InitializeLayout must map the grid's bands the same way,
' because the band count depends on that level. The constructor builds the toolbar and grid once,
' then each RefreshControl rebinds the data and resets the buttons. Every toolbar or grid action
' that changes data ends by calling RefreshControl, so the grid and the button states reload from
' the business object.
Imports ElbeZa.CDF.[Enum]

Public Class ucLifeStyleAnalysis
    Implements GUI.ICDFControl

    ''' <summary>
    ''' Data-provider plugin fetched from Registrar in the constructor; RefreshControl reads the
    ''' current CaseManager from it on every call.
    ''' </summary>
    Private moDataProvider_ As Data.IDataProvider
    Private CaseManager_ As BO.CaseManager
    ''' <summary>
    ''' Declared WithEvents and reassigned on every refresh, so it always points at the current
    ''' case's analyzer.
    ''' </summary>
    Private WithEvents LifeStyleAnalyzerBO_ As BO.LifeStyleAnalyzer

#Region "Trans tool strip"
    Private WithEvents ToolStripTrans_ As ToolStrip
    ''' <summary>
    ''' Menu names are the keys used by both ToolStripTrans_.Items(...) lookups and the ItemClicked
    ''' Select; renaming one without the other breaks that button's lookup.
    ''' </summary>
    Private Const MenuTransAdd As String = "AddT"
    Private Const MenuTransEdit As String = "EditT"
    Private Const MenuTransRemove As String = "DeleteT"
#End Region

#Region "Analysis tool strip"
    ''' <summary>
    ''' These strings serve as both the button text and the item Name, so Items(MenuExportFromCIS)
    ''' finds the item by the same value it displays.
    ''' </summary>
    Private Const MenuExportFromCIS As String = "Export Data to CIS"
    Private Const MenuPrintStatement As String = "Print Statement"
    Private Const MenuAnalysisReport As String = "Analysis Report"
    Private Const MenuPrintCategoryList As String = "Print Category List"
#End Region

    ''' <summary>
    ''' WithEvents, so the Handles clauses below follow whichever grid instance InitDetailGrid last
    ''' assigned.
    ''' </summary>
    Public WithEvents grdDetails_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private GrdBinder_ As BindingSource
    ''' <summary>
    ''' Key of the unbound button column inserted in the transaction band, which ClickCellButton
    ''' matches on; also used as the Remove button's text and the delete prompt's caption.
    ''' </summary>
    Private Const ColDelete As String = "Delete"

    ''' <summary>
    ''' Tree level whose data is shown; defaults to Account and drives both the view chosen in
    ''' RefreshControl and the band mapping in InitializeLayout.
    ''' </summary>
    Private DataLoadType_ As CDFEnum.LifeStyleTreeLevel = CDFEnum.LifeStyleTreeLevel.Account
    ''' <summary>
    ''' Meaning depends on DataLoadType_: at Account level it is compared to an account type name,
    ''' at ActName level it is parsed as an account name Guid, and at Transaction level as a
    ''' statement Guid.
    ''' </summary>
    Private ParentID_ As String = ""

    Public Sub New(ByVal LifeStyleAnalyzerBO As BO.LifeStyleAnalyzer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider")
            LifeStyleAnalyzerBO_ = moDataProvider_.CaseManager().LifeStyleAnalyzerBO
            InitControl()
        End If
        RefreshControl()

    End Sub

    Public Property DataLoadType() As CDFEnum.LifeStyleTreeLevel
        Get
            Return DataLoadType_
        End Get
        Set(ByVal value As CDFEnum.LifeStyleTreeLevel)
            DataLoadType_ = value
        End Set
    End Property

    Public Property ParentID() As String
        Get
            Return ParentID_
        End Get
        Set(ByVal value As String)
            ParentID_ = value
        End Set
    End Property

    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        ' The case manager and analyzer are re-read rather than cached, so a refresh after a
        ' different case is loaded binds to that case's data.
        CaseManager_ = moDataProvider_.CaseManager()
        LifeStyleAnalyzerBO_ = CaseManager_.LifeStyleAnalyzerBO
        ' A new BindingSource per refresh detaches the grid from the previous view; assigning it
        ' as DataSource below makes the grid rebuild its layout and raise InitializeLayout.
        GrdBinder_ = New BindingSource

        Select Case DataLoadType_
            Case CDFEnum.LifeStyleTreeLevel.Account
                ' Bank accounts are the default; only a ParentID equal to the enum name, e.g.
                ' "CreditCardAccount", selects credit cards, while "" or any other text keeps
                ' BankAccount.
                Dim lAccountTypeID As BO.LifeStyleAnalyzer.AccountTypeID = BO.LifeStyleAnalyzer.AccountTypeID.BankAccount
                If ParentID_.Trim.Length > 0 AndAlso ParentID_ = BO.LifeStyleAnalyzer.AccountTypeID.CreditCardAccount.ToString Then
                    lAccountTypeID = BO.LifeStyleAnalyzer.AccountTypeID.CreditCardAccount
                End If
                BindView(GrdBinder_, LifeStyleAnalyzerBO_.GetAccountView(lAccountTypeID))
            Case CDFEnum.LifeStyleTreeLevel.ActName
                BindView(GrdBinder_, LifeStyleAnalyzerBO_.GetStatementView(ParentID_))
            Case CDFEnum.LifeStyleTreeLevel.Transaction
                BindView(GrdBinder_, LifeStyleAnalyzerBO_.GetTransactionView(ParentID_))
        End Select

        grdDetails_.DataSource = GrdBinder_

        ' Adding is offered only at Transaction level, because the Add handler parses ParentID_ as
        ' the statement that receives the new transaction.
        ToolStripTrans_.Items(MenuTransAdd).Enabled = DataLoadType_ = CDFEnum.LifeStyleTreeLevel.Transaction
        ' Edit and Remove start disabled after every rebind; AfterRowActivate re-enables them once
        ' a row that carries a transaction ID is activated.
        ToolStripTrans_.Items(MenuTransEdit).Enabled = False
        ToolStripTrans_.Items(MenuTransRemove).Enabled = False

        ' Export is shown only when the case manager reports a loaded file name; a blank or
        ' whitespace-only name hides it.
        ToolStripTrans_.Items(MenuExportFromCIS).Visible = CaseManager_.LoadedFileName.Trim.Length > 0
        ' These are the two levels the Print Statement handler can resolve to an account name; any
        ' other level would reach its Throw.
        ToolStripTrans_.Items(MenuPrintStatement).Enabled = DataLoadType_ = CDFEnum.LifeStyleTreeLevel.Transaction Or DataLoadType_ = CDFEnum.LifeStyleTreeLevel.ActName

    End Sub

    Private Sub InitControl()

        InitTransToolStrip()
        InitDetailGrid()

    End Sub

    ''' <summary>
    ''' Builds the single toolbar; each item gets a Name so it can later be found and toggled by key
    ''' rather than by position.
    ''' </summary>
    Private Sub InitTransToolStrip()
        ToolStripTrans_ = New ToolStrip
        Dim lItem As ToolStripItem
        lItem = ToolStripTrans_.Items.Add("Add Transaction", Registrar.Instance.GetImage("imgAdd"))
        lItem.Name = MenuTransAdd
        lItem = ToolStripTrans_.Items.Add("Edit", Registrar.Instance.GetImage("imgEditSmall"))
        lItem.Name = MenuTransEdit
        ' Edit and Remove need a selected transaction row, so they begin disabled.
        lItem.Enabled = False
        lItem = ToolStripTrans_.Items.Add(ColDelete, Registrar.Instance.GetImage("imgRemoveSmall"))
        lItem.Name = MenuTransRemove
        lItem.Enabled = False
        lItem = ToolStripTrans_.Items.Add(MenuExportFromCIS, Registrar.Instance.GetImage("imgExport"))
        lItem.Name = MenuExportFromCIS
        lItem = ToolStripTrans_.Items.Add(MenuPrintStatement, Registrar.Instance.GetImage("imgReport"))
        lItem.Name = MenuPrintStatement
        lItem = ToolStripTrans_.Items.Add(MenuAnalysisReport, Registrar.Instance.GetImage("imgReport"))
        lItem.Name = MenuAnalysisReport
        lItem = ToolStripTrans_.Items.Add(MenuPrintCategoryList, Registrar.Instance.GetImage("imgPdf"))
        lItem.Name = MenuPrintCategoryList
        ' The toolbar is added before the grid, so the later BringToFront on the grid lets it fill
        ' the space the toolbar leaves.
        Me.Controls.Add(ToolStripTrans_)
    End Sub

    Private Sub InitDetailGrid()

        ' Removes any earlier grid instance before a new one is created, so the control never
        ' holds two grids.
        If Controls.Contains(grdDetails_) Then
            Controls.Remove(grdDetails_)
        End If

        grdDetails_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        ' Shared defaults are applied first so the grid-specific settings below override them,
        ' e.g. ExtendLastColumn replaces ResizeAllColumns.
        InitGrid(grdDetails_)
        With grdDetails_
            ' With OnUpdate, edits are committed to the bound source only when an update is
            ' explicitly requested.
            .UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.False
            .Dock = DockStyle.Fill
        End With

        Controls.Add(grdDetails_)
        ' In WinForms docking, front-most controls are laid out last, so bringing the Fill-docked
        ' grid to the front keeps it from sliding under the toolbar.
        grdDetails_.BringToFront()

    End Sub

    ''' <summary>
    ''' Base grid settings: single-row selection, with a cell click selecting the whole row, which
    ''' GetCurrentTransID relies on when it reads Selected.Rows(0).
    ''' </summary>
    Private Sub InitGrid(ByVal grid_ As Infragistics.Win.UltraWinGrid.UltraGrid)

        With grid_.DisplayLayout

            With .Override
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.Word
                .SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
                .SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
                .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
                .CellPadding = 3
                .ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowAlternateAppearance.BackColor = Color.LightBlue
            End With


            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            .Appearance.BackColor = Color.White
        End With

    End Sub


#Region "Band InitializeLayout"
    ''' <summary>
    ''' Hides every bound column, then shows only the account description, so any new column in the
    ''' account view stays hidden unless it is listed here.
    ''' </summary>
    Private Sub AccountBand_InitializeLayout(ByVal bandAccountName As Infragistics.Win.UltraWinGrid.UltraGridBand)

        Dim lColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn

        Dim lColumns As Infragistics.Win.UltraWinGrid.ColumnsCollection
        lColumns = bandAccountName.Columns

        Dim columnsEnumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator = lColumns.GetEnumerator()

        While columnsEnumerator.MoveNext()
            lColumn = columnsEnumerator.Current()
            lColumn.Hidden = True
        End While

        With lColumns("Description")
            .Header.Caption = "Account Name"
            .Header.VisiblePosition = 0
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 300
            .Hidden = False
            .CellAppearance.ForeColorDisabled = Color.Black
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        End With

    End Sub

    ''' <summary>
    ''' Shows only the statement date and the opening and closing balances; any other statement
    ''' column stays hidden.
    ''' </summary>
    Private Sub StatementBand_InitializeLayout(ByVal bandStatement As Infragistics.Win.UltraWinGrid.UltraGridBand)

        Dim lColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn

        Dim lColumns As Infragistics.Win.UltraWinGrid.ColumnsCollection
        lColumns = bandStatement.Columns

        Dim columnsEnumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator = lColumns.GetEnumerator()

        While columnsEnumerator.MoveNext()
            lColumn = columnsEnumerator.Current()
            lColumn.Hidden = True
        End While

        With lColumns("StatementDate")
            .Header.Caption = "Statements"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Date
            .Header.VisiblePosition = 0
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
            .Hidden = False
        End With

        With lColumns("StatementBeginingBalance")
            .Header.Caption = "Begining Balance"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Double
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            ' Positive values are shown with grouping and two decimals, negative values in
            ' parentheses: 1234.5 displays as "1,234.50" and -1234.5 as "(1,234.50)".
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
            .Hidden = False
        End With

        With lColumns("StatementEndingBalance")
            .Header.Caption = "Ending Balance"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Double
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
            .Hidden = False
        End With

        ' Inserts an unbound column with an empty key and caption at position 3, after the two
        ' balances.
        With lColumns.Insert(3, "")
            .Header.Caption = ""
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
            .Hidden = False
        End With

    End Sub

    Private Sub TransactionBand_InitializeLayout(ByVal bandTransaction As Infragistics.Win.UltraWinGrid.UltraGridBand)

        Dim lColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn

        Dim lColumns As Infragistics.Win.UltraWinGrid.ColumnsCollection
        lColumns = bandTransaction.Columns

        Dim columnsEnumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator = lColumns.GetEnumerator()

        ' Every transaction column starts hidden with AutoEdit on; the listed columns below are
        ' then revealed in the order given by VisiblePosition.
        While columnsEnumerator.MoveNext()
            lColumn = columnsEnumerator.Current()
            lColumn.Hidden = True
            lColumn.AutoEdit = True
        End While

        ' An unbound button column at the left edge; its key ColDelete lets ClickCellButton tell a
        ' delete click apart from any other cell button.
        With lColumns.Insert(0, ColDelete)
            .Header.Caption = " "
            .Header.VisiblePosition = 0
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgRemoveSmall")
            .Width = 20
            ' TabStop off so keyboard tabbing moves between the data cells and skips the delete
            ' button.
            .TabStop = False
        End With

        With lColumns("TransDate")
            .Header.Caption = "Date"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Date
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
            .Hidden = False
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        End With

        With lColumns("TransType")
            .Header.Caption = "Type"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Descending
            ' Drop-down values come from the analyzer's transaction types, so stored TTI values
            ' are displayed by their descriptions.
            .ValueList = GetTransTypeList()
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 70
            .Hidden = False
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        End With

        With lColumns("Payee")
            .Header.Caption = "Payee"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
            .Width = 300
            .Hidden = False
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        End With

        With lColumns("Amount")
            .Header.Caption = "Amount"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Double
            .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Format = "#,##0.00;(#,##0.00)"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
            .Hidden = False
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        End With

        With lColumns("ExemptFlag")
            .Header.Caption = "Exempt"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            .Header.VisiblePosition = 5
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 25
            .Hidden = False
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        End With

        With lColumns("Category")
            .Header.Caption = "Category"
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            ' Drop-down values come from the provider's category table; a cell shows the
            ' Description that matches its LSA_CategoryID.
            .ValueList = GetLSACatagoryList()
            .Header.VisiblePosition = 6
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 300
            .Width = 300
            .Hidden = False
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        End With


        With lColumns("Memo")
            .Header.Caption = "Memo"
            .Header.VisiblePosition = 7
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Width = 300
            .Width = 200
            .Hidden = False
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        End With

    End Sub
#End Region

#Region "Events: Detail Grid"

    ''' <summary>
    ''' Selecting the activated row keeps Selected.Rows(0), which the Edit and Remove handlers read,
    ''' in step with the row the user moved to.
    ''' </summary>
    Private Sub grdDetails__AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdDetails_.AfterRowActivate
        grdDetails_.ActiveRow.Selected = True
        ' Statement and account rows yield Guid.Empty from GetCurrentTransID, so Edit and Remove
        ' stay disabled for them.
        Dim lHasData As Boolean = GetCurrentTransID() <> Guid.Empty
        ToolStripTrans_.Items(MenuTransEdit).Enabled = lHasData
        ToolStripTrans_.Items(MenuTransRemove).Enabled = lHasData
    End Sub

    Private Sub grdDetails__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdDetails_.ClickCellButton
        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    Dim lMessage As String = "Delete selected record. Continue?"
                    ' The second button, No, is the default, so pressing Enter does not delete.
                    If MessageBox.Show(lMessage, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        ' Only rows in a band that has a TransactionID column are deleted; the ID
                        ' is parsed from the cell's display text, and text that is not a Guid
                        ' throws into the catch below.
                        If e.Cell.Row.Band.Columns.Exists("TransactionID") Then
                            Dim lTransID As String = e.Cell.Row.Cells("TransactionID").Text
                            Dim lGuid As New Guid(lTransID)
                            LifeStyleAnalyzerBO_.DeleteTransaction(lGuid)
                            RefreshControl()
                        End If
                    End If

                Catch ex As Exception
                    ' After an error the grid is still refreshed, so it shows the data as it now
                    ' stands.
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                    RefreshControl()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Band indices shift with the level: an Account view nests account, statement and transaction
    ''' bands as 0, 1 and 2, an ActName view starts at statements, and a Transaction view has only
    ''' band 0.
    ''' </summary>
    Private Sub grdDetails__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdDetails_.InitializeLayout
        Select Case DataLoadType
            Case CDFEnum.LifeStyleTreeLevel.Account
                AccountBand_InitializeLayout(e.Layout.Bands(0))
                StatementBand_InitializeLayout(e.Layout.Bands(1))
                TransactionBand_InitializeLayout(e.Layout.Bands(2))

            Case CDFEnum.LifeStyleTreeLevel.ActName
                StatementBand_InitializeLayout(e.Layout.Bands(0))
                TransactionBand_InitializeLayout(e.Layout.Bands(1))

            Case CDFEnum.LifeStyleTreeLevel.Transaction
                TransactionBand_InitializeLayout(e.Layout.Bands(0))
        End Select
    End Sub

    Private Sub grdDetails__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdDetails_.DoubleClickRow
        Try
            EditTransaction(e.Row)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Refreshing in Finally reloads the grid whether the dialog saved, was cancelled or
            ' threw.
            RefreshControl()
        End Try
    End Sub

    ''' <summary>
    ''' The passed row is used only to check that its band has a TransactionID column; the IDs
    ''' passed to the dialog come from the selected row through GetCurrentTransID and
    ''' GetCurrentRowStatementID.
    ''' </summary>
    Private Sub EditTransaction(ByVal Row As Infragistics.Win.UltraWinGrid.UltraGridRow)
        If Row.Band.Columns.Exists("TransactionID") Then
            Dim lTransID As Guid = Guid.Empty
            lTransID = GetCurrentTransID()
            Dim lForm As frmTransaction = Nothing
            ' Guid.Empty is passed when the selected row's band has no StatementID column.
            Dim lStatementID As Guid = GetCurrentRowStatementID()
            lForm = New frmTransaction(LifeStyleAnalyzerBO_, lStatementID)
            With lForm
                .Init(lTransID)
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub

#End Region

#Region "Events: Tool Strip"

    Private Sub ToolStripTrans__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripTrans_.ItemClicked
        Select Case e.ClickedItem.Name
            Case MenuTransAdd
                Try
                    ' Unlike Edit, the dialog is initialised with Guid.Empty as the transaction
                    ' ID, and the statement comes from ParentID_, which must parse as a Guid or
                    ' the constructor throws into the catch.
                    Dim lTransID As Guid = Guid.Empty
                    Dim lStatementID As Guid = New Guid(ParentID_)
                    Dim lForm As frmTransaction = Nothing
                    lForm = New frmTransaction(LifeStyleAnalyzerBO_, lStatementID)
                    With lForm
                        .Init(lTransID)
                        .ShowDialog()
                        .Dispose()
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    RefreshControl()
                End Try
            Case MenuTransEdit
                Try
                    ' Edits the first selected row; AfterRowActivate keeps that row in step with
                    ' the activated one.
                    EditTransaction(grdDetails_.Selected.Rows(0))
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    RefreshControl()
                End Try
            Case MenuTransRemove
                Try
                    Dim lMessage As String = "Delete selected record. Continue?"
                    If MessageBox.Show(lMessage, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Dim lRow As DataRow
                        ' Reads the ID from the underlying DataRow rather than from cell text, so
                        ' the bound item must be a DataRowView whose TransactionID column holds a
                        ' Guid.
                        lRow = CType(grdDetails_.Selected.Rows(0).ListObject, DataRowView).Row
                        Dim lTransID As Guid = lRow("TransactionID")
                        LifeStyleAnalyzerBO_.DeleteTransaction(lTransID)
                        RefreshControl()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                    RefreshControl()
                End Try

            Case MenuExportFromCIS
                Try
                    Dim lForm As frmLSAExportToCIS
                    lForm = Nothing
                    lForm = New frmLSAExportToCIS
                    With lForm
                        .ShowDialog()
                        ' The export runs only when the dialog reports NeedExport, and the success
                        ' message follows it.
                        If .NeedExport Then
                            OnImportExport(CDFEnum.ImportExport.ExportLSA)
                            MessageBox.Show("Data Successfully Transferred.")
                        End If
                        .Dispose()
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            Case MenuPrintStatement
                Try
                    Dim lAccountNameID As Guid = Guid.Empty
                    Dim lStatementID As Guid = Guid.Empty
                    Dim lAccountTypeID As String
                    ' Resolves the account name for the report: at ActName level ParentID_ is the
                    ' account name ID and the statement ID stays Guid.Empty; at Transaction level
                    ' ParentID_ is the statement ID and the account comes from that statement's
                    ' row.
                    Select Case DataLoadType_
                        Case CDFEnum.LifeStyleTreeLevel.ActName
                            lAccountNameID = New Guid(ParentID_)
                        Case CDFEnum.LifeStyleTreeLevel.Transaction
                            lStatementID = New Guid(ParentID_)
                            Dim lStatementTable As DataTable
                            Dim lStatementRow As DataRow
                            lStatementTable = LifeStyleAnalyzerBO_.Statement()
                            ' Rows.Find looks the statement up by primary key; if nothing matches
                            ' it returns Nothing, and the next line's access throws into the
                            ' catch's message box.
                            lStatementRow = lStatementTable.Rows.Find(ParentID_)
                            lAccountNameID = CType(lStatementRow("AccountNameID"), Guid)
                        Case Else
                            Throw New Exception("Can not print statement report from selected node.")
                    End Select
                    Dim lAccountNameRow As DataRow
                    ' The account name row supplies the description and type passed to the report,
                    ' so both ID paths above must end at an existing account.
                    lAccountNameRow = LifeStyleAnalyzerBO_.AccountName().Rows.Find(lAccountNameID)
                    Dim lAccountName As String = CStr(lAccountNameRow("Description"))
                    lAccountTypeID = CStr(lAccountNameRow("AccountTypeID"))
                    Dim lRptViewer As New ElbeZa.CDF.ReportViewer.ReportViewer
                    lRptViewer.LoadLSPrintStatReport(lAccountNameID, lStatementID, lAccountName, lAccountTypeID)
                    Dim Frm As New GUI.frmRptViewer(lRptViewer)
                    Frm.ShowDialog()
                    Frm.Dispose()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            Case MenuPrintCategoryList
                Dim lFileName As String
                ' The category list is a PDF expected in the application's startup folder; when
                ' present, Process.Start opens it with the file type's associated program.
                lFileName = Application.StartupPath + "\\LSA-Categories.pdf"
                If IO.File.Exists(lFileName) Then
                    Process.Start(lFileName)
                Else
                    MessageBox.Show(lFileName & " file not found.")
                End If

            Case MenuAnalysisReport
                Try
                    Dim lForm As frmAnalysisDuration
                    lForm = Nothing
                    lForm = New frmAnalysisDuration(LifeStyleAnalyzerBO_)
                    With lForm
                        .ShowDialog()
                        ' The report is shown only if the duration dialog sets ShowReport, using
                        ' the date range chosen in it.
                        If .ShowReport Then
                            Dim lFromDate As Date = .FromDate
                            Dim lToDate As Date = .ToDate
                            Dim lRptViewer As New ElbeZa.CDF.ReportViewer.ReportViewer
                            lRptViewer.LoadLSAnalysisReport(lFromDate, lToDate)
                            Dim Frm As New GUI.frmRptViewer(lRptViewer)
                            Frm.ShowDialog()
                            Frm.Dispose()
                        End If
                        .Dispose()
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    RefreshControl()
                End Try

        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Returns Guid.Empty when there is no binder, no current item, no selected row, or when the
    ''' selected row's band lacks a TransactionID column; otherwise that cell's text must parse as a
    ''' Guid.
    ''' </summary>
    Private Function GetCurrentTransID() As Guid
        Dim lGuid As Guid = Guid.Empty
        If GrdBinder_ IsNot Nothing AndAlso
           GrdBinder_.Current IsNot Nothing AndAlso
           grdDetails_.Selected.Rows.Count > 0 Then
            Dim lRow As Infragistics.Win.UltraWinGrid.UltraGridRow
            lRow = grdDetails_.Selected.Rows(0)
            If lRow.Band.Columns.Exists("TransactionID") Then
                Dim lTransID As String = lRow.Cells("TransactionID").Text
                lGuid = New Guid(lTransID)
            End If
        End If
        Return lGuid
    End Function

    ''' <summary>
    ''' Reads StatementID from the first selected grid row and parses its text; returns Guid.Empty
    ''' when there is no binder or current item, or when the row's band has no StatementID column.
    ''' </summary>
    Private Function GetCurrentRowStatementID() As Guid
        Dim lGuid As Guid = Guid.Empty
        If GrdBinder_ IsNot Nothing AndAlso
           GrdBinder_.Current IsNot Nothing Then
            Dim lRow As Infragistics.Win.UltraWinGrid.UltraGridRow
            lRow = grdDetails_.Selected.Rows(0)
            If lRow.Band.Columns.Exists("StatementID") Then
                Dim lStatementID As String = lRow.Cells("StatementID").Text
                lGuid = New Guid(lStatementID)
            End If
        End If
        Return lGuid
    End Function

#Region "Value lists combos"

    ''' <summary>
    ''' Builds a new value list each time a transaction band is laid out, with LSA_CategoryID as the
    ''' stored value and Description as the shown text.
    ''' </summary>
    Private Function GetLSACatagoryList() As Infragistics.Win.ValueList

        Dim lCatagoryList As New Infragistics.Win.ValueList
        Dim lTable As DataTable

        lTable = moDataProvider_.GetLSACatogary().DataTable
        For Each lRow As DataRow In lTable.Rows
            lCatagoryList.ValueListItems.Add(lRow("LSA_CategoryID"), CStr(lRow("Description")))
        Next

        Return lCatagoryList

    End Function

    ''' <summary>
    ''' Stores TTI as each item's data value and Description as its display text, so the TransType
    ''' cells show readable type names.
    ''' </summary>
    Private Function GetTransTypeList() As Infragistics.Win.ValueList

        Dim lTransTypeList As New Infragistics.Win.ValueList
        Dim lTable As DataTable

        lTable = LifeStyleAnalyzerBO_.GetTransType()
        For Each lRow As DataRow In lTable.Rows
            lTransTypeList.ValueListItems.Add(lRow("TTI"), CStr(lRow("Description")))
        Next

        Return lTransTypeList

    End Function

#End Region

End Class
