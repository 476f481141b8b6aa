' Edits a merge dropdown field of a TX Text Control document: its display text and its list of
' options, one of which is the default. The constructor reads the option list and the default from
' the field's first parameter into an in-memory DataTable, and the Load handler shows the text and
' binds that table to the grid. Adds, deletes and edits made after Load set a changed flag. OK
' writes the text and the rebuilt list back into the field and raises OnUpdate only when that flag
' is set, and Cancel closes without writing anything.
Option Strict Off
Option Infer Off
Option Explicit On


Imports TXTextControl
Imports ElbeZa.TxTextField

Imports System.Windows.Forms

Imports Infragistics.Win.UltraWinGrid

Public Class frmMergeDropdownProperties

    Public Sub New(ByVal AppFld As TXTextControl.ApplicationField)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        AppFld_ = AppFld

        ' The toolstrip and grid are built before the table exists; the grid is bound to the table
        ' later, in the Load handler.
        InitControl()
        InitDT()
        LoadData()
    End Sub

    ''' <summary>
    ''' Raised after SaveChanges has written the new text and parameters into the field, so
    ''' listeners can refresh the document.
    ''' </summary>
    Public Event OnUpdate()

    ''' <summary>
    ''' Member order must match the column order created in InitDT, because AddDataRow and LoadData
    ''' also set cells by index 0, 1 and 2.
    ''' </summary>
    Private Enum ListColName
        ListID
        Description
        DefaultFlag
    End Enum

    Private Const MenuAdd As String = "Add"
    Private Const ColDelete As String = "Delete"

    Private WithEvents ToolStripGrid_ As ToolStrip

    Private WithEvents grdList_ As UltraGrid
    Private WithEvents ListDT_ As DataTable = Nothing
    Private WithEvents ListDataBinder_ As BindingSource

    Private AppFld_ As ApplicationField = Nothing

    ''' <summary>
    ''' Set by the change handlers only after mbLoaded_ is true, so rows and text filled in during
    ''' construction and Load do not count as edits.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False
    Private mbLoaded_ As Boolean = False

    Private Sub frmMergeDropdownProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MapScreenControls()

        mbDataChanged_ = False

        mbLoaded_ = True
    End Sub

    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal value As Boolean)
            mbDataChanged_ = value
        End Set
    End Property

    ''' <summary>
    ''' True when the first parameter begins with a double quote followed by es|.
    ''' </summary>
    Private ReadOnly Property IsSystemField() As Boolean
        Get
            Dim TempStr As String = AppFld_.Parameters(0)
            Return TempStr.StartsWith("""es|")
        End Get
    End Property

#Region "Datatable"

    Private Sub InitDT()
        Dim PrimeKeyCol(0) As DataColumn
        ListDT_ = New DataTable("ListDT")
        With ListDT_.Columns
            ' ListID is a fresh Guid per row and serves only as the key that lets
            ' SetDefaultToFalse tell rows apart, since descriptions may repeat or be blank.
            PrimeKeyCol(0) = .Add(ListColName.ListID.ToString, System.Type.GetType("System.Guid"))
            .Add(ListColName.Description.ToString, System.Type.GetType("System.String"))
            .Add(ListColName.DefaultFlag.ToString, System.Type.GetType("System.Boolean"))
        End With
        ListDT_.PrimaryKey = PrimeKeyCol
    End Sub

    Private Sub LoadData()
        Dim TempStr As String = ""
        Dim TempDefaultRec As Boolean
        Dim OptionList As String
        Dim DefaultVal As String
        Dim DefaultRecFound As Boolean

        TempDefaultRec = False

        With AppFld_
            'option list
            OptionList = TxCommon.GetMergeFieldValue(.Parameters(0), "l:")

            'default option
            DefaultVal = TxCommon.GetMergeFieldValue(.Parameters(0), "v:")
        End With

        DefaultRecFound = False
        If OptionList.Trim.Length > 0 Then
            Dim Strs() As String = OptionList.Split("~"c)
            For i As Integer = 0 To Strs.Length - 1
                TempStr = Strs(i)
                TempDefaultRec = False
                ' Only the first row whose text equals the default is flagged, so duplicates still
                ' give one default; for example, l: Yes~No~No with v: No flags the second row
                ' only.
                If Not DefaultRecFound Then
                    If TempStr = DefaultVal Then
                        TempDefaultRec = True
                        DefaultRecFound = True
                    End If
                End If

                AddDataRow(TempStr, TempDefaultRec)
            Next
        End If

        ' A field with no options still opens with two blank rows to type into.
        If ListDT_.Rows.Count = 0 Then
            'Add default list
            AddDataRow("", False)
            AddDataRow("", False)
        End If

        ' When no option matches the default, the first row becomes the default, so a loaded list
        ' always has exactly one flagged row.
        If Not DefaultRecFound Then
            ListDT_.Rows(0).Item(2) = True
        End If

    End Sub

    Private Sub AddDataRow(ByVal Desc As String, ByVal DefaultRec As Boolean)
        Dim NewRow As DataRow = ListDT_.NewRow

        With NewRow
            .Item(0) = Guid.NewGuid
            .Item(1) = Desc
            .Item(2) = DefaultRec
        End With

        ListDT_.Rows.Add(NewRow)
    End Sub

#End Region

#Region "Grid"

    Private Sub InitControl()
        InitGridToolStrip()
        InitListGrid()
    End Sub

    Private Sub InitGridToolStrip()
        Dim MyToolStripItem As ToolStripItem

        ToolStripGrid_ = New ToolStrip
        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        MyToolStripItem = ToolStripGrid_.Items.Add("Add &New", My.Resources.EzDocsRes.imgAdd)
        With MyToolStripItem
            .Name = MenuAdd
        End With

        grpOptionList.Controls.Add(ToolStripGrid_)

    End Sub

    Private Sub InitListGrid()
        ' If a grid from an earlier call is among the form's own controls, it is removed before a
        ' new one is built.
        If Me.Controls.Contains(grdList_) Then
            Me.Controls.Remove(grdList_)
        End If

        grdList_ = New UltraGrid
        ' Shared grid setup comes first, and the settings below are applied on top of it.
        Main.InitGrid(grdList_)
        grpOptionList.Controls.Add(grdList_)

        With grdList_
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            .Dock = System.Windows.Forms.DockStyle.Fill
            .DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
            .DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .BringToFront()
        End With

    End Sub

#End Region

#Region "Bussiness Logic"

    Private Sub MapScreenControls()

        SetFieldText()
        RefreshListGrid()
    End Sub

    Private Sub SetFieldText()
        Dim TempStr As String = AppFld_.Text

        ' Removes everything up to and including the first « and then a trailing », so «Colour» is
        ' shown as Colour.
        If TempStr.StartsWith(Global.Microsoft.VisualBasic.ChrW(171)) Then
            TempStr = TempStr.Substring(TempStr.IndexOf("«") + 1)
        End If

        If TempStr.EndsWith(Global.Microsoft.VisualBasic.ChrW(187)) Then
            TempStr = TempStr.Substring(0, TempStr.Length - "»".Length)
        End If

        txtFldText.Text = TempStr
    End Sub

    Private Sub RefreshListGrid()
        ' The BindingSource is created once and reused. Its Current row is how the grid handlers
        ' find the row being edited or deleted.
        If ListDataBinder_ Is Nothing Then
            ListDataBinder_ = New BindingSource
        End If

        ListDataBinder_.DataSource = ListDT_
        grdList_.DataSource = ListDataBinder_
    End Sub

    Private Sub SaveChanges()
        Dim TempStr As String
        Dim TempParm() As String

        ' With no changes recorded, OK leaves the field exactly as it was.
        If mbDataChanged_ Then
            'Update dropdown list text
            TempStr = txtFldText.Text

            ' Restores the « and » wrapping that SetFieldText stripped, without doubling marks the
            ' user typed in.
            If Not TempStr.StartsWith(Global.Microsoft.VisualBasic.ChrW(171)) Then
                TempStr = Global.Microsoft.VisualBasic.ChrW(171) & TempStr
            End If

            If Not TempStr.EndsWith(Global.Microsoft.VisualBasic.ChrW(187)) Then
                TempStr = TempStr & Global.Microsoft.VisualBasic.ChrW(187)
            End If

            AppFld_.Text = TempStr

            'Update parameters
            TempParm = CType(AppFld_.Parameters.Clone, String())
            TempStr = TempParm(0)
            ' Replaces or adds the l: and v: entries inside the first parameter and keeps its
            ' other entries.
            TempStr = TxCommon.AddEditParameter("l:", GetOptionList(), TempStr)
            TempStr = TxCommon.AddEditParameter("v:", GetDefaultVal(), TempStr)

            TempParm(0) = TempStr
            AppFld_.Parameters = CType(TempParm.Clone, String())

            RaiseEvent OnUpdate()

            mbDataChanged_ = False
        End If

    End Sub

    Private Function GetOptionList() As String
        Dim OptionList As String = ""
        Dim DtRow As DataRow
        For Each DtRow In ListDT_.Rows
            ' Rows in the Deleted state are skipped, so they are left out of the saved list.
            If DtRow.RowState <> DataRowState.Deleted Then
                OptionList &= DtRow.Item(ListColName.Description.ToString).ToString & "~"
            End If
        Next

        ' Drops the separator after the last option, so rows Yes and No give Yes~No, and a table
        ' with no rows gives an empty string.
        If OptionList.EndsWith("~") Then
            OptionList = OptionList.Substring(0, OptionList.Length - "~".Length)
        End If

        Return OptionList
    End Function

    ''' <summary>
    ''' Returns the text of the first row flagged as default, or an empty string when no row is
    ''' flagged, for example after the default row was deleted.
    ''' </summary>
    Private Function GetDefaultVal() As String
        Dim DefaultVal As String = ""
        Dim DtRow As DataRow
        For Each DtRow In ListDT_.Rows
            If DtRow.RowState <> DataRowState.Deleted Then
                If CBool(DtRow.Item(ListColName.DefaultFlag.ToString)) Then
                    DefaultVal = DtRow.Item(ListColName.Description.ToString).ToString
                    Exit For
                End If
            End If
        Next

        Return DefaultVal
    End Function

    ''' <summary>
    ''' Keeps a single default by clearing the flag on every other live row. The row with
    ''' ExcludeRowID keeps its own flag.
    ''' </summary>
    Private Sub SetDefaultToFalse(ByVal ExcludeRowID As Guid)
        Dim DtRow As DataRow
        For Each DtRow In ListDT_.Rows
            If DtRow.RowState <> DataRowState.Deleted AndAlso Not ExcludeRowID.Equals(DtRow.Item(ListColName.ListID.ToString)) Then
                DtRow.Item(ListColName.DefaultFlag.ToString) = False
            End If
        Next

    End Sub

#End Region

#Region "Control Event"

    Private Sub grdList__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdList_.CellChange
        Dim CurCell As UltraGridCell
        CurCell = grdList_.ActiveCell

        With CurCell
            If .Column.Key = ListColName.DefaultFlag.ToString Then
                ' Acts only when the box is being checked, which it reads from the cell's text.
                ' Unchecking the last default leaves the list with no default.
                If CBool(e.Cell.Text) Then
                    Dim DtRow As DataRow
                    Dim DtView As DataRowView
                    Dim RowID As Guid

                    ' The edited row is taken from the BindingSource's current row, not from the
                    ' cell's own row.
                    DtView = CType(ListDataBinder_.Current, DataRowView)
                    DtRow = DtView.Row
                    RowID = CType(DtRow.Item(ListColName.ListID.ToString), Guid)
                    SetDefaultToFalse(RowID)
                End If

            End If
        End With
    End Sub


    Private Sub grdList__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdList_.ClickCellButton
        Select Case e.Cell.Column.Key
            Case ColDelete
                'Delete
                Try
                    Dim MsgStr As String
                    MsgStr = "Delete selected record. Continue?"

                    ' Button2 makes No the default answer, so pressing Enter does not delete the
                    ' row.
                    If MessageBox.Show(MsgStr, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        Dim DtRow As DataRow
                        Dim DtView As DataRowView

                        DtView = CType(ListDataBinder_.Current, DataRowView)
                        DtRow = DtView.Row

                        ' The row is removed from the table at once; a failure is reported in a
                        ' message box, and the dialog stays open.
                        ListDT_.Rows.Remove(DtRow)
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

        End Select
    End Sub

    Private Sub grdList__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdList_.InitializeLayout
        Dim TempBand As UltraGridBand
        Dim TempColumns As ColumnsCollection
        Dim TempColumn As UltraGridColumn

        TempBand = e.Layout.Bands(0)
        TempColumns = TempBand.Columns
        ' Hides every bound column, including ListID, and then shows only the description and
        ' default columns.
        For Each TempColumn In TempColumns
            TempColumn.Hidden = True
        Next

        ' Adds an unbound button column at the far left whose clicks are handled in
        ' grdList__ClickCellButton by its key.
        TempColumn = TempColumns.Insert(0, ColDelete)
        With TempColumn
            .Header.Caption = " "
            .Header.VisiblePosition = 0
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            .ButtonDisplayStyle = ButtonDisplayStyle.Always
            .CellButtonAppearance.Image = My.Resources.EzDocsRes.imgDelete
            .Width = 20
            .TabStop = False
        End With

        TempColumn = TempColumns.Item(ListColName.Description.ToString)
        With TempColumn
            .Header.Caption = ListColName.Description.ToString
            .Header.VisiblePosition = 1
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
            .Width = 300
        End With

        TempColumn = TempColumns.Item(ListColName.DefaultFlag.ToString)
        With TempColumn
            .Header.Caption = "Default"
            .Header.VisiblePosition = 2
            .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Hidden = False
        End With


    End Sub

#End Region

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim TempStr As String = ""

        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ' The new row is blank and not the default; adding it raises TableNewRow,
                    ' which marks the data as changed.
                    AddDataRow("", False)

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
        End Select
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' If saving throws, the error is shown and the dialog stays open, so the user can
            ' correct the input and try again.
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtFldText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFldText.TextChanged
        ' Ignores the text that SetFieldText sets during Load, which happens before mbLoaded_
        ' becomes true.
        If mbLoaded_ Then
            DataChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Any cell edit after Load, including a default flag cleared by SetDefaultToFalse, marks the
    ''' data as changed.
    ''' </summary>
    Private Sub ListDT__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles ListDT_.ColumnChanged
        If mbLoaded_ Then
            DataChanged = True
        End If
    End Sub

    Private Sub ListDT__RowDeleted(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles ListDT_.RowDeleted
        If mbLoaded_ Then
            DataChanged = True
        End If
    End Sub

    Private Sub ListDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles ListDT_.TableNewRow
        If mbLoaded_ Then
            DataChanged = True
        End If
    End Sub

End Class
