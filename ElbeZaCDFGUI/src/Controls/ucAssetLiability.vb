' Shows one group of asset or liability records for the loaded case in an editable grid, with a
' toolbar for adding rows and for running an export. A constructor picks asset or liability mode
' and the group, then builds the toolbar and an empty grid. Data arrives only when RefreshControl
' runs: it fetches the data provider and case manager on first use and binds the group's data
' view. Binding raises InitializeLayout, which arranges the columns and loads the drop-down lists
' from the provider, so the handlers that use the provider depend on a refresh having run. Edits
' are checked against the row's other amounts and only warned about, while adds and deletes go to
' the asset or liability collection chosen by the mode.
Imports System.ComponentModel

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Imports ElbeZa.CDF.Enum.CDFEnum
Imports ElbeZa.CDF.BO

Namespace Controls
'####################################################################################################
'Description:
'   Asset or Liability custom control.

'####################################################################################################

Public Class ucAssetLiability
    Implements ICDFControl

#Region " Component Designer generated code "

    ''' <summary>
    ''' Builds the control in asset mode. Type_ and Group_ are set before InitControl, so every
    ''' later refresh, add and delete targets the asset collection for this group.
    ''' </summary>
    Public Sub New( _
        ByVal Group As AssetGroup)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Type_ = AssetLiability.Asset
        ' The group enum is stored as an Integer, so one field can hold either an asset group or a
        ' liability group. It is passed on unchanged to GetDataView and AddNew.
        Group_ = Group
        'Add any initialization after the InitializeComponent() call

        InitControl()

    End Sub

    ''' <summary>
    ''' Same steps as the asset constructor, but it selects liability mode, so the Liabilities
    ''' collection is used wherever the mode is tested.
    ''' </summary>
    Public Sub New( _
        ByVal Group As LibilityGroup)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Type_ = AssetLiability.Libility
        Group_ = Group
        'Add any initialization after the InitializeComponent() call

        InitControl()

    End Sub

#End Region

    ''' <summary>
    ''' Raised with no arguments after every cell update in the grid and after every Delete button
    ''' click, including a declined confirmation or a failed delete. A listener therefore learns
    ''' only that something may have changed.
    ''' </summary>
    Public Event AfterCellUpdate()

    ''' <summary>
    ''' Name given to the Add New toolbar item. ItemClicked matches on this name, not on the
    ''' displayed text "Add New".
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    ''' <summary>
    ''' Used as the export item's text, as its name for matching in ItemClicked and for hiding in
    ''' the refresh, and as the caption of the confirmation box, so changing it changes all of
    ''' these.
    ''' </summary>
    Private Const MenuExportFromCIS As String = "Export Data to CIS"
    ''' <summary>
    ''' Key of the unbound button column inserted in InitializeLayout and matched in
    ''' ClickCellButton. It is also the caption of the delete confirmation.
    ''' </summary>
    Private Const ColDelete As String = "Delete"

    ''' <summary>
    ''' Stays Nothing until the first RefreshAssetLiabilityGrid. The list builders and the
    ''' edit-tracking handlers dereference it, so they depend on that refresh having run.
    ''' </summary>
    Dim moDataProvider_ As ElbeZa.CDF.Data.IDataProvider
    ''' <summary>
    ''' Taken from the data provider in the same first refresh. It supplies the data views, the add
    ''' and delete calls, the default settings and the loaded file name.
    ''' </summary>
    Dim CaseManager_ As CaseManager
    ''' <summary>
    ''' Asset or liability mode, fixed by the constructor. Every branch that chooses between Assets
    ''' and Liabilities tests it.
    ''' </summary>
    Dim Type_ As ElbeZa.CDF.Enum.CDFEnum.AssetLiability
    Dim Group_ As Integer

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause below attaches to whatever toolbar is
    ''' assigned here.
    ''' </summary>
    Private WithEvents ToolStripGrid_ As ToolStrip
    ''' <summary>
    ''' Assigning a new grid here rewires every Handles grdAssetLiability_ handler to that grid, so
    ''' the replacement made in InitAssetLiabilityGrid keeps its events.
    ''' </summary>
    Private WithEvents grdAssetLiability_ As UltraGrid
    ''' <summary>
    ''' Created once on the first refresh and then reused. Each refresh only points it at a fresh
    ''' data view, and the Delete handler reads its Current row.
    ''' </summary>
    Private WithEvents AssetLiabilityDataBinder_ As BindingSource

    ''' <summary>
    ''' Entry point through the shared control interface. It reloads and rebinds the data rather
    ''' than just repainting.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        RefreshAssetLiabilityGrid()

    End Sub

#Region " Grid Asset/Liability Details "

    '****************************************************************************************************
    'Description:
    '   Initialize the custom control

    'Parameters:
    '   None

    'Returns:
    '   Nothing
    '****************************************************************************************************
    Private Sub InitControl()

        ' The toolbar is added to Controls before the grid. The grid is later brought to the
        ' front, so docking lays out the toolbar first.
        InitGridToolStrip()
        InitAssetLiabilityGrid()

    End Sub

    '****************************************************************************************************
    'Description:
    '   Init Grid Tool strip.

    'Parameters:
    '   None

    'Returns:
    '   Nothing
    '****************************************************************************************************
    Private Sub InitGridToolStrip()

        ' Creates a new toolbar on each call. InitControl calls this once per instance.
        ToolStripGrid_ = New ToolStrip

        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top

        End With

        Dim tsi As ToolStripItem
        Dim tss As ToolStripSeparator

        ' The image comes from the shared registrar by key. The returned item is renamed so that
        ' ItemClicked can match it on MenuAdd.
        tsi = ToolStripGrid_.Items.Add("Add New", ElbeZa.Registrar.Instance().GetImage("imgAdd"))
        tsi.Name = MenuAdd

        ' The separator has no name, so a click on it matches no case in ItemClicked.
        tss = New ToolStripSeparator
        ToolStripGrid_.Items.Add(tss)

        ' The shown text and the name are both MenuExportFromCIS. RefreshAssetLiabilityGrid later
        ' hides this item by the same name.
        tsi = ToolStripGrid_.Items.Add(MenuExportFromCIS, ElbeZa.Registrar.Instance().GetImage("imgExport"))
        tsi.Name = MenuExportFromCIS

        Me.Controls.Add(ToolStripGrid_)

    End Sub

    '****************************************************************************************************
    'Description:
    '   Init Asset/Liability Grid.

    'Parameters:
    '   None

    'Returns:
    '   Nothing
    '****************************************************************************************************
    Private Sub InitAssetLiabilityGrid()

        ' On the first call the field is Nothing and Contains returns False, so nothing is
        ' removed. On any later call the old grid is taken out before it is replaced.
        If Me.Controls.Contains(grdAssetLiability_) Then
            Me.Controls.Remove(grdAssetLiability_)
        End If

        grdAssetLiability_ = New UltraGrid

        ' Shared grid setup runs first, so the layout settings below override any value InitGrid
        ' gave the same properties.
        InitGrid(grdAssetLiability_)

        Me.Controls.Add(grdAssetLiability_)

        With grdAssetLiability_
            ' Columns keep the fixed widths set in InitializeLayout instead of being stretched to
            ' the grid width. Header captions wrap to fit those narrow widths.
            .DisplayLayout.AutoFitStyle = AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True

            ' Fill plus BringToFront makes the grid dock last in z-order. It therefore takes the
            ' space left under the top-docked toolbar instead of being covered by it.
            .Dock = DockStyle.Fill
            .BringToFront()


        End With

    End Sub

    '****************************************************************************************************
    'Description:
    '   Refresh Asset Liability grid.

    'Parameters:
    '   None

    'Returns:
    '   Nothing
    '****************************************************************************************************
    Private Sub RefreshAssetLiabilityGrid()

        ' Lazy setup that runs on the first refresh only: the provider plugin is fetched by name,
        ' and the binding source and case manager are created. Later refreshes reuse all three.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider")
            AssetLiabilityDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager()
        End If

        ' The mode decides which collection supplies the view. Both collections are filtered by
        ' the same Group_ value.
        If Type_ = AssetLiability.Asset Then
            BindView(AssetLiabilityDataBinder_, CaseManager_.Assets.GetDataView(Group_))
        Else
            BindView(AssetLiabilityDataBinder_, CaseManager_.Liabilities.GetDataView(Group_))
        End If

        ' Binding the grid raises InitializeLayout, whose list builders call moDataProvider_. That
        ' is why the provider must be assigned above before this line.
        grdAssetLiability_.DataSource = AssetLiabilityDataBinder_

        Dim Settings As DefaultSettings = CaseManager_.DefaultSettingsBO
        ' Any nonzero DefaultSyncCIS turns sync on.
        Dim SyncCIS As Boolean = Settings.DefaultSyncCIS <> 0

        With ToolStripGrid_
            ' VB evaluates Not, then And, then Or, so this reads (Not SyncCIS) Or (SyncCIS And
            ' file loaded). With sync off the toolbar shows. With sync on it shows only when
            ' LoadedFileName has non-blank text. Example: a sync setting of 1 with the name "   "
            ' gives False, which hides the whole toolbar, Add New included.
            .Visible = Not SyncCIS Or SyncCIS And CaseManager_.LoadedFileName.Trim.Length > 0
            ' The export item needs both sync on and a loaded file. With sync off the toolbar is
            ' visible but this item is hidden.
            .Items(MenuExportFromCIS).Visible = SyncCIS And CaseManager_.LoadedFileName.Trim.Length > 0
        End With

    End Sub

    '****************************************************************************************************
    'Description:
    '   Get Title List class.

    'Parameters:
    '   None

    'Returns:
    '   Title List
    '****************************************************************************************************
    Private Function GetTitleList() As ValueList

        ' Builds the drop-down for the Title column. Each item's data value is the row's TID and
        ' its display text is Description, so the grid stores the ID in TitleID and shows the
        ' text. An empty table yields an empty list.
        Dim lTitleList As New ValueList
        Dim ldt As DataTable

        ldt = moDataProvider_.GetTitleList()

        For Each ldr As DataRow In ldt.Rows
            lTitleList.ValueListItems.Add(ldr("TID"), CType(ldr("Description"), String))
        Next

        Return lTitleList

    End Function

    '****************************************************************************************************
    'Description:
    '   Get Distribution Type List class.

    'Parameters:
    '   None

    'Returns:
    '   Distribution Type List
    '****************************************************************************************************
    Private Function GetDistributionTypeList() As ValueList

        ' Same pattern for distribution types, keyed by DTID. It is called once per type column,
        ' so each of the two columns gets its own new ValueList.
        Dim lDistributionTypeList As New ValueList
        Dim ldt As DataTable

        ldt = moDataProvider_.GetDistributionTypeList()

        For Each ldr As DataRow In ldt.Rows
            lDistributionTypeList.ValueListItems.Add(ldr("DTID"), CType(ldr("Description"), String))
        Next

        Return lDistributionTypeList

    End Function

    '****************************************************************************************************
    'Description:
    '   grdAssetLiability_ has caused its data source to notify it of one or more
    '   changes to a cell’s value.
    '   Users may interact directly with the cell and modify its value, or the CellChange 
    '   event may fire when a bound datasource is modified and the value of a cell in the grid is affected.

    'Parameters:
    '   e - contains information identifying the affected Cell and the Row it belongs to.

    'Returns:
    '   Nothing
    '****************************************************************************************************
    Private Sub grdAssetLiability__AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAssetLiability_.AfterCellUpdate

        ' Raised before any checks, so listeners hear of the update even when a warning follows.
        RaiseEvent AfterCellUpdate()

        ' Warnings from all the checks for this edit are collected here, one per line, and shown
        ' together in a single box at the end.
        Dim sMessage As String = ""
        ' The checks expect this ordering within a row: Current value ≥ Amount Subject to
        ' Distribution ≥ each distribution value whose type is Amount. Only the edited column's
        ' own comparisons run. A failed check only warns, and the new value stays in the cell.
        Select Case e.Cell.Column.Key
            Case "CurrentValue"
                ' Example: CurrentValue is edited to 1000 on a row with AmtSubjectToDisburse 1200
                ' and an Amount-type equitable value of 1500. This gives two warnings, one from
                ' this test and one from the equitable test below, and both appear in one box.
                If e.Cell.Value < e.Cell.Row.Cells("AmtSubjectToDisburse").Value Then
                    ' sMessage starts empty, so the first warning goes in without a leading line
                    ' break and each later one is preceded by vbNewLine.
                    If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                    sMessage &= "Current value is less than Amount Subject to Distribution."
                End If
                ' The amount comparisons against the distribution values run only when the
                ' distribution type is Amount. With any other type the distribution value is not
                ' compared with an amount.
                If CType(e.Cell.Row.Cells("EquitableDistributionTypeID").Value, Integer) = DistributionType.Amount Then
                    If e.Cell.Value < e.Cell.Row.Cells("EquitableDistributionValue").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Current value is less than Equitable Distribution Amount."
                    End If
                End If
                If CType(e.Cell.Row.Cells("EffectuatingDistributionTypeID").Value, Integer) = DistributionType.Amount Then
                    If e.Cell.Value < e.Cell.Row.Cells("EffectuatingDistributionValue").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Current value is less than Effectuating Distribution Amount."
                    End If
                End If
            ' Checked from the other side: the amount must not exceed CurrentValue and must not
            ' fall below an Amount-type distribution value.
            Case "AmtSubjectToDisburse"
                If e.Cell.Value > e.Cell.Row.Cells("CurrentValue").Value Then
                    If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                    sMessage &= "Amount Subject to Distribution is more than Current value."
                End If
                If CType(e.Cell.Row.Cells("EquitableDistributionTypeID").Value, Integer) = DistributionType.Amount Then
                    If e.Cell.Value < e.Cell.Row.Cells("EquitableDistributionValue").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Amount Subject to Distribution is less than Equitable Distribution Amount."
                    End If
                End If
                If CType(e.Cell.Row.Cells("EffectuatingDistributionTypeID").Value, Integer) = DistributionType.Amount Then
                    If e.Cell.Value < e.Cell.Row.Cells("EffectuatingDistributionValue").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Amount Subject to Distribution is less than Effectuating Distribution Amount."
                    End If
                End If
            ' A distribution value is compared with the amounts only when its type is Amount. With
            ' the Percentage type, its range is capped instead by the column MaxValue set in
            ' SetDistributionValueLimits.
            Case "EquitableDistributionValue"
                If CType(e.Cell.Row.Cells("EquitableDistributionTypeID").Value, Integer) = DistributionType.Amount Then
                    If e.Cell.Value > e.Cell.Row.Cells("AmtSubjectToDisburse").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Equitable Distribution Amount is more than Amount Subject to Distribution."
                    End If
                    If e.Cell.Value > e.Cell.Row.Cells("CurrentValue").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Equitable Distribution Amount is more than Current value."
                    End If
                End If
            ' Mirror of the equitable case, for the effectuating columns.
            Case "EffectuatingDistributionValue"
                If CType(e.Cell.Row.Cells("EffectuatingDistributionTypeID").Value, Integer) = DistributionType.Amount Then
                    If e.Cell.Value > e.Cell.Row.Cells("AmtSubjectToDisburse").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Effectuating Distribution Amount is more than Amount Subject to Distribution."
                    End If
                    If e.Cell.Value > e.Cell.Row.Cells("CurrentValue").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Effectuating Distribution Amount is more than Current value."
                    End If
                End If
            ' Switching the type to Amount rechecks the value that is already stored. That value may
            ' have been entered while another type was selected, so it was never checked against
            ' the amounts.
            Case "EquitableDistributionTypeID"
                ' Here the cell's new value is the type itself, and the distribution value already
                ' stored in the row is what gets compared.
                If CType(e.Cell.Value, Integer) = DistributionType.Amount Then
                    If e.Cell.Row.Cells("EquitableDistributionValue").Value > e.Cell.Row.Cells("AmtSubjectToDisburse").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Equitable Distribution Amount is more than Amount Subject to Distribution."
                    End If
                    If e.Cell.Row.Cells("EquitableDistributionValue").Value > e.Cell.Row.Cells("CurrentValue").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Equitable Distribution Amount is more than Current value."
                    End If
                End If
            ' Mirror of the equitable type case, for the effectuating columns.
            Case "EffectuatingDistributionTypeID"
                If CType(e.Cell.Value, Integer) = DistributionType.Amount Then
                    If e.Cell.Row.Cells("EffectuatingDistributionValue").Value > e.Cell.Row.Cells("AmtSubjectToDisburse").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Effectuating Distribution Amount is more than Amount Subject to Distribution."
                    End If
                    If e.Cell.Row.Cells("EffectuatingDistributionValue").Value > e.Cell.Row.Cells("CurrentValue").Value Then
                        If sMessage.Trim.Length > 0 Then sMessage &= vbNewLine
                        sMessage &= "Effectuating Distribution Amount is more than Current value."
                    End If
                End If
        End Select
        ' Nothing is shown when every check passed.
        If sMessage.Trim.Length > 0 Then MessageBox.Show(sMessage)
    End Sub

    ''' <summary>
    ''' Pairs with CellChange. The flag is set while the user types in a cell and is cleared again
    ''' whenever editing ends.
    ''' </summary>
    Private Sub grdAssetLiability__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAssetLiability_.AfterExitEditMode
        moDataProvider_.UserChangedData = False
    End Sub
    ''' <summary>
    ''' CellChange fires as the user edits a cell's contents, so the provider's flag turns True as
    ''' soon as a value starts changing.
    ''' </summary>
    Private Sub grdAssetLiability__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAssetLiability_.CellChange
        moDataProvider_.UserChangedData = True
    End Sub

    '****************************************************************************************************
    'Description:
    '   grdAssetLiability_ Delete button clicked.

    'Parameters:
    '   e - contains information identifying the affected Cell and the Row it belongs to.

    'Returns:
    '   Nothing
    '****************************************************************************************************
    Private Sub grdAssetLiability__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAssetLiability_.ClickCellButton

        ' Only the inserted Delete button column is handled. Button clicks in any other column are
        ' ignored.
        Select Case e.Cell.Column.Key

            Case ColDelete

                Dim Message As String
                Dim dr As DataRow
                Dim AssetLiabilityID As Guid

                Try
                    Message = "Delete selected record. Continue?"

                    ' The default button is No, so pressing Enter cancels the delete.
                    If MessageBox.Show(Message, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                        ' The row is read from the binding source's current position, which
                        ' follows the grid's active row, rather than from e.Cell.Row.
                        dr = CType(AssetLiabilityDataBinder_.Current, DataRowView).Row
                        ' AssetLiabilityID is the key passed to the collection's Delete. A failed
                        ' cast or a failed delete lands in the Catch below.
                        AssetLiabilityID = CType(dr("AssetLiabilityID"), Guid)

                        If Type_ = AssetLiability.Asset Then
                            CaseManager_.Assets.Delete(AssetLiabilityID)
                        Else
                            CaseManager_.Liabilities.Delete(AssetLiabilityID)
                        End If
                    End If

                Catch ex As Exception

                    ' Errors from reading the row or from deleting are shown to the user, not
                    ' rethrown.
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

                Finally

                    ' Runs after Yes, No and errors alike.
                    RaiseEvent AfterCellUpdate()

                End Try

        End Select

    End Sub

    '****************************************************************************************************
    'Description:
    '   Set the initial grid display layout.

    'Parameters:
    '   e - contains event data.

    'Returns:
    '   Nothing
    '****************************************************************************************************
    Private Sub grdAssetLiability__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAssetLiability_.InitializeLayout

        ' Only the root band is configured. Each named column below is looked up by key in the
        ' bound view.
        Dim Band As UltraGridBand = e.Layout.Bands(0)

        With Band

            'Hide all columns
            Dim Column As UltraGridColumn
            ' Every bound column starts hidden, and only those unhidden below are shown. A new
            ' column in the data view therefore stays invisible until it is configured here.
            For Each Column In .Columns
                Column.Hidden = True

            Next

            'Add Group
            With .Groups

                ' Creates three header groups: the blank-captioned Data group for the record
                ' fields, then one group for each distribution kind.
                With .Add("Data")
                    With .Header
                        .Caption = " "
                        .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    End With
                End With

                With .Add("Equitable")
                    With .Header
                        .Caption = "Equitable Distribution"
                        .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    End With
                End With

                With .Add("Effectuating")
                    With .Header
                        .Caption = "Effectuating Distribution"
                        .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    End With
                End With

            End With

            ' Unbound column added at index 0 to hold the per-row delete button. Its key is what
            ' ClickCellButton matches.
            With .Columns.Insert(0, ColDelete)
                .Group = Band.Groups("Data")
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = ElbeZa.Registrar.Instance().GetImage("imgRemoveSmall")
                .Width = 20
                ' Keeps keyboard tabbing off the button cells.
                .TabStop = False

            End With

            'MainGrid
            With .Columns("Description")
                .Group = Band.Groups("Data")
                .Header.Caption = "Description"
                ' VisiblePosition values run from 0 to 14 across the groups and set the
                ' left-to-right order of the columns.
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 165

            End With


            With .Columns("TitleID")
                .Group = Band.Groups("Data")
                .Header.Caption = "Title"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                ' DropDownList limits the cell to items from the ValueList. The column stores the
                ' TID and shows the Description.
                .Style = ColumnStyle.DropDownList
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .ValueList = GetTitleList()
                .Width = 40

            End With

            With .Columns("Exempt")
                .Group = Band.Groups("Data")
                .Header.Caption = "Exempt"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 50

            End With

            With .Columns("CurrentValue")
                .Group = Band.Groups("Data")
                .Header.Caption = "Current Value"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 70

                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                ' Positive numbers show with thousands separators and two decimals, and negatives
                ' show in parentheses. For example, -1234.5 displays as (1,234.50).
                .Format = "#,##0.00;(#,##0.00)"
                ' The input mask has ten digit positions before the decimal point and two after,
                ' using locale separators. PromptChar NullChar below keeps the empty positions
                ' blank while editing.
                .MaskInput = "{LOC}nnnnnnnnnn.nn"
                .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
                .PromptChar = ControlChars.NullChar

            End With

            With .Columns("EvalDate")
                .Group = Band.Groups("Data")
                .Header.Caption = "Date of Evaluation"
                .Header.VisiblePosition = 5
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False

                .Style = ColumnStyle.Date
                .MaskInput = "{date}" 'mm/dd/yyyy
                .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
                .Width = 80

            End With

            ' Uses the same numeric display and input settings as CurrentValue.
            With .Columns("AmtSubjectToDisburse")
                .Group = Band.Groups("Data")
                .Header.Caption = "Amt Subject to Distribution"
                .Header.VisiblePosition = 6
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 70

                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Format = "#,##0.00;(#,##0.00)"
                .MaskInput = "{LOC}nnnnnnnnnn.nn"
                .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
                .PromptChar = ControlChars.NullChar

            End With

            'Equitable Distribution
            With .Columns("EquitableDistributionValue")
                .Group = Band.Groups("Equitable")
                .Header.Caption = "Value (H)"
                .Header.VisiblePosition = 7
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 70

                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Format = "#,##0.00;(#,##0.00)"
                .MaskInput = "{LOC}nnnnnnnnnn.nn"
                .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
                .PromptChar = ControlChars.NullChar

            End With

            With .Columns("EquitableDistributionTypeID")
                .Group = Band.Groups("Equitable")
                .Header.Caption = "Type"
                .Header.VisiblePosition = 8
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Style = ColumnStyle.DropDownList
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always

                .Width = 65
                ' Each type column gets its own list from the provider. The stored DTID is what
                ' the AfterCellUpdate checks cast to Integer and compare with DistributionType
                ' members.
                .ValueList = GetDistributionTypeList()

            End With

            ' Read-only display column. Disabled activation blocks editing, TabStop False skips
            ' it, and ForeColorDisabled Black on a gray background keeps the disabled text
            ' readable. Its value comes from the bound view, and nothing in this control computes
            ' it.
            With .Columns("HusbandEquiDistribAmt")
                .Group = Band.Groups("Equitable")
                .Header.Caption = "Amt (H)"
                .Header.VisiblePosition = 9
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 70

                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Format = "#,##0.00;(#,##0.00)"
                .TabStop = False
                .CellAppearance.ForeColorDisabled = Color.Black
                .CellAppearance.BackColor = Color.LightGray
                .CellActivation = Activation.Disabled

            End With

            ' Same read-only setup as HusbandEquiDistribAmt.
            With .Columns("WifeEquiDistribAmt")
                .Group = Band.Groups("Equitable")
                .Header.Caption = "Amt (W)"
                .Header.VisiblePosition = 10
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 70

                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Format = "#,##0.00;(#,##0.00)"
                .TabStop = False
                .CellAppearance.ForeColorDisabled = Color.Black
                .CellAppearance.BackColor = Color.LightGray
                .CellActivation = Activation.Disabled

            End With

            'Effectuating Distribution
            With .Columns("EffectuatingDistributionValue")
                ' Laid out like EquitableDistributionValue but placed in the Effectuating group.
                .Group = Band.Groups("Effectuating")
                .Header.Caption = "Value (H)"
                .Header.VisiblePosition = 11
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 70

                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Format = "#,##0.00;(#,##0.00)"
                .MaskInput = "{LOC}nnnnnnnnnn.nn"
                .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
                .PromptChar = ControlChars.NullChar

            End With

            With .Columns("EffectuatingDistributionTypeID")
                .Group = Band.Groups("Effectuating")
                .Header.Caption = "Type"
                .Header.VisiblePosition = 12
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Style = ColumnStyle.DropDownList
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always

                .Width = 65
                .ValueList = GetDistributionTypeList()

            End With

            ' Same read-only setup as the equitable amount columns.
            With .Columns("HusbandEffectDistribAmt")
                .Group = Band.Groups("Effectuating")
                .Header.Caption = "Amt (H)"
                .Header.VisiblePosition = 13
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 70

                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Format = "#,##0.00;(#,##0.00)"
                .TabStop = False
                .CellAppearance.ForeColorDisabled = Color.Black
                .CellAppearance.BackColor = Color.LightGray
                .CellActivation = Activation.Disabled

            End With

            With .Columns("WifeEffectDistribAmt")
                .Group = Band.Groups("Effectuating")
                .Header.Caption = "Amt (W)"
                .Header.VisiblePosition = 14
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 70

                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Format = "#,##0.00;(#,##0.00)"
                .TabStop = False
                .CellAppearance.ForeColorDisabled = Color.Black
                .CellAppearance.BackColor = Color.LightGray
                .CellActivation = Activation.Disabled

            End With


        End With

    End Sub

    ''' <summary>
    ''' Runs for each row as it is bound or refreshed. It applies the Exempt rule cell by cell and,
    ''' for the active row, the percentage limits.
    ''' </summary>
    Private Sub grdAssetLiability__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdAssetLiability_.InitializeRow

        Dim Band As UltraGridBand

        ' Only rows of the root band are handled.
        Band = grdAssetLiability_.DisplayLayout.Bands(0)

        If e.Row.Band Is Band Then

            ' MaxValue belongs to the whole column, so the limits are applied for the active row
            ' only, and again when a row becomes active.
            If e.Row Is grdAssetLiability_.ActiveRow Then SetDistributionValueLimits(e.Row)

            ' Converts the Exempt cell's text to Boolean, so the check follows what the cell
            ' shows.
            Dim lbExempt As Boolean = e.Row.Cells("Exempt").Text

            'Enable/Disable stuffs..
            If lbExempt Then
                ' An exempt row locks the amount subject to distribution and both distribution
                ' values. Cell-level Activation affects only this row.
                e.Row.Cells("AmtSubjectToDisburse").Activation = Activation.Disabled
                e.Row.Cells("EquitableDistributionValue").Activation = Activation.Disabled
                e.Row.Cells("EffectuatingDistributionValue").Activation = Activation.Disabled
            Else
                ' Setting AllowEdit back is what undoes an earlier Disabled once Exempt is cleared
                ' and the row is initialized again.
                e.Row.Cells("AmtSubjectToDisburse").Activation = Activation.AllowEdit
                e.Row.Cells("EquitableDistributionValue").Activation = Activation.AllowEdit
                e.Row.Cells("EffectuatingDistributionValue").Activation = Activation.AllowEdit

            End If

        End If


    End Sub

    Private Sub grdAssetLiability__AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdAssetLiability_.AfterRowActivate
        ' Without this, moving to another row would keep the previous row's limits on the shared
        ' columns. Row can be Nothing when no row is active.
        Dim Row As UltraGridRow = grdAssetLiability_.ActiveRow
        If Row IsNot Nothing AndAlso Row.Band Is grdAssetLiability_.DisplayLayout.Bands(0) Then
            SetDistributionValueLimits(Row)
        End If
    End Sub

    Private Sub SetDistributionValueLimits(ByVal Row As UltraGridRow)
        ' Example: if the active row has effectuating type Percentage and equitable type Amount,
        ' the effectuating value column is capped at 100 and the equitable value column has no
        ' cap.
        If CType(Row.Cells("EffectuatingDistributionTypeID").Value, Integer) = DistributionType.Percentage Then
            ' The Percentage type limits the effectuating value column to 100. Any other type
            ' clears the limit.
            Row.Cells("EffectuatingDistributionValue").Column.MaxValue = 100
        Else
            ' Assigning Nothing removes any cap left by an earlier row.
            Row.Cells("EffectuatingDistributionValue").Column.MaxValue = Nothing
        End If

        ' The same rule applies to the equitable value column: Percentage limits it to 100,
        ' and any other type clears the limit.
        If CType(Row.Cells("EquitableDistributionTypeID").Value, Integer) = DistributionType.Percentage Then
            Row.Cells("EquitableDistributionValue").Column.MaxValue = 100
        Else
            Row.Cells("EquitableDistributionValue").Column.MaxValue = Nothing
        End If
    End Sub

    Private Sub grdAssetLiability__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAssetLiability_.KeyDown
        ' Key handling is delegated to the shared grid helper, which receives the grid along with
        ' the event.
        GridKeyDown(grdAssetLiability_, sender, e)
    End Sub

    Private Sub grdAssetLiability__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAssetLiability_.KeyUp
        ' Delegated to the shared helper in the same way as KeyDown.
        GridKeyUp(grdAssetLiability_, sender, e)
    End Sub

    ''' <summary>
    ''' Items are matched by the Name set in InitGridToolStrip.
    ''' </summary>
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked

        Dim Message As String = ""

        Select Case e.ClickedItem.Name

            Case MenuAdd

                Try

                    If Type_ = AssetLiability.Asset Then
                        ' New records go into the group the control was built for. Errors from
                        ' AddNew are shown rather than rethrown.
                        CaseManager_.Assets.AddNew(Group_)
                    Else
                        CaseManager_.Liabilities.AddNew(Group_)

                    End If

                Catch ex As Exception

                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

                End Try

            Case MenuExportFromCIS

                Try

                    ' The default button is No. The text warns that the existing data will be
                    ' replaced and the file saved.
                    Message = "All assets & liabilities data entered in CIS Application (Page 7 & 8) will be replaced by data from Divorce Financials." & vbNewLine _
                             & "Divorce Financials file will be saved. Continue?"
                    If MessageBox.Show(Message, MenuExportFromCIS, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        ' Call the Export-From-Cis method
                        OnImportExport(ImportExport.ExportAssetLiability)
                        ' The success message appears only if OnImportExport returned without an
                        ' exception. Otherwise the Catch shows the error instead.
                        MessageBox.Show("Data Successfully Transferred.")
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

        End Select

    End Sub

#End Region

End Class
End Namespace
