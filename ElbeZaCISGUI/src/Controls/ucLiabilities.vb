' Shows a case's liabilities in an Infragistics grid with two bands: parent group rows in band
' "Table1" and liability rows in child band "RelateID". It also binds total fields and end-note
' buttons to the case's PartE business object. The constructor finds the data provider through the
' registrar and builds the toolstrip and the grid, but nothing is bound until RefreshControl runs.
' Toolstrip clicks and double-clicks open detail, end-note or distribution dialogs, and a
' confirmed edit or delete rebinds the grid. The shared Group_ field keeps the group being worked
' on across that rebind so the same group is expanded again afterwards.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports Infragistics.Win.UltraWinGrid
Imports System.Data
Imports ElbeZa.CIS.Common

Imports Infragistics.Win
Imports ElbeZa.Plugin
Imports ElbeZa.Registrar
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Shared


Namespace Controls
''' <summary>
''' The host drives the control through ICISControl, and RefreshControl must be called before the
''' grid or the totals show any data.
''' </summary>
Public Class ucLiabilities
    Implements ICISControl
    Public Event OnLiabilitiesChanged()


    ''' <summary>
    ''' This is taken from the data provider once, and each refresh reads PartE and Liabilities from
    ''' it again.
    ''' </summary>
    Private CaseManager_ As CaseManager
    Private moDataProvider_ As IDataProvider


    ''' <summary>
    ''' Declared WithEvents so that each new assignment in RefreshControl moves the OnTotalsChanged
    ''' handler onto the current PartE object.
    ''' </summary>
    Private WithEvents AssetsLiabilitiesBO_ As ElbeZa.CIS.BO.PartE

    ''' <summary>
    ''' These constants are the Name keys of the toolstrip items, and both ItemClicked and the
    ''' Edit/Delete enabling look items up by these names.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuDelete As String = "Delete"

    Private Const MenuShowAll As String = "ShowAll"
    Private Const MenuCloseAll As String = "CloseAll"

    Private Const MenuDebtDistribution As String = "DebtDistribution"
    ''' <summary>
    ''' Key of the unbound button column that InitializeLayout adds to the child band for per-row
    ''' end notes.
    ''' </summary>
    Private Const ColEndNote As String = "EndNote"


    Private WithEvents ToolStripGrid_ As System.Windows.Forms.ToolStrip
    Private WithEvents grdLiabilities_ As UltraGrid
    ''' <summary>
    ''' Sits between the liabilities dataset and the grid, and its DataSource is set again on every
    ''' grid refresh.
    ''' </summary>
    Private WithEvents DebtDataBinder_ As BindingSource

    ''' <summary>
    ''' Raised in the Finally of the Delete action, so listeners are told whether the delete was
    ''' confirmed, declined or failed.
    ''' </summary>
    Public Event AfterCellUpdate()

    ''' <summary>
    ''' Holds the GroupID of the group row last edited or deleted in, and 0 means none. AddEdit and
    ''' Delete set it, and RefreshLiabilitieGrid uses it to re-expand that group and then resets it
    ''' to 0.
    ''' </summary>
    Private Group_ As ElbeZa.CIS.Common.LibilityGroup = 0

    Public Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The field is still Nothing at construction, so the provider is always looked up here by
        ' its plugin name.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If

        CaseManager_ = moDataProvider_.CaseManager

        ' Created before InitControl, but the grid is only attached to it in
        ' RefreshLiabilitieGrid.
        DebtDataBinder_ = New BindingSource

        ' Add any initialization after the InitializeComponent() call.

        InitControl()
    End Sub


    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        ' AssetsLiabilitiesBO_ must be assigned first, because the mapping calls below bind to it
        ' and would otherwise bind to a stale or Nothing object.
        AssetsLiabilitiesBO_ = CaseManager_.PartE

        MapScreenControls()

        RefreshLiabilitieGrid()

        MapTotalControls()

        SetImages()
    End Sub


#Region "Intialize Control Form"
    Private Sub InitControl()
        InitGridToolStrip()

        InitLiabilitiesGrid()

    End Sub

    ''' <summary>
    ''' Builds the toolstrip in code and docks it to the top of pnlToolStrip. Items are found later
    ''' by their Name, not by their display text.
    ''' </summary>
    Private Sub InitGridToolStrip()
        Dim oToolStripGroupLabel As ToolStripLabel
        Dim oLabelFont As Font
        Dim objToolStripItem As ToolStripItem

        ToolStripGrid_ = New System.Windows.Forms.ToolStrip

        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        ' The first item is a bold label that is given no text here.
        oToolStripGroupLabel = New System.Windows.Forms.ToolStripLabel()
        oLabelFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        oToolStripGroupLabel.Font = oLabelFont

        ToolStripGrid_.Items.Add(oToolStripGroupLabel)


        ' The display text "Add New" differs from its key, so the Name must be set for ItemClicked
        ' to match MenuAdd.
        objToolStripItem = ToolStripGrid_.Items.Add("Add New", ElbeZa.Registrar.Instance().GetImage("imgAdd"))
        objToolStripItem.Name = MenuAdd

        objToolStripItem = ToolStripGrid_.Items.Add(MenuEdit, ElbeZa.Registrar.Instance().GetImage("imgEdit"))
        objToolStripItem.Name = MenuEdit

        objToolStripItem = ToolStripGrid_.Items.Add(MenuDelete, ElbeZa.Registrar.Instance().GetImage("imgRemoveSmall"))
        objToolStripItem.Name = MenuDelete

        objToolStripItem = ToolStripGrid_.Items.Add("Show All")
        objToolStripItem.Name = MenuShowAll

        objToolStripItem = ToolStripGrid_.Items.Add("Close All")
        objToolStripItem.Name = MenuCloseAll

        objToolStripItem = ToolStripGrid_.Items.Add("Debt Distribution")
        objToolStripItem.Name = MenuDebtDistribution
        pnlToolStrip.Controls.Add(ToolStripGrid_)

    End Sub


    ''' <summary>
    ''' Removes any earlier grid from the panel before creating a new one, so calling this again
    ''' replaces the grid. The WithEvents field then attaches the handlers to the new instance.
    ''' </summary>
    Private Sub InitLiabilitiesGrid()
        If pnlMainGrid.Controls.Contains(grdLiabilities_) Then
            pnlMainGrid.Controls.Remove(grdLiabilities_)
        End If

        grdLiabilities_ = New UltraGrid()

        InitGrid(grdLiabilities_)

        pnlMainGrid.Controls.Add(grdLiabilities_)

        ' These settings are applied after InitGrid, so they take effect for this grid whatever
        ' InitGrid set for the same properties.
        With grdLiabilities_

            .DisplayLayout.AutoFitStyle = AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True

            .DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 9
            .DisplayLayout.Override.AllowColSizing = AllowColSizing.Free
            .Dock = DockStyle.Fill
            .BringToFront()
            ' Tab moves focus out of the grid after the last cell instead of wrapping around.
            .DisplayLayout.TabNavigation = TabNavigation.NextControlOnLastCell

        End With

    End Sub


    ''' <summary>
    ''' Rebinds the grid to the current liabilities dataset and, when Group_ is set, activates and
    ''' expands that group's row.
    ''' </summary>
    Private Sub RefreshLiabilitieGrid()

        ' Resolves the provider again if the field has been cleared, recreating the binder to
        ' match.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider")
            CaseManager_ = moDataProvider_.CaseManager
            DebtDataBinder_ = New BindingSource
        End If

        ' Activating the first row fires AfterRowActivate, which enables or disables Edit and
        ' Delete for that row.
        If grdLiabilities_.Rows.Count > 0 Then
            grdLiabilities_.Rows(0).Activate()
        End If

        ' On the first refresh the child band does not exist yet and InitializeLayout supplies the
        ' title list. On later refreshes the list is rebuilt here because it depends on the
        ' current plaintiff and defendant names.
        If Not grdLiabilities_.DisplayLayout Is Nothing _
        AndAlso grdLiabilities_.DisplayLayout.Bands.Exists("RelateID") Then
            With grdLiabilities_.DisplayLayout.Bands("RelateID")

                If .Columns.Exists("TitleID") Then
                    With .Columns("TitleID")
                        .ValueList = GetTitleList()
                    End With
                End If
            End With
        End If

        DebtDataBinder_.DataSource = CaseManager_.PartE.Liabilities.DSet
        ' Assigning the DataSource makes the grid run InitializeLayout and InitializeRow for the
        ' bound data.
        grdLiabilities_.DataSource = DebtDataBinder_

        If Not Group_ = 0 Then
            ' Only top-level group rows are scanned. For example, after deleting a liability in
            ' group 3, Group_ is 3, and the first row whose GroupID is 3 is activated and
            ' expanded.
            For i As Integer = 0 To grdLiabilities_.Rows.Count - 1
                If grdLiabilities_.Rows(i).Cells("GroupID").Value = Group_ Then
                    grdLiabilities_.Rows(i).Activate()
                    grdLiabilities_.ActiveRow.Expanded = True
                    Exit For

                End If
            Next

            ' Reset whether or not a matching group was found, so a later plain refresh does not
            ' jump to an old group.
            Group_ = 0

        End If
    End Sub


    ''' <summary>
    ''' Builds a new drop-down list each call from the provider's title table, using TitleID as the
    ''' value and Description as the display text. The plaintiff's and defendant's Name1 are passed
    ''' as arguments, and an empty table gives an empty list.
    ''' </summary>
    Private Function GetTitleList() As ValueList
        Dim GroupValueList As ValueList
        Dim dt As DataTable
        Dim defendantName As String
        Dim plaintiffName As String
        Dim row As DataRow

        GroupValueList = New ValueList()
        plaintiffName = CaseManager_.PlaintiffInfoBO.Name1
        defendantName = CaseManager_.DefendantInfoBO.Name1

        dt = moDataProvider_.GetTitleList(plaintiffName, defendantName)

        For Each row In dt.Rows
            GroupValueList.ValueListItems.Add(row.Item("TitleID"), row.Item("Description"))
        Next

        Return GroupValueList
    End Function

    ''' <summary>
    ''' Builds a new drop-down list of StatusID values shown by Description, in the same way as the
    ''' title list.
    ''' </summary>
    Private Function GetStatusList() As ValueList
        Dim GroupValueList As ValueList
        Dim row As DataRow
        Dim dt As DataTable

        GroupValueList = New ValueList()

        dt = moDataProvider_.GetStatusList

        For Each row In dt.Rows
            GroupValueList.ValueListItems.Add(row.Item("StatusID"), row.Item("Description"))
        Next

        Return GroupValueList



    End Function

#End Region


#Region "Data Mapping Function"

    Private Sub MapScreenControls()

        With chkIncludeExemptAssets
            ' Existing bindings are cleared first, because WinForms rejects a second binding to
            ' the same property. This lets the method run on every refresh.
            .DataBindings.Clear()
            .DataBindings.Add("Checked", AssetsLiabilitiesBO_, "IncludeAssetExempt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    ''' <summary>
    ''' Runs on every refresh and again on each OnTotalsChanged, rebinding to whatever PartE object
    ''' is current.
    ''' </summary>
    Private Sub MapTotalControls()
        With uneTotalGrossLiabilities
            .DataBindings.Clear()
            .DataBindings.Add("Value", AssetsLiabilitiesBO_.Liabilities, "TotalOwedValue", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneNetWorthDistribution
            .DataBindings.Clear()
            .DataBindings.Add("Value", AssetsLiabilitiesBO_, "NetWorthDistribution", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLiabilitiesNotes
            .DataBindings.Clear()
            ' The notes text uses the default update mode, so it is written back on validation
            ' rather than on every keystroke.
            .DataBindings.Add("Text", AssetsLiabilitiesBO_, "LiabilitiesNotes")
        End With

    End Sub

#End Region

#Region "grid Event Handlers"
    ''' <summary>
    ''' Keeps only the active row selected. Edit and Delete are enabled only when GetCurrentID finds
    ''' a liability, so a group row or no row disables them.
    ''' </summary>
    Private Sub grdDebt__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLiabilities_.AfterRowActivate
        Dim CurrID As Guid

        CurrID = GetCurrentID()

        With grdLiabilities_
            .Selected.Rows.Clear()
            .ActiveRow.Selected = True
        End With

        If CurrID = Guid.Empty Then

            ToolStripGrid_.Items.Item(MenuEdit).Enabled = False
            ToolStripGrid_.Items.Item(MenuDelete).Enabled = False
        Else
            ToolStripGrid_.Items.Item(MenuEdit).Enabled = True
            ToolStripGrid_.Items.Item(MenuDelete).Enabled = True
        End If

    End Sub


    Private Sub grdDebt__AfterRowCollapsed(ByVal sender As Object, ByVal e As RowEventArgs) Handles grdLiabilities_.AfterRowCollapsed
        ' Stores the row's new expanded state in its Tag after each collapse or expand.
        e.Row.Tag = e.Row.Expanded
    End Sub

    Private Sub grdDebt__AfterRowExpanded(ByVal sender As Object, ByVal e As RowEventArgs) Handles grdLiabilities_.AfterRowExpanded
        e.Row.Tag = e.Row.Expanded
    End Sub


    Private Sub grdLiabilities__CellChange(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdLiabilities_.CellChange

        ' Status and the two exempt flags are committed to the data source as soon as they change,
        ' instead of waiting for the user to leave the row.
        If e.Cell.Column.Key = "StatusID" Or e.Cell.Column.Key = "Exempt" Or e.Cell.Column.Key = "NonMatrialExempt" Then e.Cell.Row.Update()

    End Sub

    ''' <summary>
    ''' Only the end-note button column is handled. The record ID comes from the active row through
    ''' GetCurrentID, not from e.Cell.Row.
    ''' </summary>
    Private Sub grdDebt__ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdLiabilities_.ClickCellButton
        Dim CurrID As Guid
        Select Case e.Cell.Column.Key
            Case ColEndNote
                CurrID = GetCurrentID()
                AddEditEndNote(CurrID, e.Cell)


        End Select
    End Sub

    Private Sub grdDebt__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdLiabilities_.DoubleClickRow
        Dim CurrID As Guid
        CurrID = GetCurrentID()

        ' Double-clicking a group row gives Guid.Empty, so only liability rows open the detail
        ' form.
        If Not CurrID = Guid.Empty Then AddEdit(CurrID)

    End Sub

    ''' <summary>
    ''' Returns Guid.Empty when there is no active row or when it is a parent "Table1" group row.
    ''' Otherwise it returns the AssetLiabilityID of the active child row, and callers treat Empty
    ''' as "no editable record".
    ''' </summary>
    Private Function GetCurrentID() As Guid
        Dim RecID As Guid = Guid.Empty

        If grdLiabilities_.ActiveRow Is Nothing Then Return Guid.Empty

        If grdLiabilities_.ActiveRow.Band Is grdLiabilities_.DisplayLayout.Bands("Table1") Then Return Guid.Empty

        RecID = grdLiabilities_.ActiveRow.Cells("AssetLiabilityID").Value

        Return RecID

    End Function
#End Region

#Region "Grid Layout"
    ''' <summary>
    ''' Runs when the grid is bound. The parent band shows only a wide bold Description with no
    ''' headers. The child band hides every column and then shows a chosen set in visible positions
    ''' 1 to 9, skipping 7.
    ''' </summary>
    Private Sub grdDebt__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdLiabilities_.InitializeLayout
        Dim iBand As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim iColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim iColumns As Infragistics.Win.UltraWinGrid.ColumnsCollection

        With e.Layout.Bands("Table1")
            iBand = e.Layout.Bands("RelateID")
            iColumns = iBand.Columns

            .ColHeadersVisible = False
            iBand.ColHeadersVisible = False

            With .Columns("GroupID")
                .Hidden = True
                .Header.Caption = ""
                .Width = 5
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellAppearance.FontData.Bold = DefaultableBoolean.True
            End With

            With .Columns("Description")
                .CellClickAction = CellClickAction.EditAndSelectText
                .Header.VisiblePosition = 2
                .Width = 735
                .CellAppearance.FontData.Bold = DefaultableBoolean.True
            End With
        End With

        ' Hiding every child column first means any dataset column not configured below stays
        ' hidden.
        For Each iColumn In iColumns
            iColumn.Hidden = True
        Next

        With iColumns("Description")
            .Header.Caption = "Description"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 150
        End With


        With iColumns("TitleID")
            .Header.Caption = "Title"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            ' DropDownList limits the cell to entries in the value list, which is rebuilt from the
            ' provider on each layout.
            .Style = ColumnStyle.DropDownList
            .ButtonDisplayStyle = ButtonDisplayStyle.Always

            .ValueList = GetTitleList()

            .Width = 39
        End With


        With iColumns("Details")
            .Header.Caption = "Details"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 140
        End With

        With iColumns("CurrentValue")
            .Header.Caption = "Monthly Payment"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False

            .Width = 80
            .CellAppearance.TextHAlign = HAlign.Right
            ' A positive value of 1500 shows as "1,500" and -1500 as "(1,500)". The mask allows up
            ' to ten digit positions, and the null prompt character leaves empty positions blank.
            .Format = "#,##0;(#,##0)"
            .MaskInput = "{LOC}nnnnnnnnnn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode() = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ControlChars.NullChar
        End With

        With iColumns("StatusID")
            .Header.Caption = "Status"
            .Header.VisiblePosition = 5
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Style = ColumnStyle.DropDownList
            .ButtonDisplayStyle = ButtonDisplayStyle.Always


            .ValueList = GetStatusList()
            .Width = 70
        End With

        With iColumns("TotalOwed")
            .Header.Caption = "Total Owed"
            .Header.VisiblePosition = 6
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 80
            .CellAppearance.TextHAlign = HAlign.Right
            .Format = "#,##0;(#,##0)"
            .MaskInput = "{LOC}nnnnnnnnnn"
            .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            .MaskClipMode() = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            .PromptChar = ControlChars.NullChar
        End With



        With iColumns("EvalDate")
            .Header.Caption = "Date of Evaluation (Mo/Day/Yr)."
            .Header.VisiblePosition = 8
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 75
        End With

        With iColumns("NonMatrialExempt")
            .Header.Caption = "Exclude from Debt Service?"
            .Header.VisiblePosition = 9

            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Hidden = False
            .Width = 60
        End With

        ' The end-note column is unbound, and layout can run again on each rebind, so it is
        ' removed before being added back under the same key.
        If iColumns.Exists(ColEndNote) Then iColumns.Remove(ColEndNote)

        With iColumns.Add(ColEndNote)
            .Header.Caption = ""
            .Style = ColumnStyle.Button
            .ButtonDisplayStyle = ButtonDisplayStyle.Always
            .Header.Appearance.FontData.Bold = DefaultableBoolean.True
            .Width = 20
            ' Tabbing through a row skips the end-note button.
            .TabStop = False
            .CellClickAction = CellClickAction.Edit


        End With
    End Sub

    ''' <summary>
    ''' Only child-band rows are adjusted. TotalOwed is hidden for Deleted or Merged status, and the
    ''' end-note button image is set from the stored note. This also runs when AddEdit refreshes
    ''' rows with FireInitializeRow.
    ''' </summary>
    Private Sub grdDebt__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdLiabilities_.InitializeRow
        Dim iBand As UltraGridBand
        Dim StatusType As ALStatusType
        Dim ualid As Guid

        iBand = grdLiabilities_.DisplayLayout.Bands("RelateID")

        If e.Row.Band Is iBand Then
            ' The StatusID cell value is converted to ALStatusType before being compared with the
            ' enum members.
            StatusType = CType(e.Row.Cells("StatusID").Value, ALStatusType)
            If StatusType = ALStatusType.Deleted Or _
                StatusType = ALStatusType.Merged Then
                e.Row.Cells("TotalOwed").Hidden = True
            Else
                e.Row.Cells("TotalOwed").Hidden = False
            End If




            ualid = e.Row.Cells("AssetLiabilityID").Value

            RefreshButtonImage(ualid, e.Row.Cells(ColEndNote))

        End If
    End Sub

#End Region

#Region "Key Event"
    Private Sub grdDebt__KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdLiabilities_.KeyDown
        GridKeyDown(grdLiabilities_, sender, e)
    End Sub

    Private Sub grdDebt__KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdLiabilities_.KeyUp
        GridKeyUp(grdLiabilities_, sender, e)
    End Sub

#End Region

#Region "Grid ToolStrip Event"
    ''' <summary>
    ''' Dispatches on the clicked item's Name. Add and Delete catch errors and show them in a
    ''' message box.
    ''' </summary>
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim Msg As String = ""
        Dim CurrID As Guid
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try

                    ' Guid.Empty asks the detail form for a new record. AddEdit reads the group
                    ' from the active row.
                    AddEdit(Guid.Empty)

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
            Case MenuEdit
                CurrID = GetCurrentID()

                If Not CurrID = Guid.Empty Then AddEdit(CurrID)

            Case MenuDelete

                Try
                    Dim Msg1 As String

                    Msg1 = "Delete selected record. Continue?"

                    ' Button2 makes "No" the default answer, so pressing Enter does not delete.
                    If MessageBox.Show(Msg1, MenuDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                        CurrID = GetCurrentID()

                        ' The group is read before the delete so the rebind in
                        ' RefreshLiabilitieGrid can re-expand it.
                        Group_ = grdLiabilities_.ActiveRow.Cells("GroupID").Value

                        If Not CurrID = Guid.Empty Then
                            CaseManager_.PartE.Liabilities.Delete(CurrID, False)

                            RefreshLiabilitieGrid()
                        End If

                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try

            Case MenuShowAll
                ' True applies the expand to descendant rows as well as the top-level rows.
                grdLiabilities_.Rows.ExpandAll(True)

            Case MenuCloseAll
                grdLiabilities_.Rows.CollapseAll(True)

            Case MenuDebtDistribution

                Try
                    Dim uc As ucLiabilitiesDistribution

                    ' A new distribution control is refreshed before it is shown in a fixed-size
                    ' modal dialog centred on the parent.
                    uc = New ucLiabilitiesDistribution

                    With uc

                        .Dock = DockStyle.Fill

                        .RefreshControl()
                    End With


                    ' Disposing the form when the dialog closes also disposes the hosted
                    ' distribution control as its child.
                    Using objForm As New System.Windows.Forms.Form

                    With objForm
                        .Width = 810
                        .Height = 590
                        .StartPosition = FormStartPosition.CenterParent
                        .ShowIcon = False
                        .Text = "Liabilities Distribution"
                        .FormBorderStyle = FormBorderStyle.FixedSingle
                    End With
                    uc.Parent = objForm
                    objForm.ShowDialog()
                    End Using

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

        End Select

    End Sub

#End Region


    Private Sub SetImages()
        ' Each end-note button's image reflects whether a note exists for its link key.
        RefreshButtonImage(E_TotalLiabilities_EN)
        RefreshButtonImage(E_NetWorth_EN)
    End Sub
    ''' <summary>
    ''' Both end-note buttons share this handler, and the button's Name becomes the note's link key.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles E_TotalLiabilities_EN.Click, E_NetWorth_EN.Click
        Dim btn As Button = CType(sender, Button)

        AddEditEndNote(btn.Name, btn)

    End Sub

    ''' <summary>
    ''' Converts the button name into the note key by replacing underscores with dots. For example,
    ''' "E_TotalLiabilities_EN" becomes "E.TotalLiabilities.EN". The image is refreshed only when
    ''' the dialog returns OK.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As System.Windows.Forms.Button)
        Try
            Dim LinkID As String
            LinkID = Name.Replace("_", ".")
            Using frm As New frmEndNote
            With frm
                .init(LinkID)
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                    RefreshButtonImage(btn)
                End If
            End With
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Grid-row end notes are keyed by the liability ID's string form. The image and the grid are
    ''' refreshed only on OK.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        Try

            Using frm As New frmEndNote
            With frm
                .init(RecID.ToString())
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                    RefreshButtonImage(RecID, cell)

                    grdLiabilities_.Update()

                End If
            End With
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Shows the edit image when the stored note has non-blank text and the new image otherwise, so
    ''' a whitespace-only note counts as none.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As UltraGridCell)

        If CaseManager_.EndNotes.GetNote(RecID.ToString).Trim.Length > 0 Then
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If
    End Sub

    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim LinkID As String
        ' The same underscore-to-dot conversion as AddEditEndNote, so both methods address the
        ' same note.
        LinkID = btn.Name.Replace("_", ".")

        If CaseManager_.EndNotes.GetNote(LinkID).Trim.Length > 0 Then
            btn.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            btn.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If
    End Sub
    ''' <summary>
    ''' Opens the detail form for the active row's group and the given ID, and rebinds on OK so the
    ''' group is re-expanded.
    ''' </summary>
    Private Sub AddEdit(ByVal RecID As Guid)

        ' Group_ is taken from the active row whether it is a group row or a liability row,
        ' because both bands have a GroupID column.
        Group_ = grdLiabilities_.ActiveRow.Cells("GroupID").Value

        Try

            Using frm As New frmLiabilitiesDetail(CaseManager_)

            With frm
                .init(Group_, RecID)
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    RefreshLiabilitieGrid()


                End If
            End With
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            ' Runs even after Cancel or an error, so TotalOwed visibility and end-note images are
            ' recomputed for every row.
            grdLiabilities_.Rows.Refresh(RefreshRow.FireInitializeRow)

        End Try


    End Sub

    ''' <summary>
    ''' Raised by the bound PartE object, and the total controls are rebound to the current values.
    ''' </summary>
    Private Sub PartEBO__OnTotalsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AssetsLiabilitiesBO_.OnTotalsChanged
        MapTotalControls()
    End Sub
End Class
End Namespace
