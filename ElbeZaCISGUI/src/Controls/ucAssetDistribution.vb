' Shows a case's asset and liability distribution as a two-level Infragistics grid, with group
' rows in the "Table1" band and their items in the "RelateID" child band. The constructor resolves
' the data provider and case manager, then builds the grid and an asset data set. RefreshControl,
' the ICISControl entry point, binds the grid to the case's PartE assets data set through a
' BindingSource. InitializeLayout shapes the columns and fills the Title and Distribution Type
' drop-downs from the provider, and InitializeRow hides the distributable amount on exempt items.
' Edits flow back through cell events: a changed current value makes the assets object update that
' item's distribution, and status, exempt and distribution-type changes commit the row at once.
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data



Imports System
Imports System.Data
Imports System.Data.OleDb

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Namespace Controls
Public Class ucAssetDistribution
    Implements ICISControl

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The provider has to be resolved here, before InitControl, because InitDataTable reads
        ' from both it and CaseManager_. The BindingSource is created at this point so
        ' RefreshAssetGrid has something to bind through.
        If moDataProvider_ Is Nothing Then _
            moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")

        CaseManager_ = moDataProvider_.CaseManager
        AssetDataBinder_ = New System.Windows.Forms.BindingSource
        InternalCall_ = False
        InitControl()

    End Sub

#End Region

#Region "Implement ICISControl"
    ''' <summary>
    ''' Clears InternalCall_ first, so a refresh through this method never runs the group
    ''' reselection in RefreshAssetGrid. It then picks up the case's current PartE object and
    ''' rebinds the grid.
    ''' </summary>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        InternalCall_ = False
        AssetsLibilityBO_ = CaseManager_.PartE
        RefreshAssetGrid()
    End Sub
#End Region

#Region "Declare"
    Public Event OnAssetsChanged()
    Private CaseManager_ As CaseManager
    Private moDataProvider_ As IDataProvider
    Private WithEvents AssetsLibilityBO_ As PartE
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdAsset_ As UltraGrid


    Private WithEvents AssetDataBinder_ As BindingSource

    Private dsetAssets_ As DataSet
    Private dtAssetsGroup_ As DataTable = Nothing
    Private dtAssetsItems_ As DataTable = Nothing
    ''' <summary>
    ''' Together with Group_, decides whether RefreshAssetGrid reselects a group after rebinding.
    ''' While Group_ is None, nothing is reselected even when this flag is true.
    ''' </summary>
    Private InternalCall_ As Boolean = False
    Private Group_ As AssetGroup = AssetGroup.None
#End Region

#Region "Init"
    Private Sub InitControl()
        InitAssetGrid()
        InitDataTable()
    End Sub

    ''' <summary>
    ''' Removes any grid already in pnlMainGrid before creating a new one, so a repeated call leaves
    ''' a single grid in the panel.
    ''' </summary>
    Private Sub InitAssetGrid()
        If Me.pnlMainGrid.Controls.Contains(grdAsset_) Then
            Me.pnlMainGrid.Controls.Remove(grdAsset_)
        End If

        grdAsset_ = New UltraGrid
        InitGrid(grdAsset_)
        Me.pnlMainGrid.Controls.Add(Me.grdAsset_)

        With grdAsset_
            ' Columns keep the widths set in InitializeLayout instead of being stretched to fit
            ' the grid.
            .DisplayLayout.AutoFitStyle = AutoFitStyle.None

            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
            .DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 9
            ' Synchronized sizing makes resizing a column in one band resize the matching column
            ' in the other band.
            .DisplayLayout.Override.AllowColSizing = AllowColSizing.Synchronized

            .Dock = DockStyle.Fill
            .BringToFront()

            ' Tab from the last cell moves focus out of the grid to the next control.
            .DisplayLayout.TabNavigation = TabNavigation.NextControlOnLastCell
        End With
    End Sub
#End Region

#Region "Display Data"
    ''' <summary>
    ''' Rebinds the grid to the assets data set held by PartE. It repeats the constructor's provider
    ''' lookup if the provider is missing, and finally expands all rows.
    ''' </summary>
    Private Sub RefreshAssetGrid()
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
            CaseManager_ = moDataProvider_.CaseManager
            AssetDataBinder_ = New System.Windows.Forms.BindingSource
        End If

        ' When the grid already has rows, the first one is made active before the data source is
        ' swapped.
        If Me.grdAsset_.Rows.Count > 0 Then
            Me.grdAsset_.Rows(0).Activate()
        End If

        ' Assigning the data source raises InitializeLayout and InitializeRow again, so the column
        ' setup and the exempt hiding are reapplied to the new data.
        AssetDataBinder_.DataSource = CaseManager_.PartE.Assets.DSet
        grdAsset_.DataSource = AssetDataBinder_

        If InternalCall_ = False Then
            'Nothing
        Else
            If Group_ <> AssetGroup.None Then
                ' Only top-level rows are checked, and every match is activated in turn, so the
                ' last one stays active. Example: if rows 0 and 3 both carry Group_, row 3 ends up
                ' active.
                For i As Integer = 0 To grdAsset_.Rows.Count - 1
                    If grdAsset_.Rows(i).Cells("GroupID").Value = Group_ Then
                        grdAsset_.Rows(i).Activate()
                    End If
                Next
            End If
        End If

        ' Passing True expands rows recursively, so every item shows under its group.
        Me.grdAsset_.Rows.ExpandAll(True)

    End Sub

    ''' <summary>
    ''' Builds the Title drop-down from the provider's title list for the current plaintiff and
    ''' defendant names. Each entry stores TitleID as the cell value and shows Description. Because
    ''' it runs during InitializeLayout, a later change to either name only shows after the layout
    ''' is initialized again.
    ''' </summary>
    Private Function GetTitleList() As ValueList

        Dim _ValueList As New ValueList
        Dim sPlaintiff As String
        Dim sDefendant As String
        Dim dtTitle As DataTable

        sPlaintiff = CaseManager_.PlaintiffInfoBO.Name1
        sDefendant = CaseManager_.DefendantInfoBO.Name1

        dtTitle = moDataProvider_.GetTitleList(sPlaintiff, sDefendant)

        For Each dtrow As DataRow In dtTitle.Rows
            _ValueList.ValueListItems.Add(dtrow("TitleID"), dtrow("Description"))
        Next

        Return _ValueList

    End Function

    ''' <summary>
    ''' Same pattern as GetTitleList: each entry stores DistributionOptionID as the cell value and
    ''' shows Description.
    ''' </summary>
    Private Function GetDisTypeList() As ValueList

        Dim _ValueList As New ValueList
        Dim dtTitle As DataTable

        dtTitle = moDataProvider_.GetDistributionOptionList()


        For Each dtrow As DataRow In dtTitle.Rows
            _ValueList.ValueListItems.Add(dtrow("DistributionOptionID"), dtrow("Description"))
        Next

        Return _ValueList

    End Function


    ''' <summary>
    ''' Builds a separate data set. The asset category list is the parent table, keyed on
    ''' AssetLiabilityID, and a copy of the PartE assets table is the child. The two are joined on
    ''' GroupID by the RelateID relation.
    ''' </summary>
    Private Sub InitDataTable()
        dsetAssets_ = New DataSet("AssetsDebts")
        dtAssetsItems_ = New DataTable
        dtAssetsGroup_ = New DataTable

        dsetAssets_.Tables.Clear()

        dtAssetsGroup_ = moDataProvider_.GetAssetCategoryList()
        Dim dcAsset(0) As DataColumn

        dcAsset(0) = dtAssetsGroup_.Columns("AssetLiabilityID")

        dtAssetsGroup_.PrimaryKey = dcAsset

        dsetAssets_.Tables.Add(dtAssetsGroup_)

        ' Copy gives an independent table, so changes to dtAssetsItems_ do not reach PartE.Assets,
        ' and the reverse holds too.
        dtAssetsItems_ = CaseManager_.PartE.Assets.GetDataView.Table.Copy

        dsetAssets_.Tables.Add(dtAssetsItems_)

        'Add Relation
        dsetAssets_.Relations.Add("RelateID", dtAssetsGroup_.Columns("GroupID"), dtAssetsItems_.Columns("GroupID"))
    End Sub
#End Region

#Region "GridEvent"

    ''' <summary>
    ''' When an item's CurrentValue changes, the assets object recalculates that item's distribution
    ''' and the row is committed to the bound data. Group rows give Guid.Empty from GetCurrentID and
    ''' are skipped.
    ''' </summary>
    Private Sub grdAsset__AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAsset_.AfterCellUpdate
        If e.Cell.Column.Key = "CurrentValue" Then
            Dim id As Guid
            id = GetCurrentID()
            If id <> Guid.Empty Then
                Me.CaseManager_.PartE.Assets.UpdateDisturabtion(id)
                e.Cell.Row.Update()

            End If
        End If
    End Sub

    Private Sub grdAsset__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAsset_.AfterRowActivate
        Dim id As Guid = Me.GetCurrentID
        If id = Guid.Empty Then : Else
        End If
    End Sub

    Private Sub grdAsset__AfterRowCollapsed(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdAsset_.AfterRowCollapsed

    End Sub

    Private Sub grdAsset__AfterRowExpanded(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdAsset_.AfterRowExpanded

    End Sub

    Private Sub grdAsset__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAsset_.CellChange
        ' Status, exempt and distribution-type edits commit the row while the user is still
        ' editing, without waiting for them to leave the row.
        If e.Cell.Column.Key = "StatusID" Or e.Cell.Column.Key = "Exempt" Or e.Cell.Column.Key = "DistributionOptionID" Then
            e.Cell.Row.Update()
        End If
    End Sub

    ''' <summary>
    ''' Returns Guid.Empty when no row is active or when the active row is a group row in the Table1
    ''' band, so callers can treat Empty as meaning no item. Otherwise it returns the item's
    ''' AssetLiabilityID.
    ''' </summary>
    Private Function GetCurrentID() As Guid
        Dim _id_Current As Guid = Guid.Empty

        If grdAsset_.ActiveRow Is Nothing Then
            Return Guid.Empty
        End If

        If grdAsset_.ActiveRow.Band Is Me.grdAsset_.DisplayLayout.Bands("Table1") Then
            Return Guid.Empty
        End If

        _id_Current = grdAsset_.ActiveRow.Cells("AssetLiabilityID").Value

        Return _id_Current


    End Function

    ''' <summary>
    ''' Shapes both bands: the group band shows only its bold description, and the item band shows a
    ''' fixed set of value and distribution columns with drop-downs for title and distribution type.
    ''' </summary>
    Private Sub grdAsset__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAsset_.InitializeLayout

        Dim oBand_Group As UltraGridBand
        Dim oColumns_Group As Infragistics.Win.UltraWinGrid.ColumnsCollection
        Dim oBand_Item As UltraGridBand = e.Layout.Bands("Table1")
        Dim oColumns_Item As Infragistics.Win.UltraWinGrid.ColumnsCollection = oBand_Item.Columns

        oBand_Group = e.Layout.Bands("RelateID")
        oColumns_Group = oBand_Group.Columns

        ' Column headers are off on both bands, so the captions set below are not shown as band
        ' headers.
        oBand_Item.ColHeadersVisible = False
        oBand_Group.ColHeadersVisible = False

        With oColumns_Item
            ' GroupID stays hidden, so a group row shows only its Description at width 735.
            With .Item("GroupID")
                .Hidden = True
                .Header.Caption = ""
                .Width = 5
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellAppearance.FontData.Bold = DefaultableBoolean.True
            End With

            With .Item("Description")
                .CellClickAction = CellClickAction.EditAndSelectText
                .Header.VisiblePosition = 2
                .Width = 735
                .CellAppearance.FontData.Bold = DefaultableBoolean.True
            End With
        End With

        With oColumns_Group
            ' All item columns are hidden first, and only the ones configured below are shown,
            ' ordered by VisiblePosition from 1 to 10. Any other column in the data stays hidden.
            For Each ocol As Infragistics.Win.UltraWinGrid.UltraGridColumn In oColumns_Group
                ocol.Hidden = True
            Next

            'Lookup Description
            With .Item("Description")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 170
            End With

            With .Item("TitleID")
                .Header.Caption = "Title"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Style = ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .ValueList = GetTitleList()
                .Width = 49

            End With


            With .Item("Exempt")
                .Header.Caption = "Exempt"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 50
            End With

            With .Item("CurrentValue")
                .Header.Caption = "$ Value"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 80
                .CellAppearance.TextHAlign = HAlign.Right
                ' The first section formats positive values and the second formats negative ones.
                ' For example, 1234 shows as "1,234" and -1234 shows as "(1,234)".
                .Format = "#,##0;(#,##0)"
                ' Allows up to ten digits, with the locale's separators and symbols.
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                ' A null prompt character leaves unfilled mask positions blank while the user is
                ' editing.
                .PromptChar = ControlChars.NullChar
            End With

            With .Item("SubToDisAmt")
                .Header.Caption = "$ Value"
                .Header.VisiblePosition = 5
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 80
                .CellAppearance.TextHAlign = HAlign.Right
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = ControlChars.NullChar
            End With

            With .Item("DistribPer_D")
                .Header.Caption = "% Value"
                .Header.VisiblePosition = 6
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 40
                .CellAppearance.TextHAlign = HAlign.Right
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = ControlChars.NullChar
            End With

            With .Item("DistribPer_P")
                .Header.Caption = "% Value"
                .Header.VisiblePosition = 7
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 40
                .CellAppearance.TextHAlign = HAlign.Right
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = ControlChars.NullChar
                ' The user cannot edit this column; it only displays the value from the bound
                ' data.
                .CellActivation = Activation.NoEdit
            End With

            With .Item("DistribAmt_D")
                .Header.Caption = "% Value"
                .Header.VisiblePosition = 8
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 65
                .CellAppearance.TextHAlign = HAlign.Right
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = ControlChars.NullChar
            End With

            With .Item("DistribAmt_P")
                .Header.Caption = "% Value"
                .Header.VisiblePosition = 9
                .Hidden = False
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Width = 65
                .CellAppearance.TextHAlign = HAlign.Right
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = ControlChars.NullChar
                .CellActivation = Activation.NoEdit
            End With

            With .Item("DistributionOptionID")
                .Header.Caption = "Distribution Type"
                .Header.VisiblePosition = 10

                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Style = ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                ' The drop-down shows the descriptions, and the cell keeps the
                ' DistributionOptionID.
                .ValueList = GetDisTypeList()
                .Width = 65
            End With
        End With

    End Sub

    ''' <summary>
    ''' Runs for each row as it is bound or re-initialized. On item rows, it hides the SubToDisAmt
    ''' cell when Exempt is true.
    ''' </summary>
    Private Sub grdAsset__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdAsset_.InitializeRow

        Dim oBand As UltraGridBand = grdAsset_.DisplayLayout.Bands("RelateID")

        If e.Row.Band Is oBand Then
            Dim blExempt As Boolean = e.Row.Cells("Exempt").Value
            ' Both branches are needed because rows are initialized again after data changes, so
            ' clearing Exempt must show the cell once more.
            If blExempt Then
                e.Row.Cells("SubToDisAmt").Hidden = True
            Else
                e.Row.Cells("SubToDisAmt").Hidden = False
            End If

            Dim _ID As Guid = e.Row.Cells("AssetLiabilityID").Value

        End If

    End Sub

    ''' <summary>
    ''' Key handling is passed to the GridKeyDown helper together with this grid; GridKeyUp follows
    ''' the same pattern for key-up.
    ''' </summary>
    Private Sub grdAsset__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAsset_.KeyDown
        Call GridKeyDown(grdAsset_, sender, e)
    End Sub

    Private Sub grdAsset__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAsset_.KeyUp
        Call GridKeyUp(grdAsset_, sender, e)
    End Sub

    ''' <summary>
    ''' Closes the hosting form only when the direct parent is a Form; inside any other container
    ''' the click does nothing. Any exception raised while closing is shown in a message box.
    ''' </summary>
    Private Sub btnClose__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose_.Click
        Try
            If Me.Parent Is Nothing OrElse Not TypeOf (Me.Parent) Is Form Then
                Exit Sub
            End If
            CType(Me.Parent, Form).Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Public Event AfterCellUpdate()
End Class
End Namespace
