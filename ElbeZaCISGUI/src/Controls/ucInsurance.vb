' Shows one kind of insurance record (health, life, auto, home or misc, fixed when the control is
' built) in a read-only grid with a toolbar, and opens detail forms to add or edit entries. The
' constructor builds the toolbar and grid, but data is bound only when RefreshControl runs
' RefreshInsGrid, which on its first call also gets the data provider, case manager and binding
' source. Toolbar clicks, row double-clicks and the per-row delete button all go through
' AddEditRow or DeleteTransaction. Each of these branches on the stored insurance type, and after
' a change it rebinds the grid.
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports System.Windows.Forms
Imports System.Drawing
Imports ElbeZa.CIS.Common.Collections
Imports ElbeZa.CIS.Common.Utility

Namespace Controls
Public Class ucInsurance
    Implements ICISControl

    ''' <summary>
    ''' These strings are each toolbar item's display text and also its Name, so
    ''' ToolStripGrid__ItemClicked can match the clicked item against them.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuRemove As String = "Remove"
    ''' <summary>
    ''' Key of the button column added in InitializeLayout, and also the caption of both delete
    ''' confirmation dialogs.
    ''' </summary>
    Private Const ColDelete As String = "Delete"
    ''' <summary>
    ''' Stays Nothing until the first RefreshInsGrid call, which also uses it as the flag for
    ''' one-time setup of the binding source and case manager.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

    ' Control Fields
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdIns_ As UltraGrid
    ''' <summary>
    ''' Sits between the case manager's data view and the grid, so Current and Position give the
    ''' selected record for delete, edit and repositioning.
    ''' </summary>
    Private WithEvents InsDataBinder_ As BindingSource

    ''' <summary>
    ''' Chooses which coverage collection, grid columns, ID column and detail form every later
    ''' branch uses.
    ''' </summary>
    Private Type_ As InsuranceType
#Region " Constructor "

    ''' <summary>
    ''' InitializeComponent runs first so the designer controls exist before the toolbar and grid
    ''' are added. Type_ is set before InitControl, though the grid's layout event, which reads
    ''' Type_, fires only once data is bound.
    ''' </summary>
    Public Sub New(ByVal InsType As Common.InsuranceType)
        InitializeComponent()
        Type_ = InsType
        InitControl()
    End Sub

#End Region

#Region " ICISControl Members "

    ''' <summary>
    ''' Binds or rebinds the grid. Until this has run once, the binding source and case manager are
    ''' Nothing, so toolbar actions depend on it.
    ''' </summary>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        RefreshInsGrid()
    End Sub

#End Region

#Region " Control Initialization "

    ''' <summary>
    ''' The toolbar is added before the grid, so the grid's later BringToFront puts it at the front
    ''' of the z-order.
    ''' </summary>
    Private Sub InitControl()
        InitGridToolStrip()
        InitInsGrid()
    End Sub

    ' Initializes ToolBar
    Private Sub InitGridToolStrip()
        ' A new ToolStrip is created on each call; docked to the top, it takes the strip above the
        ' fill-docked grid.
        ToolStripGrid_ = New ToolStrip
        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With
        Dim mnu As ToolStripItem
        ' Each item's image comes from the shared Registrar by key, and its Name is set to the
        ' same constant as its text for click matching.
        mnu = ToolStripGrid_.Items.Add(MenuAdd, Registrar.Instance().GetImage("imgAdd"))
        mnu.Name = MenuAdd
        mnu = ToolStripGrid_.Items.Add(MenuEdit, Registrar.Instance().GetImage("imgEditSmall"))
        mnu.Name = MenuEdit
        mnu = ToolStripGrid_.Items.Add(MenuRemove, Registrar.Instance().GetImage("imgDeleteSmall"))
        mnu.Name = MenuRemove
        Me.Controls.Add(ToolStripGrid_)
    End Sub

    ' Initializes Grid
    Private Sub InitInsGrid()
        ' Check Grid Controls, If contains then remove the object
        If Me.Controls.Contains(grdIns_) Then
            ' Removes any earlier grid from the Controls collection before a new one replaces it,
            ' so two grids never sit in the control at once.
            Me.Controls.Remove(grdIns_)
        End If
        grdIns_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        ' Shared helper that applies the read-only grid settings before the layout here is
        ' adjusted.
        InitReadOnlyGrid(grdIns_)   ' Initializes Readonly Ultra Grid
        Me.Controls.Add(grdIns_)
        ' Show The grid Control
        With grdIns_
            ' With AutoFitStyle None, the fixed widths set in the column initializers are kept and
            ' the grid scrolls sideways rather than shrinking columns.
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            .Dock = DockStyle.Fill
            ' WinForms docks controls from the back of the z-order forward, so bringing the
            ' fill-docked grid to the front makes it take only the space left under the top
            ' toolbar.
            .BringToFront()
        End With
    End Sub

#End Region

#Region " Databind "
    Private Sub RefreshInsGrid()
        If moDataProvider_ Is Nothing Then
            ' One-time setup: the provider is looked up from the plugin registry by name, and the
            ' case manager it exposes is kept for every later bind and delete.
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
            InsDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager
        End If

        ' Each type binds to its own collection's data view. A type value outside these five
        ' leaves the binder's previous DataSource in place.
        Select Case Type_
            Case Common.InsuranceType.Health
                InsDataBinder_.DataSource = CaseManager_.InsuranceCertification.InsCoverage.HealthIns.GetDataView()
            Case Common.InsuranceType.Life
                InsDataBinder_.DataSource = CaseManager_.InsuranceCertification.InsCoverage.LifeIns.GetDataView()
            Case Common.InsuranceType.Automobile
                InsDataBinder_.DataSource = CaseManager_.InsuranceCertification.InsCoverage.AutoIns.GetDataView()
            Case Common.InsuranceType.Home
                InsDataBinder_.DataSource = CaseManager_.InsuranceCertification.InsCoverage.HomeIns.GetDataView()
            Case Common.InsuranceType.Misc
                InsDataBinder_.DataSource = CaseManager_.InsuranceCertification.InsCoverage.MiscIns.GetDataView()
        End Select

        ' Setting the grid's DataSource again raises InitializeLayout, which hides and re-adds
        ' columns for the current type.
        grdIns_.DataSource = InsDataBinder_
    End Sub
#End Region

#Region " Grid Event "

    Private Sub grdIns__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdIns_.ClickCellButton
        Dim msg As String
        ' Only the inserted Delete column has a cell button, so other column keys fall through and
        ' nothing happens.
        Select Case e.Cell.Column.Key

            Case ColDelete
                Try
                    msg = "Are you sure you want to delete selected record?"
                    ' Button2 (No) is the default button, so pressing Enter cancels the delete.
                    ' DeleteTransaction acts on the binder's current row, which the grid moves to
                    ' the clicked row.
                    If MessageBox.Show(msg, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        DeleteTransaction()
                    End If
                Catch ex As Exception
                    ' Any error from the delete is shown to the user rather than passed up through
                    ' the grid event.
                    MessageBox.Show(ex.Message, "Invalid", Windows.Forms.MessageBoxButtons.OK)
                End Try
        End Select
    End Sub

    Private Sub grdIns__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdIns_.DoubleClickRow
        Try
            ' A double-click always opens the edit path for the current row. Errors from loading
            ' or the form appear in a message box.
            AddEditRow(MenuEdit)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", Windows.Forms.MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub grdIns__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdIns_.InitializeLayout
        Dim col As UltraGridColumn
        ' Only band 0 is set up, as the bound data view has one level of rows.
        Dim cols As ColumnsCollection = e.Layout.Bands(0).Columns
        ' Hide all the columns
        With cols
            ' Every data column is hidden first, so only the columns a type initializer turns back
            ' on are shown, whatever else the data view holds.
            For Each col In cols
                col.Hidden = True
            Next
            ' Add New Column for Delete Button
            With .Insert(0, ColDelete)
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance().GetImage("imgRemoveSmall")
                .Width = 20
                ' TabStop False keeps keyboard tabbing off the delete buttons.
                .TabStop = False
            End With
            ' The type initializer looks up columns by key, so the data view for each type is
            ' expected to contain the keys it names.
            Select Case Type_
                Case Common.InsuranceType.Health
                    InitializeHealthInsColumns(cols)
                Case Common.InsuranceType.Life
                    InitializeLifeInsColumns(cols)
                Case Common.InsuranceType.Automobile
                    InitializeAutoInsColumns(cols)
                Case Common.InsuranceType.Home
                    InitializeHomeInsColumns(cols)
                Case Common.InsuranceType.Misc
                    InitializeMiscInsColumns(cols)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Each initializer shows four columns at visible positions 1 to 4, after the Delete button at
    ''' 0, with bold headers and fixed pixel widths. For health: 200 + 200 + 168 + 168 = 736 pixels
    ''' plus the 20-pixel button column.
    ''' </summary>
    Private Sub InitializeHealthInsColumns(ByVal cols As Infragistics.Win.UltraWinGrid.ColumnsCollection)
        With cols("InsuredName")
            .Header.Caption = "Name of Insured"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 200
        End With

        With cols("CompanyName")
            .Header.Caption = "Name of Company"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 200
        End With

        With cols("IDNumber")
            .Header.Caption = "ID Number"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 168
        End With

        With cols("GroupNumber")
            .Header.Caption = "Group Number"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 168
        End With
    End Sub

    ''' <summary>
    ''' Life coverage shows company, policy number, beneficiary and face amount, with no insured
    ''' name column.
    ''' </summary>
    Private Sub InitializeLifeInsColumns(ByVal cols As Infragistics.Win.UltraWinGrid.ColumnsCollection)
        With cols("CompanyName")
            .Header.Caption = "Name of Company"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 236
        End With

        With cols("PolicyNumber")
            .Header.Caption = "Policy Number"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 150
        End With

        With cols("Beneficiary")
            .Header.Caption = "Beneficiary"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 200
        End With

        With cols("FaceAmount")
            .Header.Caption = "Face Amount"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 150
        End With
    End Sub

    ''' <summary>
    ''' Auto and home coverage share the first three columns and differ only in the fourth: coverage
    ''' limit here, umbrella coverage for home.
    ''' </summary>
    Private Sub InitializeAutoInsColumns(ByVal cols As Infragistics.Win.UltraWinGrid.ColumnsCollection)
        With cols("CompanyName")
            .Header.Caption = "Name of Company"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 236
        End With

        With cols("PolicyNumber")
            .Header.Caption = "Policy Number"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 200
        End With

        With cols("PolicyExpDate")
            .Header.Caption = "Policy Exp date"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 150
        End With

        With cols("CoverageLimit")
            .Header.Caption = "Coverage Limit"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 150
        End With
    End Sub

    Private Sub InitializeHomeInsColumns(ByVal cols As Infragistics.Win.UltraWinGrid.ColumnsCollection)
        With cols("CompanyName")
            .Header.Caption = "Name of Company"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 236
        End With

        With cols("PolicyNumber")
            .Header.Caption = "Policy Number"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 200
        End With

        With cols("PolicyExpDate")
            .Header.Caption = "Policy Exp date"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 150
        End With

        With cols("UmbrellaCoverage")
            .Header.Caption = "Umbrella Coverage"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 150
        End With
    End Sub

    ''' <summary>
    ''' Misc coverage leads with its type column, which is narrow at 75 pixels, then the insured,
    ''' company and policy columns.
    ''' </summary>
    Private Sub InitializeMiscInsColumns(ByVal cols As Infragistics.Win.UltraWinGrid.ColumnsCollection)
        With cols("TypeOfMiscIns")
            .Header.Caption = "Type of Insurance"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 75
        End With

        With cols("InsuredName")
            .Header.Caption = "Name of Insured"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 245
        End With

        With cols("CompanyName")
            .Header.Caption = "Name of Company"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 245
        End With

        With cols("PolicyNumber")
            .Header.Caption = "Policy Number"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 170
        End With
    End Sub

#End Region

#Region " Grid ToolStrip Event "

    ' Handles ItemClick
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Try
            ' Items are matched by Name, which InitGridToolStrip set to the same constants. Add
            ' and Edit share one path, with the item name picking the mode.
            Select Case e.ClickedItem.Name
                Case MenuAdd, MenuEdit
                    AddEditRow(e.ClickedItem.Name)
                Case MenuRemove
                    ' Same confirmation as the grid's delete button, defaulting to No, and it acts
                    ' on the binder's current row.
                    If MessageBox.Show("Are you sure you want to delete selected  Ins?", ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        DeleteTransaction()
                    End If
            End Select
        Catch ex As Exception
            ' Errors from any toolbar action, including a missing current row or unbound data, end
            ' here as an error message box.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Commit Transaction "
    Private Sub DeleteTransaction()
        ' Reads the record from the binder's current position. The row is a DataRowView over a
        ' DataRow, so Current must be non-null and must come from a DataView.
        Dim row As DataRow = CType(InsDataBinder_.Current, DataRowView).Row
        Dim sKey As String = GetIDColumnName()
        ' The ID column name depends on the type, for example HealthInsID for health. Its value is
        ' cast to Guid, the key that the collection's Delete takes.
        Dim _Id As System.Guid = CType(row.Item(GetIDColumnName()), Guid)

        Select Case Type_
            Case Common.InsuranceType.Health
                CaseManager_.InsuranceCertification.InsCoverage.HealthIns.Delete(_Id)
            Case Common.InsuranceType.Automobile
                CaseManager_.InsuranceCertification.InsCoverage.AutoIns.Delete(_Id)
            Case Common.InsuranceType.Life
                CaseManager_.InsuranceCertification.InsCoverage.LifeIns.Delete(_Id)
            Case Common.InsuranceType.Home
                CaseManager_.InsuranceCertification.InsCoverage.HomeIns.Delete(_Id)
            Case Common.InsuranceType.Misc
                CaseManager_.InsuranceCertification.InsCoverage.MiscIns.Delete(_Id)
        End Select
        ' Rebinds after the delete so the grid reflects the collection's new data view.
        RefreshInsGrid()
    End Sub

    ''' <summary>
    ''' Maps the insurance type to the name of its Guid key column. Any other type value gives an
    ''' empty string.
    ''' </summary>
    Private Function GetIDColumnName() As String
        Dim strKey As String = ""
        Select Case Type_
            Case Common.InsuranceType.Health
                strKey = "HealthInsID"
            Case Common.InsuranceType.Life
                strKey = "LifeInsID"
            Case Common.InsuranceType.Automobile
                strKey = "AutoInsID"
            Case Common.InsuranceType.Home
                strKey = "HomeInsID"
            Case Common.InsuranceType.Misc
                strKey = "MiscInsID"
        End Select

        Return strKey
    End Function

    ''' <summary>
    ''' Sends Add or Edit to the detail-form routine for this control's type. Each routine ignores
    ''' any other key.
    ''' </summary>
    Private Sub AddEditRow(ByVal Key As String)
        Select Case Type_
            Case Common.InsuranceType.Health
                AddEditHealthInsurance(Key)
            Case Common.InsuranceType.Life
                AddEditLifeInsurance(Key)
            Case Common.InsuranceType.Automobile
                AddEditAutoInsurance(Key)
            Case Common.InsuranceType.Home
                AddEditHomeInsurance(Key)
            Case Common.InsuranceType.Misc
                AddEditMiscInsurance(Key)
        End Select
    End Sub

    ''' <summary>
    ''' Add builds an empty misc detail. Edit loads one by the current row's Guid, or builds an
    ''' empty one in edit mode if no row is current. The dialog is modal, and a refresh is done only
    ''' when the form sets CallerNeedRefresh.
    ''' </summary>
    Private Sub AddEditMiscInsurance(ByVal Key As String)
        Dim CurRow As DataRow = Nothing
        Dim CurMiscInsDetail As MisInsurancesDetail = Nothing
        Dim bEdit As Boolean = False
        Select Case Key
            Case MenuAdd
                CurMiscInsDetail = New MisInsurancesDetail
                bEdit = False
            Case MenuEdit
                CurRow = GetCurrentRow()
                bEdit = True
                If CurRow Is Nothing Then
                    CurMiscInsDetail = New MisInsurancesDetail()
                Else
                    CurMiscInsDetail = New MisInsurancesDetail(CType(CurRow.Item("MiscInsID"), Guid))
                End If
            Case Else
                Exit Sub
        End Select
        ' Open the detail form
        Using frm As New frmMiscInsurance(CurMiscInsDetail)
        With frm
            .init(bEdit)
            .ShowDialog()
            If .CallerNeedRefresh Then
                RefreshInsGrid()
                ' After rebinding, the grid moves back to the record by the detail object's ID, so
                ' an edited or newly saved entry stays selected.
                PositionGridRow(GetIDColumnName(), CurMiscInsDetail.MiscInsuranceID)
            End If
        End With
        End Using
    End Sub
    ''' <summary>
    ''' Same add/edit flow as the misc routine, for health coverage, keyed on HealthInsID.
    ''' </summary>
    Private Sub AddEditHealthInsurance(ByVal Key As String)
        Dim CurRow As DataRow = Nothing
        Dim CurHealthInsDetail As HealthInsuranceDetail = Nothing
        Dim bEdit As Boolean = False
        Select Case Key
            Case MenuAdd
                CurHealthInsDetail = New HealthInsuranceDetail
                bEdit = False
            Case MenuEdit
                CurRow = GetCurrentRow()
                bEdit = True
                If CurRow Is Nothing Then
                    CurHealthInsDetail = New HealthInsuranceDetail()
                Else
                    CurHealthInsDetail = New HealthInsuranceDetail(CType(CurRow.Item("HealthInsID"), Guid))
                End If
            Case Else
                Exit Sub
        End Select

        ' Open the detail form
        Dim frm As New frmHealthInsurance(CurHealthInsDetail)
        With frm
            .init(bEdit)
            .ShowDialog()
            If .CallerNeedRefresh Then
                RefreshInsGrid()
                PositionGridRow(GetIDColumnName(), CurHealthInsDetail.HealthInsuranceID)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same add/edit flow, for life coverage, keyed on LifeInsID.
    ''' </summary>
    Private Sub AddEditLifeInsurance(ByVal Key As String)
        Dim CurRow As DataRow = Nothing
        Dim CurLifeInsDetail As LifeInsuranceDetail = Nothing
        Dim bEdit As Boolean = False
        Select Case Key
            Case MenuAdd
                CurLifeInsDetail = New LifeInsuranceDetail
                bEdit = False
            Case MenuEdit
                CurRow = GetCurrentRow()
                bEdit = True
                If CurRow Is Nothing Then
                    CurLifeInsDetail = New LifeInsuranceDetail()
                Else
                    CurLifeInsDetail = New LifeInsuranceDetail(CType(CurRow.Item("LifeInsID"), Guid))
                End If
            Case Else
                Exit Sub
        End Select

        ' Open the detail form
        Dim frm As New frmLifeInsurance(CurLifeInsDetail)
        With frm
            .init(bEdit)
            .ShowDialog()
            If .CallerNeedRefresh Then
                RefreshInsGrid()
                PositionGridRow(GetIDColumnName(), CurLifeInsDetail.LifeInsuranceID)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same add/edit flow, for auto coverage, keyed on AutoInsID.
    ''' </summary>
    Private Sub AddEditAutoInsurance(ByVal Key As String)
        Dim CurRow As DataRow = Nothing
        Dim CurAutoInsDetail As AutoInsuranceDetail = Nothing
        Dim bEdit As Boolean = False
        Select Case Key
            Case MenuAdd
                CurAutoInsDetail = New AutoInsuranceDetail
                bEdit = False
            Case MenuEdit
                CurRow = GetCurrentRow()
                bEdit = True
                If CurRow Is Nothing Then
                    CurAutoInsDetail = New AutoInsuranceDetail()
                Else
                    CurAutoInsDetail = New AutoInsuranceDetail(CType(CurRow.Item("AutoInsID"), Guid))
                End If
            Case Else
                Exit Sub
        End Select

        ' Open the detail form
        Dim frm As New frmAutoInsurance(CurAutoInsDetail)
        With frm
            .init(bEdit)
            .ShowDialog()
            If .CallerNeedRefresh Then
                RefreshInsGrid()
                PositionGridRow(GetIDColumnName(), CurAutoInsDetail.AutoInsuranceID)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same add/edit flow, for home coverage, keyed on HomeInsID.
    ''' </summary>
    Private Sub AddEditHomeInsurance(ByVal Key As String)
        Dim CurRow As DataRow = Nothing
        Dim CurHomeInsDetail As HomeInsuranceDetail = Nothing
        Dim bEdit As Boolean = False
        Select Case Key
            Case MenuAdd
                CurHomeInsDetail = New HomeInsuranceDetail
                bEdit = False
            Case MenuEdit
                CurRow = GetCurrentRow()
                bEdit = True
                If CurRow Is Nothing Then
                    CurHomeInsDetail = New HomeInsuranceDetail()
                Else
                    CurHomeInsDetail = New HomeInsuranceDetail(CType(CurRow.Item("HomeInsID"), Guid))
                End If
            Case Else
                Exit Sub
        End Select

        ' Open the detail form
        Dim frm As New frmHomeInsurance(CurHomeInsDetail)
        With frm
            .init(bEdit)
            .ShowDialog()
            If .CallerNeedRefresh Then
                RefreshInsGrid()
                PositionGridRow(GetIDColumnName(), CurHomeInsDetail.HomeInsuranceID)
            End If
        End With
    End Sub
#End Region

#Region " Grid Utility Method"

    ''' <summary>
    ''' Moves the binder and grid selection to the row whose column matches the value. When nothing
    ''' matches, the position and selection stay as they were.
    ''' </summary>
    Private Sub PositionGridRow(ByVal DataColumnName As String, ByVal SearchVal As Object)
        Dim IDx As Integer = 0
        ' Search the value and return the Array index of the Value
        With InsDataBinder_
            ' Find returns the row's index in the binder's list, or -1 if no row matches.
            IDx = .Find(DataColumnName, SearchVal)

            ' The same index sets the binder position and picks the grid row, so both must list
            ' rows in the same order. For example, Find returning 2 makes Position 2 and selects
            ' the third grid row.
            If IDx > -1 Then
                .Position = IDx
                ' Show Yellow color in the row
                grdIns_.Rows(IDx).Selected = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns Nothing when the binder has no current item, for example on an empty list. The edit
    ''' routines treat that case as a new, blank detail.
    ''' </summary>
    Private Function GetCurrentRow() As DataRow
        If InsDataBinder_.Current IsNot Nothing Then
            Return CType(InsDataBinder_.Current, DataRowView).Row
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Gives the current record's Guid from the type's ID column, or Guid.Empty when no row is
    ''' current.
    ''' </summary>
    Private Function GetCurrentTransID() As Guid
        Dim row As DataRow
        If InsDataBinder_.Current IsNot Nothing Then
            row = CType(InsDataBinder_.Current, DataRowView).Row
            Return CType(row.Item(GetIDColumnName()), Guid)
        Else
            Return Guid.Empty
        End If
    End Function

#End Region

    ''' <summary>
    ''' Raised as each grid row is set up. No per-row formatting is applied here.
    ''' </summary>
    Private Sub grdIns__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdIns_.InitializeRow
    End Sub
End Class
End Namespace
