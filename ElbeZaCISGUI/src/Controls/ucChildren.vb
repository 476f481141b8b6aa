' Shows the children of one ChildParty in a read-only UltraGrid under a ToolStrip of Add, Edit and
' Remove, plus a button column that deletes a row. The constructor only builds the strip and the
' grid. The data provider, case manager and BindingSource are created on the first RefreshControl,
' so binding, editing, deleting and the description lookup all need that call first. Each refresh
' rebinds the grid to a fresh DataView of the party's children through one shared BindingSource,
' and its Current row decides which child Edit and both delete paths act on. Adding and editing go
' through a modal frmAddEditChild, after which the grid is refreshed and a row is reselected.
Imports ElbeZa.Plugin.Registrar

Imports System
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.BO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CIS.Data

Namespace Controls
Public Class ucChildren
    Implements ICISControl


    '-------------------------------------------------------------------------------
    ' constant declaration
    '-------------------------------------------------------------------------------
    Const MenuAdd As String = "Add"
    ''' <summary>
    ''' The menu names serve both as the item text and as the keys that ItemClicked and AddEditRow
    ''' switch on.
    ''' </summary>
    Const MenuEdit As String = "Edit"
    Const MenuRemove As String = "Remove"

    ''' <summary>
    ''' ColDelete is the key of the inserted button column and also the caption of both delete
    ''' confirmation boxes.
    ''' </summary>
    Const ColDelete As String = "Delete"
    Const ColResideWithDesc As String = "ResideWithDesc"

    '-------------------------------------------------------------------------------
    ' the variables
    '-------------------------------------------------------------------------------
    Dim moDataProvider_ As IDataProvider
    ''' <summary>
    ''' CaseManager_, moDataProvider_ and ChildrenDataBinder_ stay Nothing until the first
    ''' RefreshChildrenGrid runs.
    ''' </summary>
    Private CaseManager_ As CaseManager
    Dim Party_ As ChildParty
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdChildren_ As UltraGrid
    ''' <summary>
    ''' Reassigned on every refresh, so the WithEvents handler follows whatever Children object
    ''' PartA holds at that time.
    ''' </summary>
    Private WithEvents ChildrenBO_ As CaseChildren
    Private WithEvents ChildrenDataBinder_ As BindingSource

    ''' <summary>
    ''' Keeps the party for every later data call and dialog; no data is loaded here.
    ''' </summary>
    Public Sub New(ByVal Party As ChildParty)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Party_ = Party
        InitControl()
    End Sub
   
    ''' <summary>
    ''' Loads or reloads the grid; the first call also looks up the data provider.
    ''' </summary>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        RefreshChildrenGrid()
    End Sub

    '-------------------------------------------------------------------------------
    ' initialize the control
    '-------------------------------------------------------------------------------
    Private Sub InitControl()
        InitGridToolStrip()
        InitChildrenGrid()
    End Sub

    Private Sub InitGridToolStrip()
        Dim I As ToolStripItem

        ToolStripGrid_ = New ToolStrip
        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        ' populate context menu
        I = ToolStripGrid_.Items.Add(MenuAdd, Registrar.Instance().GetImage("imgAdd"))
        ' Name is set to the constant so ItemClicked can dispatch on Name.
        I.Name = MenuAdd

        I = ToolStripGrid_.Items.Add(MenuEdit, Registrar.Instance().GetImage("imgEditSmall"))
        I.Name = MenuEdit

        I = ToolStripGrid_.Items.Add(MenuRemove, Registrar.Instance().GetImage("imgDeleteSmall"))
        I.Name = MenuRemove
        ' Mono leaves an item that comes back from the overflow (Remove, at the control's first
        ' width) drawn where the overflow had it, over Add; kept off the overflow it is placed anew.
        I.Overflow = ToolStripItemOverflow.Never

        'add toolstrip to the controls collection
        MyBase.Controls.Add(ToolStripGrid_)

    End Sub

    Private Sub InitChildrenGrid()
        ' Removing any earlier grid keeps repeated calls from stacking a second grid on the
        ' control.
        If MyBase.Controls.Contains(grdChildren_) Then
            MyBase.Controls.Remove(grdChildren_)
        End If

        grdChildren_ = New UltraGrid
        InitReadOnlyGrid(grdChildren_)

        MyBase.Controls.Add(grdChildren_)

        With grdChildren_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True


            .Dock = DockStyle.Fill
            ' BringToFront puts the Fill-docked grid first in z-order, so it is docked last and
            ' fills only the space left below the Top-docked strip.
            .BringToFront()
        End With

    End Sub
    
    Private Sub RefreshChildrenGrid()
        ' The provider, binder and case manager are created once; later refreshes reuse them.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider")
            ChildrenDataBinder_ = New BindingSource

            CaseManager_ = moDataProvider_.CaseManager
        End If

        ChildrenBO_ = CaseManager_.PartA.Children
        ' The view is fetched again on every refresh, so the grid reflects adds and deletes made
        ' since the last bind. The binder takes the view's filter: Mono's BindingSource puts its
        ' own Filter on the view it is given.
        Dim ChildrenView As DataView = CaseManager_.PartA.Children.GetDataView(Party_)
        ' The filter is set before the DataSource.
        ChildrenDataBinder_.Filter = ChildrenView.RowFilter
        ChildrenDataBinder_.DataSource = ChildrenView
        grdChildren_.DataSource = ChildrenDataBinder_
    End Sub

    '-------------------------------------------------------------------------------
    ' grid event handling
    '-------------------------------------------------------------------------------
    Private Sub grdChildren__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdChildren_.ClickCellButton

        Dim Message As String
        Dim Row As DataRow
        Dim ChildID As Guid

        ' Only the inserted Delete button column reacts; clicks in any other button column fall
        ' through.
        Select Case e.Cell.Column.Key
            Case ColDelete

                Try
                    Message = "Are you sure you want to delete selected child?"

                    ' Button2 makes No the default button, so pressing Enter does not delete.
                    If MessageBox.Show(Message, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                                      MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        ' The child comes from the binder's current row, not from e.Cell, so this
                        ' relies on the grid's active row and the binder's position agreeing.
                        Row = CType(ChildrenDataBinder_.Current, DataRowView).Row
                        ChildID = CType(Row("ChildID"), Guid)
                        CaseManager_.PartA.Children.Delete(ChildID)
                        RefreshChildrenGrid()
                    End If
                Catch ex As Exception
                    ' Any failure, including having no current row, is shown in a message box
                    ' instead of propagating.
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try


        End Select
    End Sub

    Private Sub grdChildren__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdChildren_.DoubleClickRow
        Try
            ' Opens the edit dialog for the binder's current row.
            AddEditRow(MenuEdit)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub grdChildren__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdChildren_.InitializeLayout
        ' Band 0 is the only band configured.
        With e.Layout.Bands(0)
            Dim I As UltraGridColumn

            ' hide all columns
            For Each I In .Columns
                ' Every bound column starts hidden, so only the columns shown again below appear,
                ' whatever else the view carries.
                I.Hidden = True
            Next

            ' Delete is an unbound column inserted at index 0. Its buttons raise ClickCellButton,
            ' and TabStop False keeps keyboard tabbing off it.
            With .Columns.Insert(0, ColDelete)
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance().GetImage("imgRemoveSmall")
                .Width = 20
                .TabStop = False
            End With

            'first name column
            With .Columns("FName")
                .Header.Caption = "First Name"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 200
            End With

            'middle initials column
            With .Columns("MidInitials")
                .Header.Caption = "MI"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 46
            End With

            'last name column
            With .Columns("LName")
                .Header.Caption = "Last Name"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 200

            End With

            'date of birth column
            With .Columns("DOB")
                .Header.Caption = "Date of Birth"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                ' Date style with the date mask shows both literals and prompts while editing, and
                ' copies literals only.
                .Style = ColumnStyle.Date
                .MaskInput = "{date}"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .Width = 90
            End With

            'relationship column
            With .Columns("ResideWith")
                .Header.Caption = "Child Resides With "
                .Header.VisiblePosition = 5
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 200

            End With

        End With
    End Sub

    '-------------------------------------------------------------------------------
    ' ToolStrip event handling
    '-------------------------------------------------------------------------------
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Try
            ' Dispatch is on the item's Name, which InitGridToolStrip set to these constants.
            Select Case e.ClickedItem.Name
                Case MenuAdd, MenuEdit
                    AddEditRow(e.ClickedItem.Name)
                Case MenuRemove
                    Dim Message As String
                    Dim Row As DataRow
                    Dim ChildID As Guid

                    Message = "Are you sure you want to delete selected child?"
                    If MessageBox.Show(Message, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                                    MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        Row = CType(ChildrenDataBinder_.Current, DataRowView).Row
                        ChildID = CType(Row("ChildID"), Guid)
                        ' DeleteTransaction reads the current row again, deletes that child and
                        ' refreshes the grid.
                        DeleteTransaction()
                    End If

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    ' small tasks for manipulating data and rows
    '-------------------------------------------------------------------------------
    Private Sub DeleteTransaction()
        Dim Row As DataRow
        Dim ChildID As Guid

        ' With no current row, the cast yields Nothing and .Row throws, which the caller's Try
        ' reports.
        Row = CType(ChildrenDataBinder_.Current, DataRowView).Row
        ChildID = CType(Row("ChildID"), Guid)
        CaseManager_.PartA.Children.Delete(ChildID)

        ' Refreshing rebinds to a fresh view, so the deleted child disappears from the grid.
        RefreshChildrenGrid()
    End Sub

    Private Sub AddEditRow(ByVal Key As String)
        Dim frmAddEdit As frmAddEditChild
        Dim ChildID As Guid = Guid.Empty
        Dim row As DataRow

        ' Add keeps ChildID as Guid.Empty for init; Edit uses the current row's ChildID; any other
        ' key returns without opening a dialog.
        Select Case Key
            Case MenuAdd
            Case MenuEdit
                ' GetCurrentRow returns Nothing when no row is current, and indexing that row then
                ' throws to the caller's Try.
                row = GetCurrentRow()
                ChildID = CType(row("ChildID"), Guid)
            Case Else
                Exit Sub
        End Select

        frmAddEdit = New frmAddEditChild(Party_)

        With frmAddEdit
            .init(ChildID)
            ' ShowDialog blocks until the form closes, so CallerNeedRefresh is read only after the
            ' user is done.
            .ShowDialog()

            If .CallerNeedRefresh Then
                RefreshChildrenGrid()
                ' After an add, ChildID is still Guid.Empty, so unless some row holds that ID the
                ' first row is selected; after an edit, the edited child is reselected.
                PositionGridRow("ChildID", ChildID)
            End If

        End With ' frmAddEdit
    End Sub

    Private Sub PositionGridRow(ByVal DataColumnName As String, ByVal SearchVal As Object)
        Dim position As Integer = 0

        With ChildrenDataBinder_
            ' Find returns the binder index of the first match, or -1. For example, with three
            ' rows and a match at index 2, Position becomes 2 and grid row 2 is selected; with no
            ' match, row 0 is selected; with an empty list, nothing changes.
            position = .Find(DataColumnName, SearchVal)

            If position > -1 Then
                .Position = position
                ' The binder index is used as the grid row index, so this assumes the grid lists
                ' rows in the binder's order.
                grdChildren_.Rows(position).Selected = True
            ElseIf .Count > 0 Then
                .Position = 0
                grdChildren_.Rows(0).Selected = True
            End If

        End With
    End Sub

   
    Private Function GetCurrentRow() As DataRow
        ' Returns Nothing instead of throwing when the binder has no current item.
        If ChildrenDataBinder_.Current IsNot Nothing Then
            Return CType(ChildrenDataBinder_.Current, DataRowView).Row
        End If

        Return Nothing
    End Function

    Private Function GetCurrentChildID() As Guid
        Dim row As DataRow
        ' Returns Guid.Empty when nothing is current, the same value AddEditRow uses for a new
        ' child.
        If ChildrenDataBinder_.Current IsNot Nothing Then
            row = CType(ChildrenDataBinder_.Current, DataRowView).Row
            Return CType(row("ChildID"), Guid)
        End If

        Return System.Guid.Empty
    End Function

    Private Sub grdChildren__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdChildren_.InitializeRow

    End Sub

    ''' <summary>
    ''' Scans the provider's list for the party and returns the first matching description, or an
    ''' empty string if no row matches. It needs moDataProvider_, so it works only after a refresh.
    ''' </summary>
    Private Function GetResideWithDescription(ByVal value As Integer) As String
        Dim ChildResidesWith As DataTable
        Dim row As DataRow
        Dim desc As String = ""

        ChildResidesWith = moDataProvider_.GetChildResidesWithList(Party_)
        For Each row In ChildResidesWith.Rows
            ' The comparison and the assignment below are late-bound, so the cell values are
            ' converted at run time.
            If row("ChildResidesWithID") = value Then
                desc = row("description")
                Exit For
            End If
        Next ' For Each row
        Return desc
    End Function

    Private Sub ChildrenBO__ChildrenCountChanged() Handles ChildrenBO_.ChildrenCountChanged
        ' Shows a message box every time the Children object raises ChildrenCountChanged.
        MessageBox.Show("Num Of Children Changed")
    End Sub
End Class
End Namespace
