' A user control that shows a case's liabilities in an UltraGrid, with category rows as parents
' and liability items as children. The constructor gets the data provider plugin and case manager,
' builds the grid and a local category/item DataSet. It must run before RefreshControl, which
' loads PartE from the case manager and rebinds the grid through a BindingSource. The grid's
' InitializeLayout, InitializeRow and cell-edit handlers then shape the columns, hide amounts on
' exempt items and commit edits. Editing an item's TotalOwed asks the liabilities business object
' to recompute that item's distribution.
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.GUI.Common
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CIS.Common.Delegates
Imports ElbeZa.CIS.GUI.modMain


Namespace Controls
Public Class ucLiabilitiesDistribution
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

Public Event OnLiabilitiesChanged()

    ''' <summary>
    ''' Taken from the data provider, in the constructor or in the lazy branch of
    ''' RefreshLiabilitieGrid, and used to reach PartE and the plaintiff and defendant records.
    ''' </summary>
    Private CaseManager_ As CaseManager
#Region "Variables"
    ''' <summary>
    ''' Obtained from the Registrar plugin lookup and used for the title, distribution option and
    ''' category lists.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

#End Region

#Region "Properties"

    Private WithEvents AssetsLibilityBO_ As PartE
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdLiabilities_ As UltraGrid
    Private WithEvents LiabilitieDataBinder_ As BindingSource

#End Region
    ''' <summary>
    ''' Local DataSet that InitDataTable fills with the category list and a copy of the liability
    ''' items, joined by the "RelateID" relation.
    ''' </summary>
    Private dsetLiabilities_ As DataSet

#Region "Assets Tables"

    Dim dtLiabilitiesGroup_ As DataTable = Nothing
    Dim dtLiabilitiesItems_ As DataTable = Nothing

#End Region

#Region "Variables"

    ''' <summary>
    ''' The group-activation branch in RefreshLiabilitieGrid runs only when this is True;
    ''' RefreshControl and the constructor set it to False.
    ''' </summary>
    Private InternalCall_ As Boolean = False
#End Region

#Region "Public Interface"
    Public Event AfterCellUpdate()

    ''' <summary>
    ''' With InternalCall_ True, a refresh activates the child rows whose GroupID equals this value;
    ''' None skips that step.
    ''' </summary>
    Private Group_ As Common.LibilityGroup = Common.LibilityGroup.None

#End Region

#Region "Constructor"
    Public Sub New()

        MyBase.New()

        InitializeComponent()

        ' The field is always Nothing at this point, so the plugin is always looked up here; the
        ' same lookup in RefreshLiabilitieGrid acts as a fallback.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If
        CaseManager_ = moDataProvider_.CaseManager

        LiabilitieDataBinder_ = New BindingSource
        InternalCall_ = False

        ' InitControl reads moDataProvider_ and CaseManager_, so it has to run after both are set.
        InitControl()

    End Sub
    Sub RefreshControl() Implements ICISControl.RefreshControl
        InternalCall_ = False
        ' PartE is re-read on every refresh, so the control follows whatever case the case manager
        ' holds now.
        AssetsLibilityBO_ = CaseManager_.PartE

        RefreshLiabilitieGrid()


    End Sub

    Private Sub InitControl()

        ' Init Grid Inits
        InitLiabilitieGrid()

        ' Init Tables
        InitDataTable()

    End Sub
    Private Sub InitLiabilitieGrid()

        ' The old grid is taken out of the panel first, so calling this again leaves only one grid
        ' in pnlMainGrid.
        If pnlMainGrid.Controls.Contains(grdLiabilities_) Then pnlMainGrid.Controls.Remove(grdLiabilities_)
        grdLiabilities_ = New UltraGrid
        ' InitGrid applies shared setup first, and the settings below then override parts of it
        ' for this grid.
        InitGrid(grdLiabilities_)
        pnlMainGrid.Controls.Add(grdLiabilities_)

        With grdLiabilities_
            ' With no auto-fit, the fixed column widths set in InitializeLayout hold, and the grid
            ' scrolls sideways if they add up to more than its width.
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None

            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
            .DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 9
            .DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
            .Dock = DockStyle.Fill
            .BringToFront()
            ' Pressing Tab on the last cell moves focus to the next control on the form instead of
            ' wrapping inside the grid.
            .DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        End With

    End Sub

#End Region

#Region "Loading (Data Refresh)"

    Private Sub RefreshLiabilitieGrid()

        ' Recovers provider, case manager and binding source if the control was refreshed without
        ' them being set.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")

            'Init Current Case, Current Party
            CaseManager_ = moDataProvider_.CaseManager

            'Init DataBinder
            LiabilitieDataBinder_ = New BindingSource

        End If

        ' The count check stops an empty grid from being indexed at row 0.
        If grdLiabilities_.Rows.Count > 0 Then
            grdLiabilities_.Rows(0).Activate()
        End If
        ' The grid binds to the business object's DataSet, not to dsetLiabilities_, and
        ' InitializeLayout looks up its parent and child bands by the keys "Table1" and
        ' "RelateID".
        LiabilitieDataBinder_.DataSource = CaseManager_.PartE.Liabilities.DSet

        grdLiabilities_.DataSource = LiabilitieDataBinder_

        If InternalCall_ = False Then

        Else
            Dim I As Integer
            If Group_ <> Common.LibilityGroup.None Then
                ' Every matching row is activated in turn, so when more than one row matches, the
                ' last one stays active.
                For I = 0 To grdLiabilities_.Rows.Count - 1
                    If grdLiabilities_.Rows(I).Cells("GroupID").Value = Group_ Then
                        grdLiabilities_.Rows(I).Activate()
                    End If
                Next
            End If
        End If
        ' All parent rows are expanded so every liability item shows without the user opening each
        ' category.
        grdLiabilities_.Rows.ExpandAll(True)

    End Sub


#End Region

#Region "Grid Value List"

    ''' <summary>
    ''' Builds the Title drop-down: each row of the provider's title list, queried with the
    ''' plaintiff's and defendant's Name1, becomes an item whose data value is TitleID and whose
    ''' display text is Description.
    ''' </summary>
    Private Function GetTitleList() As ValueList

        GetTitleList = New ValueList
        Dim PlaintiffName As String
        Dim DefandantName As String
        Dim dt As DataTable

        PlaintiffName = CaseManager_.PlaintiffInfoBO.Name1
        DefandantName = CaseManager_.DefendantInfoBO.Name1
        dt = moDataProvider_.GetTitleList(PlaintiffName, DefandantName)

        Dim oRow As DataRow

        For Each oRow In dt.Rows
            GetTitleList.ValueListItems.Add(oRow.Item("TitleID"), CStr(oRow.Item("Description")))
        Next

    End Function

#End Region

#Region "Populate Data Table(s)"

    ''' <summary>
    ''' Builds the Distribution Type drop-down the same way, keyed by DistributionOptionID with
    ''' Description as the shown text.
    ''' </summary>
    Private Function GetDisTypeList() As ValueList

        GetDisTypeList = New ValueList
        Dim dt As DataTable
        dt = moDataProvider_.GetDistributionOptionList()

        Dim oRow As DataRow

        For Each oRow In dt.Rows
            GetDisTypeList.ValueListItems.Add(oRow.Item("DistributionOptionID"), CStr(oRow.Item("Description")))
        Next

    End Function

    ''' <summary>
    ''' Needs moDataProvider_ and CaseManager_.PartE to be available, since it reads both.
    ''' </summary>
    Private Sub InitDataTable()

        'Init DataSet
        dsetLiabilities_ = New DataSet("AssetsDebts")

        'Init Tables
        dtLiabilitiesItems_ = New DataTable
        dtLiabilitiesGroup_ = New DataTable

        'Init Column Tables
        dsetLiabilities_.Tables.Clear()
        dtLiabilitiesGroup_ = moDataProvider_.GetLiabilitieCategoryList()

        Dim PrimaryKey(0) As DataColumn
        ' The category table's key is AssetLiabilityID, while the relation below joins on GroupID.
        PrimaryKey(0) = dtLiabilitiesGroup_.Columns("AssetLiabilityID")
        dtLiabilitiesGroup_.PrimaryKey = PrimaryKey
        dsetLiabilities_.Tables.Add(dtLiabilitiesGroup_)

        ' Copy() takes both structure and data, so later edits to the business object's table do
        ' not reach this snapshot, and the reverse is also true.
        dtLiabilitiesItems_ = CaseManager_.PartE.Liabilities.GetDataView.Table.Copy()
        dsetLiabilities_.Tables.Add(dtLiabilitiesItems_)

        ' Relations.Add also adds constraints by default: GroupID must be unique in the category
        ' table, and each item's GroupID must exist there, or the call throws.
        dsetLiabilities_.Relations.Add("RelateID", _
                                   dtLiabilitiesGroup_.Columns("GroupID"), _
                                   dtLiabilitiesItems_.Columns("GroupID"))

    End Sub

#End Region

#Region " Common Grid Event Handlers "

    Private Sub grdLiabilitie__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLiabilities_.AfterRowActivate
        Dim ID As System.Guid = GetCurrentID()
        If ID = System.Guid.Empty Then
        End If

    End Sub

    Private Sub grdLiabilitie__AfterRowCollapsed(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdLiabilities_.AfterRowCollapsed
    End Sub

    Private Sub grdLiabilitie__AfterRowExpanded(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdLiabilities_.AfterRowExpanded

    End Sub

    ''' <summary>
    ''' Only TotalOwed edits trigger a recompute; parent rows yield Guid.Empty and are skipped. The
    ''' row is committed after UpdateDisturabtion so the recomputed values go to the data source
    ''' together with the edit.
    ''' </summary>
    Private Sub grdLiabilities__AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdLiabilities_.AfterCellUpdate
        If e.Cell.Column.Key = "TotalOwed" Then
            Dim ID As System.Guid = GetCurrentID()
            If ID <> System.Guid.Empty Then
                CaseManager_.PartE.Liabilities.UpdateDisturabtion(ID)
                e.Cell.Row.Update()
            End If

        End If

    End Sub

    ''' <summary>
    ''' CellChange fires while the cell is still being edited, so calling Row.Update here commits a
    ''' changed status, exempt box or distribution choice at once, without waiting for the user to
    ''' leave the row.
    ''' </summary>
    Private Sub grdLiabilitie__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdLiabilities_.CellChange
        If e.Cell.Column.Key = "StatusID" Or e.Cell.Column.Key = "Exempt" Or e.Cell.Column.Key = "DistributionOptionID" Then
            e.Cell.Row.Update()
        End If
    End Sub

    ''' <summary>
    ''' Returns Guid.Empty when no row is active or when the active row is a category row in band
    ''' "Table1"; otherwise returns the child row's AssetLiabilityID.
    ''' </summary>
    Private Function GetCurrentID() As System.Guid

        GetCurrentID = Guid.Empty
        'Check if Active Row exists to avoid exception in case of no data
        If grdLiabilities_.ActiveRow Is Nothing Then
            Return Guid.Empty
        Else
            If grdLiabilities_.ActiveRow.Band Is grdLiabilities_.DisplayLayout.Bands("Table1") Then
                Return Guid.Empty
            End If
        End If

        GetCurrentID = grdLiabilities_.ActiveRow.Cells("AssetLiabilityID").Value

    End Function

#End Region

#Region "Grid Initialization"

    Private Sub grdLiabilitie__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdLiabilities_.InitializeLayout

        ' Both bands have to exist in the bound data, otherwise the lookups by key fail.
        Dim ParentBand As UltraGridBand = e.Layout.Bands("Table1")
        Dim ParentCols As ColumnsCollection = ParentBand.Columns
        Dim oRelateBand As UltraGridBand = e.Layout.Bands("RelateID")
        Dim oRelateCols As ColumnsCollection = oRelateBand.Columns

        ParentBand.ColHeadersVisible = False
        oRelateBand.ColHeadersVisible = False
        Dim oCol As UltraGridColumn

        'Group Column
        oCol = ParentCols("GroupID")

        oCol.Hidden = True
        oCol.Header.Caption = ""
        oCol.Width = 5

        oCol.CellClickAction = CellClickAction.RowSelect
        oCol.CellAppearance.FontData.Bold = DefaultableBoolean.True

        oCol = Nothing

        'Desscription
        oCol = ParentCols("Description")
        oCol.CellClickAction = CellClickAction.RowSelect
        oCol.Header.VisiblePosition = 2
        oCol.Width = 735
        oCol.CellAppearance.FontData.Bold = DefaultableBoolean.True
        oCol = Nothing

        ' Every child column is hidden first, and only the ones set up below are shown again, so
        ' any column added to the data stays hidden by default.
        Dim oRelateColEnum As ColumnEnumerator = oRelateCols.GetEnumerator
        Do While oRelateColEnum.MoveNext
            oRelateColEnum.Current.Hidden = True
        Loop

        'Items Description
        oCol = oRelateCols("Description")

        oCol.Header.Caption = "Description"
        oCol.Header.VisiblePosition = 1
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Hidden = False
        oCol.Width = 170

        oCol = Nothing

        oCol = oRelateCols("TitleID")

        oCol.Header.Caption = "Title"
        oCol.Header.VisiblePosition = 2
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Hidden = False
        oCol.Style = ColumnStyle.DropDownValidate
        oCol.ButtonDisplayStyle = ButtonDisplayStyle.Always
        oCol.ValueList = GetTitleList()
        oCol.Width = 49
        oCol = Nothing

        oCol = oRelateCols("Exempt")

        oCol.Header.Caption = "Exempt"
        oCol.Header.VisiblePosition = 3
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Hidden = False
        oCol.Width = 50
        oCol = Nothing

        oCol = oRelateCols("TotalOwed")

        oCol.Header.Caption = "$ Value"
        oCol.Header.VisiblePosition = 4
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Hidden = False
        oCol.Width = 80
        oCol.CellAppearance.TextHAlign = HAlign.Right
        ' The format drops decimals and puts negatives in brackets: 1234.5 shows as "1,235" and
        ' -1234 as "(1,234)".
        oCol.Format = "#,##0;(#,##0)"
        ' Allows up to ten digits, with locale-aware separators from {LOC].
        oCol.MaskInput = "{LOC}nnnnnnnnnn"
        oCol.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        oCol.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        ' A null prompt character makes unfilled mask positions show as blanks instead of
        ' placeholder characters.
        oCol.PromptChar = ControlChars.NullChar
        oCol = Nothing


        oCol = oRelateCols("SubToDisAmt")

        oCol.Header.Caption = "$ Value"
        oCol.Header.VisiblePosition = 5
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Hidden = False
        oCol.Width = 80
        oCol.CellAppearance.TextHAlign = HAlign.Right
        oCol.Format = "#,##0;(#,##0)"
        oCol.MaskInput = "{LOC}nnnnnnnnnn"
        oCol.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        oCol.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        oCol.PromptChar = ControlChars.NullChar
        oCol = Nothing

        oCol = oRelateCols("DistribPer_D")

        oCol.Header.Caption = "% Value"
        oCol.Header.VisiblePosition = 6
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Hidden = False
        oCol.Width = 40
        oCol.CellAppearance.TextHAlign = HAlign.Right
        oCol.Format = "#,##0;(#,##0)"
        oCol.MaskInput = "{LOC}nnnnnnnnnn"
        oCol.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        oCol.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        oCol.PromptChar = ControlChars.NullChar
        oCol = Nothing

        oCol = oRelateCols("DistribPer_P")

        oCol.Header.Caption = "% Value"
        oCol.Header.VisiblePosition = 7
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Hidden = False
        oCol.Width = 40
        oCol.CellAppearance.TextHAlign = HAlign.Right
        oCol.Format = "#,##0;(#,##0)"
        oCol.MaskInput = "{LOC}nnnnnnnnnn"
        oCol.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        oCol.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        oCol.PromptChar = ControlChars.NullChar
        ' Read-only, like DistribAmt_P below; the other distribution columns can be edited.
        oCol.CellActivation = Activation.NoEdit
        oCol = Nothing


        oCol = oRelateCols("DistribAmt_D")

        oCol.Header.Caption = "% Value"
        oCol.Header.VisiblePosition = 8
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Hidden = False
        oCol.Width = 65
        oCol.CellAppearance.TextHAlign = HAlign.Right
        oCol.Format = "#,##0;(#,##0)"
        oCol.MaskInput = "{LOC}nnnnnnnnnn"
        oCol.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        oCol.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        oCol.PromptChar = ControlChars.NullChar
        oCol = Nothing

        oCol = oRelateCols("DistribAmt_P")

        oCol.Header.Caption = "% Value"
        oCol.Header.VisiblePosition = 9
        oCol.Hidden = False
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Width = 65
        oCol.CellAppearance.TextHAlign = HAlign.Right
        oCol.Format = "#,##0;(#,##0)"
        oCol.MaskInput = "{LOC}nnnnnnnnnn"
        oCol.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        oCol.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        oCol.PromptChar = ControlChars.NullChar
        oCol.CellActivation = Activation.NoEdit
        oCol = Nothing

        oCol = oRelateCols("DistributionOptionID")

        oCol.Header.Caption = "Distribution Type"
        oCol.Header.VisiblePosition = 10
        oCol.Header.Appearance.FontData.Bold = DefaultableBoolean.True
        oCol.Hidden = False
        oCol.Style = ColumnStyle.DropDownValidate
        oCol.ButtonDisplayStyle = ButtonDisplayStyle.Always
        ' DropDownValidate accepts only values found in the list from GetDisTypeList.
        oCol.ValueList = GetDisTypeList()
        oCol.Width = 65
        oCol = Nothing

    End Sub

    Private Sub grdLiabilitie__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdLiabilities_.InitializeRow

        Dim oBand As UltraGridBand = grdLiabilities_.DisplayLayout.Bands("RelateID")
        Dim ExemptBool As Boolean
        Dim oGuid As Guid

        ' Only child rows have the Exempt and SubToDisAmt cells; category rows are left as they
        ' are.
        If e.Row.Band Is oBand Then
            'Hide the Amount subject to distro if Exempt is checked
            ExemptBool = e.Row.Cells("Exempt").Value
            ' Sets both branches so that a row that is no longer exempt shows its amount again
            ' when it is initialized again.
            If ExemptBool = True Then
                e.Row.Cells("SubToDisAmt").Hidden = True
            Else
                e.Row.Cells("SubToDisAmt").Hidden = False
            End If

            oGuid = e.Row.Cells("AssetLiabilityID").Value
        End If

    End Sub

    Private Sub grdLiabilitie__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdLiabilities_.KeyDown
        ' Key handling is handed to the shared modMain helpers so this grid navigates like the
        ' others.
        modMain.GridKeyDown(grdLiabilities_, sender, e)

    End Sub

    Private Sub grdLiabilitie__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdLiabilities_.KeyUp
        modMain.GridKeyUp(grdLiabilities_, sender, e)

    End Sub

    Private Sub btnClose__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose_.Click
        Try
            ' The parent form closes only when this control sits directly on a Form; inside any
            ' other container the button does nothing.
            If TypeOf Me.Parent Is System.Windows.Forms.Form Then
                CType(Me.Parent, System.Windows.Forms.Form).Close()
            End If
        Catch ex As Exception
            ' Any failure while closing is shown in a message box rather than passed up.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class

End Namespace
