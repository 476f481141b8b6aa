' Shows a fixed checklist of itemization lines in a grid and prints the ones the user picks. The
' constructor builds and styles the grid. On Load, Refreshgrid builds the item table once and
' binds it through the BindingSource. The layout event then hides every column except the checkbox
' and the description. The Select All and Unselect buttons rewrite the checkbox column in that
' same table. Print passes the table, the parent purchase and the licence status to a print
' control shown in a modal frame.
Option Explicit On

Imports ElbeZa.Registrar
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frmPrintItems

    Private Const colSelect As String = "Select"
    Private Const colLineID As String = "LineID"
    ''' <summary>
    ''' Purchase the printout is for; it is only handed on to the print control.
    ''' </summary>
    Private ParentBO_ As Purchase
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Stays Nothing until the first Refreshgrid, then holds the one table whose Select values the
    ''' user edits and Print reads.
    ''' </summary>
    Private MiscItemsDT_ As DataTable = Nothing
    Private WithEvents grdItems_ As UltraGrid
    Private WithEvents ItemsDataBinder_ As BindingSource
    ''' <summary>
    ''' Licence status from the caller, passed unchanged to the print control.
    ''' </summary>
    Private licStatus_ As HUDKey.clsMain.HUDModStatus

    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase, ByVal licStatus As HUDKey.clsMain.HUDModStatus)
        Me.InitializeComponent()

        Me.ParentBO_ = Parent
        Me.licStatus_ = licStatus

        ' The binder has to exist before Load, because Refreshgrid sets its DataSource without
        ' checking for Nothing.
        Me.ItemsDataBinder_ = New BindingSource

        InitItemsGrid()

    End Sub

    ' form Methods

    Private Sub frmSetOffs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Refreshgrid()

    End Sub

    ''' <summary>
    ''' Any earlier grid is taken out of the panel first, so a second call leaves only one grid
    ''' control. The overrides are applied before the grid is added, and BringToFront keeps the
    ''' docked grid above the panel's other controls.
    ''' </summary>
    Private Sub InitItemsGrid()
        If Me.pnlMain_.Controls.Contains(grdItems_) Then
            Me.pnlMain_.Controls.Remove(grdItems_)
        End If

        Me.grdItems_ = New UltraGrid
        InitGrid()
        Me.pnlMain_.Controls.Add(Me.grdItems_)
        With Me.grdItems_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            .DisplayLayout.Bands(0).UseRowLayout = True
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Adding and deleting rows are both turned off, so the grid always shows exactly the rows
    ''' built in GetMiscItemsList.
    ''' </summary>
    Private Sub InitGrid()
        With Me.grdItems_.DisplayLayout
            With .Override
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .AllowDelete = DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .HeaderClickAction = HeaderClickAction.SortMulti
                .CellPadding = 0
                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = DefaultableBoolean.False
                .RowAlternateAppearance.BackColor = Drawing.Color.LightBlue
                .RowSizing = RowSizing.AutoFixed
            End With
            .TabNavigation = TabNavigation.NextControlOnLastCell
            .Appearance.BackColor = Color.White
        End With
    End Sub

    ''' <summary>
    ''' Both the provider and the table are created only on the first call. Later calls reuse the
    ''' same table, so ticked boxes survive a refresh.
    ''' </summary>
    Private Sub Refreshgrid()
        If Me.moDataProvider_ Is Nothing Then
            Me.moDataProvider_ = CType(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), ElbeZa.HUD.Data.IDataProvider)
        End If

        If MiscItemsDT_ Is Nothing Then
            MiscItemsDT_ = Me.GetMiscItemsList()
        End If

        Me.ItemsDataBinder_.DataSource = MiscItemsDT_
        ' Clearing DataSource before setting it again makes the grid drop its old binding and
        ' rebind. This lets values written straight into the table, as SelectUnselectAll does,
        ' show up in the grid.
        Me.grdItems_.DataSource = Nothing
        Me.grdItems_.DataSource = Me.ItemsDataBinder_
    End Sub

    ''' <summary>
    ''' Builds nine rows in a fixed order, each starting unticked. LineID is the number as text; for
    ''' example LineNumber 1100 is stored as "1100". The third row's ID, 1100, is not the number in
    ''' its description.
    ''' </summary>
    Private Function GetMiscItemsList() As DataTable
        Dim DT As New DataTable
        Dim DR As DataRow
        Dim LineNumber As Integer

        With DT
            .Columns.Add(colSelect, Type.GetType("System.Boolean"))
            .Columns.Add(colLineID, Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        DR = DT.NewRow
        DR.Item(colSelect) = False
        LineNumber = 801
        DR.Item(colLineID) = LineNumber.ToString
        DR.Item("Description") = "801: Lender’s Origination Charge Itemization"
        DT.Rows.Add(DR)

        DR = DT.NewRow
        DR.Item(colSelect) = False
        LineNumber = 802
        DR.Item(colLineID) = LineNumber.ToString
        DR.Item("Description") = "802: Itemization of Loan Related Credit or Points"
        DT.Rows.Add(DR)

        DR = DT.NewRow
        DR.Item(colSelect) = False
        LineNumber = 1100
        DR.Item(colLineID) = LineNumber.ToString
        DR.Item("Description") = "Misc Title Charges (Amount between Line 1101 and 1102)"
        DT.Rows.Add(DR)

        DR = DT.NewRow
        DR.Item(colSelect) = False
        LineNumber = 1102
        DR.Item(colLineID) = LineNumber.ToString
        DR.Item("Description") = "1102: Settlement or Closing Fee Itemization"
        DT.Rows.Add(DR)

        DR = DT.NewRow
        DR.Item(colSelect) = False
        LineNumber = 1103
        DR.Item(colLineID) = LineNumber.ToString
        DR.Item("Description") = "1103: Owner’s Title Insurance Itemization"
        DT.Rows.Add(DR)

        DR = DT.NewRow
        DR.Item(colSelect) = False
        LineNumber = 1104
        DR.Item(colLineID) = LineNumber.ToString
        DR.Item("Description") = "1104: Lender’s Title Insurance Itemization"
        DT.Rows.Add(DR)

        DR = DT.NewRow
        DR.Item(colSelect) = False
        LineNumber = 1107
        DR.Item(colLineID) = LineNumber.ToString
        DR.Item("Description") = "1107: Agent’s Portion of Title Insurance Itemization"
        DT.Rows.Add(DR)

        DR = DT.NewRow
        DR.Item(colSelect) = False
        LineNumber = 1108
        DR.Item(colLineID) = LineNumber.ToString
        DR.Item("Description") = "1108: Underwriter’s Portion of Title Insurance Itemization"
        DT.Rows.Add(DR)

        DR = DT.NewRow
        DR.Item(colSelect) = False
        LineNumber = 1109
        DR.Item(colLineID) = LineNumber.ToString
        DR.Item("Description") = "1109 Itemization"
        DT.Rows.Add(DR)

        ' Marks every row Unchanged, so only the user's checkbox edits count as row changes
        ' afterwards.
        DT.AcceptChanges()
        Return DT

    End Function

    ''' <summary>
    ''' Needs MiscItemsDT_ to be filled already, which Refreshgrid does on Load. The loop writes
    ''' every row, even rows that already hold the value.
    ''' </summary>
    Private Sub SelectUnselectAll(ByVal ShowSelected As Boolean)
        Dim DR As DataRow
        For Each DR In MiscItemsDT_.Rows
            DR.Item(colSelect) = ShowSelected
        Next
        Me.Refreshgrid()
    End Sub

#Region " Grid Events "

    ''' <summary>
    ''' All columns are hidden first, so any column added to the table later stays hidden unless it
    ''' is listed here. LineID stays hidden but remains in the table for printing.
    ''' </summary>
    Private Sub grdItems__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems_.InitializeLayout
        Dim loCol As UltraGridColumn
        With e.Layout.Bands(0)
            With .Columns
                Dim loColEnum As ColumnEnumerator = .GetEnumerator
                While loColEnum.MoveNext
                    loCol = loColEnum.Current
                    loCol.Hidden = True
                End While

                With .Item(colSelect)
                    .Header.Caption = colSelect
                    .Style = ColumnStyle.CheckBox
                    .Header.VisiblePosition = 0
                    .Hidden = False
                    .Width = 40
                End With

                With .Item("Description")
                    .Header.Caption = "Description"
                    .Header.VisiblePosition = 1
                    .Width = 180
                    .Hidden = False
                    ' With Disabled activation the description cannot be edited, and a click
                    ' selects the whole row instead.
                    .CellActivation = Activation.Disabled
                    .CellClickAction = CellClickAction.RowSelect
                End With

            End With
        End With
    End Sub


#End Region


#Region " Button Clicks "

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try
            ' The catch turns a failure while closing into an error box instead of an unhandled
            ' exception.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The whole table goes to the print control, including unticked rows and the hidden
            ' LineID column.
            Dim loPrintUserControl As ElbeZa.HUD.Print.IucTxControl = New ElbeZa.HUD.Print.ucCombMiscItems(ParentBO_, MiscItemsDT_, licStatus_)
            Using loPrintFrame As New ElbeZa.HUD.Print.frmTemplateTextControl(loPrintUserControl)
                loPrintFrame.ShowDialog()
            End Using
        Catch ex As Exception
            ' The cursor is reset before the message box so the box is not shown with a wait
            ' cursor. The Finally block resets it again on both paths.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Try

            ' True ticks every row. The rebinding inside SelectUnselectAll then shows the change.
            SelectUnselectAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnUnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnselect.Click
        Try
            ' False clears every checkbox by the same path as Select All.
            SelectUnselectAll(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
End Class
