' Lists a case's prior and pending actions in a read-only grid, with an Add/Edit/Remove toolbar
' and a delete button on each row. Rows come from the case manager's PriorPendingActions data view
' through a BindingSource. The data provider, binding source and case manager are created only on
' the first RefreshControl, so the grid stays empty until that call. Add and edit open
' frmPriorPendingAction modally and, when it reports a change, rebind the grid and reselect the
' record. Delete removes the current record by its PriorPendingActionID and then rebinds. The
' layout handler hides every data column except a chosen few, and the row handler fills an unbound
' County column from the county table.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.GUI.Controls
Imports ElbeZa.CIS.GUI.Forms
Imports ElbeZa.CIS.GUI.dsConst
Imports ElbeZa.Utility

Namespace Controls

Public Class ucPriorPendingActions
    Implements ICISControl

#Region " Collumn Codes "
    ''' <summary>
    ''' The menu names serve as both the toolbar item text and the item Name, which the click
    ''' handler switches on. ColDelete and ColCounty are keys of unbound columns added in the layout
    ''' handler.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuRemove As String = "Remove"
    Private Const ColDelete As String = "Delete"
    Private Const ColCounty As String = "CountyName"
#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitControl()
    End Sub

#End Region

#Region " Public Methods "

    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        RefreshPriorPendingActionsGrid()

    End Sub

#End Region

#Region " Private Methods "


    Private Sub InitControl()

        InitGridToolStrip()
        InitPriorPendingActionsGrid()

    End Sub

    ''' <summary>
    ''' The strip is added to Controls before the grid. The grid's Fill dock plus BringToFront
    ''' leaves the strip at the top and the grid in the remaining space.
    ''' </summary>
    Private Sub InitGridToolStrip()

        ToolStripGrid_ = New ToolStrip
        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        Dim tsItem As ToolStripItem
        tsItem = ToolStripGrid_.Items.Add(MenuAdd, Registrar.Instance.GetImage("imgAdd"))
        tsItem.Name = MenuAdd

        tsItem = ToolStripGrid_.Items.Add(MenuEdit, Registrar.Instance.GetImage("imgEditSmall"))
        tsItem.Name = MenuEdit

        tsItem = ToolStripGrid_.Items.Add(MenuRemove, Registrar.Instance.GetImage("imgDeleteSmall"))
        tsItem.Name = MenuRemove

        Me.Controls.Add(ToolStripGrid_)

    End Sub

    Private WithEvents ToolStripGrid_ As ToolStrip
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Try
            Select Case e.ClickedItem.Name
                Case MenuAdd, MenuEdit
                    AddEditRow(e.ClickedItem.Name)
                Case MenuRemove
                    ' Button2 makes No the default answer. Any error, such as having no current
                    ' row, is shown in a message box instead of propagating.
                    If MessageBox.Show("Are you sure you want to delete selected record?", ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        Dim sd As Guid = CType(PriorPendingActionsDataBinder_.Current, DataRowView).Row("PriorPendingActionID")
                        Me.DeleteTransaction()
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Acts on the binding source's current row, so the record deleted is whichever row the grid
    ''' last made current. The business object performs the delete, and the grid is then rebound.
    ''' </summary>
    Private Sub DeleteTransaction()

        Dim oRow As DataRow = CType(Me.PriorPendingActionsDataBinder_.Current, DataRowView).Row
        Dim oId As System.Guid = oRow("PriorPendingActionID")

        CaseManager_.PriorPendingActionsSummary.PriorPendingActions.Delete(oId)

        RefreshPriorPendingActionsGrid()

    End Sub

    ''' <summary>
    ''' Key must be MenuAdd or MenuEdit; any other value returns without opening the form.
    ''' </summary>
    Private Sub AddEditRow(ByVal Key As String)
        Dim row As DataRow = Nothing
        Dim detail As PriorPendingActionDetail = Nothing
        Dim Edit As Boolean = False
        Select Case Key
            Case MenuAdd
                detail = New ElbeZa.CIS.BO.PriorPendingActionDetail
                Edit = False
            Case MenuEdit
                row = GetCurrentRow()
                Edit = True
                ' Edit with no current row still opens the form in edit mode, but on a new empty
                ' detail.
                If row Is Nothing Then
                    detail = New ElbeZa.CIS.BO.PriorPendingActionDetail
                Else
                    detail = New CIS.BO.PriorPendingActionDetail(CType(row("PriorPendingActionID"), Guid))
                End If
            Case Else
                Exit Sub
        End Select

        Dim form As New frmPriorPendingAction(detail)
        form.init(Edit)
        With form
            .ShowDialog()
            ' The form sets CallerNeedRefresh. Only then is the grid rebound and the record made
            ' current again by detail.PriorPendingActionID, provided that ID is in the new view.
            If .CallerNeedRefresh Then
                RefreshPriorPendingActionsGrid()
                PositionGridRow("PriorPendingActionID", detail.PriorPendingActionID)
            End If
        End With

    End Sub

    Private Sub PositionGridRow(ByVal DataColumnName As String, ByVal SearchVal As Object)

        Dim nRow As Int32 = 0
        With Me.PriorPendingActionsDataBinder_
            ' Find returns -1 when nothing matches, and the position is then left as is. Otherwise
            ' the same index sets both the binding source position and the selected grid row.
            nRow = .Find(DataColumnName, SearchVal)
            If nRow > -1 Then
                .Position = nRow
                Me.grdPriorPendingActions_.Rows(nRow).Selected = True
            End If
        End With

    End Sub
    ''' <summary>
    ''' Returns Nothing when the binding source has no current item, for example on an empty list.
    ''' </summary>
    Private Function GetCurrentRow() As DataRow
        If Me.PriorPendingActionsDataBinder_.Current Is Nothing Then
            Return Nothing
        Else
            Return CType(Me.PriorPendingActionsDataBinder_.Current, DataRowView).Row
        End If
    End Function
    Private Function GetCurrentPriorActionID() As System.Guid
        If Me.PriorPendingActionsDataBinder_.Current Is Nothing Then
            Return Guid.Empty
        Else
            Dim Row As DataRow = CType(Me.PriorPendingActionsDataBinder_.Current, DataRowView).Row
            Return Row("PriorPendingActionID")
        End If
    End Function


    Private Sub InitPriorPendingActionsGrid()

        ' Any earlier grid is removed before a new one is created, so repeated calls do not stack
        ' grids.
        If Me.Controls.Contains(Me.grdPriorPendingActions_) Then
            Me.Controls.Remove(Me.grdPriorPendingActions_)
        End If

        Me.grdPriorPendingActions_ = New Infragistics.Win.UltraWinGrid.UltraGrid()
        modMain.InitReadOnlyGrid(grdPriorPendingActions_)
        Me.Controls.Add(Me.grdPriorPendingActions_)

        With Me.grdPriorPendingActions_
            ' ResizeAllColumns scales the widths set in InitializeLayout (20, 200, 150, 60 and
            ' 226) to fill the grid's width.
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub
    Private Sub RefreshPriorPendingActionsGrid()

        ' Runs on the first call only: it gets the provider, creates the binding source and caches
        ' the case manager. Later calls reuse that cached case manager and only reassign the data
        ' source.
        If (moDataProvider_ Is Nothing) Then
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), Data.IDataProvider)
            PriorPendingActionsDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager
        End If

        PriorPendingActionsBO_ = CaseManager_.PriorPendingActionsSummary.PriorPendingActions

        PriorPendingActionsDataBinder_.DataSource = CaseManager_.PriorPendingActionsSummary.PriorPendingActions.GetDataView

        ' Binding the grid makes its InitializeLayout and InitializeRow handlers run.
        grdPriorPendingActions_.DataSource = PriorPendingActionsDataBinder_

    End Sub
 
    Private WithEvents grdPriorPendingActions_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private Sub grdPriorPendingActions__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdPriorPendingActions_.ClickCellButton
        Dim sMessage As String
        ' Only the unbound Delete button column reacts; other cell clicks fall through.
        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    sMessage = "Are you sure you want to delete selected record?"
                    If MessageBox.Show(sMessage, ColDelete, _
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                       MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        Me.DeleteTransaction()
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
        End Select
    End Sub

    Private Sub grdPriorPendingActions__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdPriorPendingActions_.DoubleClickRow
        Try
            Me.AddEditRow(ucPriorPendingActions.MenuEdit)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub


    Private Sub grdPriorPendingActions__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdPriorPendingActions_.InitializeLayout

        Dim oBand As Infragistics.Win.UltraWinGrid.UltraGridBand = e.Layout.Bands(0)
        Dim oColumns As Infragistics.Win.UltraWinGrid.ColumnsCollection = oBand.Columns
        Dim oEnumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator = oColumns.GetEnumerator

        ' All bound columns are hidden first, so only the columns re-shown below appear, in
        ' VisiblePosition order: delete button, Docket Number, County, State, Disposition.
        While oEnumerator.MoveNext
            oEnumerator.Current.Hidden = True
        End While

        With oColumns.Insert(0, ucPriorPendingActions.ColDelete)
            .Header.Caption = " "
            .Header.VisiblePosition = 0
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgRemoveSmall")
            .Width = 20
            .TabStop = False
        End With

        ' These keys must match the data view's column names exactly.
        With oColumns("docketNumber")
            .Header.Caption = "Docket Number"
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 200
        End With

        ' Like the Delete column, this is inserted at index 0, but VisiblePosition rather than
        ' collection index places it third on screen. It has no source field; InitializeRow fills
        ' it.
        With oColumns.Insert(0, ucPriorPendingActions.ColCounty)
            .Header.Caption = "County"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 150
        End With

        With oColumns("State")
            .Header.Caption = "State"
            .Header.VisiblePosition = 3
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 60
        End With

        With oColumns("disposition")
            .Header.Caption = "Disposition"
            .Header.VisiblePosition = 4
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 226
        End With

    End Sub

    Private Sub grdPriorPendingActions__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdPriorPendingActions_.InitializeRow
        Dim oBand As Infragistics.Win.UltraWinGrid.UltraGridBand = Me.grdPriorPendingActions_.DisplayLayout.Bands(0)
        ' Only rows of the top band are handled. A DBNull county code leaves the County cell
        ' empty; any other code goes through CInt and the lookup.
        If e.Row.Band Is oBand Then
            If Not e.Row.Cells("county").Value Is System.DBNull.Value Then
                e.Row.Cells(ucPriorPendingActions.ColCounty).Value = GetCountyDescription(CInt(e.Row.Cells("county").Value))
            End If
        End If
    End Sub

    'converts the county code to county value using the county code table from the db.
    Private Function GetCountyDescription(ByVal value As System.Int32) As String
        ' Fetches the whole county list on every call, which means once per grid row, and scans it
        ' in order. For example, value 5 returns the description of the first row whose CountyID
        ' is 5, and an unknown code returns an empty string.
        Dim sRet As String = ""
        Dim table As DataTable = moDataProvider_.GetCountyList
        For Each row As DataRow In table.Rows
            ' Option Strict Off lets this compare the untyped field with the integer through late
            ' binding.
            If row("CountyID") = value Then
                sRet = CStr(row("description"))
                Exit For
            End If
        Next
        Return sRet
    End Function

#End Region

#Region " Private Members "

    Private moDataProvider_ As Data.IDataProvider
    Private CaseManager_ As CaseManager
    Private WithEvents PriorPendingActionsBO_ As PriorPendingActions
    Private WithEvents PriorPendingActionsDataBinder_ As BindingSource

#End Region
End Class

End Namespace
