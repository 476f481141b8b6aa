' Shows dental insurance members in an UltraGrid, with an Add button on a tool strip and per-row
' Delete and end-note buttons. The constructor only builds the tool strip and grid. Data arrives
' when RefreshControl runs: on its first call it fetches the data provider plugin and case
' manager, and on every call it rebinds the members business object's data view through one
' BindingSource. The Add, Delete and end-note handlers all go through CaseManager_, which only
' RefreshControl assigns, so that call must come first. Cell buttons act on the binder's current
' row, identified by its DentalInsMemberID value.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.DataAccess
Imports ElbeZa.Utility
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.SupportAZ.Data

Public Class ucDentalInsGrid
    Implements ISupportAZControl

    ''' <summary>
    ''' Raised from the Finally of the Delete branch, so listeners hear it whether the user
    ''' confirmed, declined, or the delete threw.
    ''' </summary>
    Public Event AfterCellUpdate()

    ''' <summary>
    ''' These keys double as item or column names and as the Select Case values in the click
    ''' handlers, so the two uses must stay identical.
    ''' </summary>
    Const MenuAdd As String = "Add"
    Const ColDelete As String = "Delete"
    Const ColEndNote As String = "EndNote"

    ''' <summary>
    ''' Nothing until the first refresh; the null check there acts as the one-time setup flag for
    ''' the binder and case manager too.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

#Region "Control Properties"
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdDentalInsMemberInfo_ As UltraGrid

    ''' <summary>
    ''' Created once and reused, so the grid stays bound to the same BindingSource while only its
    ''' DataSource changes on each refresh.
    ''' </summary>
    Private WithEvents DentalInsMemberInfoBinder_ As BindingSource

    ''' <summary>
    ''' Replaced on every refresh with whatever the case manager currently returns.
    ''' </summary>
    Private WithEvents DentalInsMembersBO_ As DentalIns
#End Region

#Region "Constructor"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        InitControl()
    End Sub
#End Region

#Region "Public Functions"
    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        RefreshDentalInsMembersInfoGrid()
    End Sub
#End Region

#Region "Private"

#Region "Control Init Functions"
    Private Sub InitControl()
        InitGridToolStrip()
        ' The tool strip is added first, so the grid, docked Fill and brought to front, takes the
        ' space left below the top-docked strip.
        InitDentalInsMembersInfoGrid()
    End Sub

    Private Sub InitGridToolStrip()
        Dim oItem As ToolStripItem
        ToolStripGrid_ = New System.Windows.Forms.ToolStrip

        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        'add
        oItem = ToolStripGrid_.Items.Add(MenuAdd, Registrar.Instance().GetImage("imgAdd"))
        ' Items.Add sets only the text, and ItemClicked matches on Name, so without this the Add
        ' click would never be recognised.
        oItem.Name = MenuAdd

        Me.Controls.Add(ToolStripGrid_)
    End Sub
#End Region

#Region "Member ins"
    Private Sub InitDentalInsMembersInfoGrid()
        ' Removes any earlier grid so re-initialising does not stack grids.
        If Me.Controls.Contains(grdDentalInsMemberInfo_) Then Me.Controls.Remove(grdDentalInsMemberInfo_)
        grdDentalInsMemberInfo_ = New UltraGrid
        InitGrid(grdDentalInsMemberInfo_)
        Me.Controls.Add(grdDentalInsMemberInfo_)

        With grdDentalInsMemberInfo_
            ' No autofit, so the fixed widths set in InitializeLayout (20, 625, 20) are kept.
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.False

            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub RefreshDentalInsMembersInfoGrid()
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
            DentalInsMemberInfoBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager()
        End If

        '---------------- Dental Ins Members ------------------------
        DentalInsMembersBO_ = CaseManager_.DentalInsMembersBO()
        ' Rebinding here also resets the binder's current row, which the cell-button handlers
        ' read.
        DentalInsMemberInfoBinder_.DataSource = DentalInsMembersBO_.GetDataView()
        '-----------------------------------------------------------

        grdDentalInsMemberInfo_.DataSource = DentalInsMemberInfoBinder_
    End Sub

    Private Sub grdHealthAndDentalInsMemberInfo__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdDentalInsMemberInfo_.ClickCellButton
        Dim MemberID As Guid
        Select Case e.Cell.Column.Key
            Case ColDelete
                Dim strMsg As String
                Try
                    strMsg = "Delete selected record. Continue?"

                    If MessageBox.Show(strMsg, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        ' The member ID comes from the binder's current row as a DataRowView, so
                        ' DentalInsMemberID must be present in the view and hold a Guid.
                        MemberID = CType(CType(Me.DentalInsMemberInfoBinder_.Current, System.Data.DataRowView).Row("DentalInsMemberID"), Guid)
                        CaseManager_.DentalInsMembersBO.Delete(MemberID, True)
                    End If

                Catch ex As Exception
                    ' Failures are shown to the user rather than propagated; AfterCellUpdate still
                    ' fires from the Finally below.
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try

            Case ColEndNote
                MemberID = CType(CType(Me.DentalInsMemberInfoBinder_.Current, System.Data.DataRowView).Row("DentalInsMemberID"), Guid)
                AddEditEndNote(MemberID, e.Cell)
        End Select
    End Sub

    Private Sub grdHealthAndDentalInsMemberInfo__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdDentalInsMemberInfo_.InitializeLayout
        ' Every bound column is hidden first, and only Name is shown again. Any new column in the
        ' data view therefore stays invisible unless it is unhidden here.
        With e.Layout.Bands(0)
            With .Columns
                Dim oCol As UltraGridColumn
                Dim oEnum As ColumnEnumerator = .GetEnumerator()

                While oEnum.MoveNext()
                    oCol = oEnum.Current
                    oCol.Hidden = True
                End While

                ' DELETE Code
                With .Insert(0, ColDelete)
                    ' Inserted at index 0 as an unbound column; the blank caption keeps the
                    ' 20-pixel button column headerless.
                    .Header.Caption = " "
                    .Header.VisiblePosition = 0
                    .Style = ColumnStyle.Button
                    .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
                    .CellButtonAppearance.Image = Registrar.Instance().GetImage("imgRemoveSmall")
                    .Width = 20
                    .TabStop = False
                End With

                With .Item("Name")
                    .Header.Caption = "Name"
                    .Header.VisiblePosition = 1
                    .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .Hidden = False
                    .Width = 625
                End With

                ' EndNote Code
                With .Add(ColEndNote)
                    .Header.Caption = ""
                    ' This unbound column's image is set per row in InitializeRow through
                    ' RefreshButtonImage, depending on whether a note exists.
                    .Style = ColumnStyle.Button
                    .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
                    .CellButtonAppearance.Image = Registrar.Instance().GetImage("")
                    .Width = 20
                    .TabStop = False
                End With
            End With
        End With
    End Sub

    Private Sub grdHealthAndDentalInsMemberInfo__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdDentalInsMemberInfo_.InitializeRow
        Dim ID As Guid
        Dim Band As UltraGridBand = grdDentalInsMemberInfo_.DisplayLayout.Bands(0)

        ' Only top-band rows get the end-note image; the hidden DentalInsMemberID cell is read, so
        ' that column must stay in the bound view.
        If e.Row.Band Is Band Then
            ID = CType(e.Row.Cells("DentalInsMemberID").Value, Guid)
            RefreshButtonImage(ID, e.Row.Cells(ColEndNote))
        End If
    End Sub

    Private Sub grdHouseholdInfo__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdDentalInsMemberInfo_.KeyDown
        ' Key handling is delegated to shared grid helpers, passing the grid explicitly.
        GridKeyDown(grdDentalInsMemberInfo_, sender, e)
    End Sub

    Private Sub grdHouseholdInfo__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdDentalInsMemberInfo_.KeyUp
        GridKeyUp(grdDentalInsMemberInfo_, sender, e)
    End Sub
#End Region

#Region "ToolStripEvent"
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim strErrors As String = ""
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ' Adds through the business object rather than the grid, so the new row has to
                    ' come back through the bound data view.
                    CaseManager_.DentalInsMembersBO.AddNew()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
        End Select
    End Sub
#End Region

#Region "EndNotes"
    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)
        Dim fEndNotes As frmEndNote = Nothing
        Try
            fEndNotes = New frmEndNote
            With fEndNotes
                ' The note is keyed by the member ID string, the same key RefreshButtonImage uses
                ' to look it up.
                .init(RecID.ToString())
                ' Only OK refreshes the button image; on cancel the cell keeps its current image.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    RefreshButtonImage(RecID, cell)
                    grdDentalInsMemberInfo_.Update()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            ' A form shown with ShowDialog is not disposed when closed, so it is released here
            ' even if init or the dialog threw.
            If fEndNotes IsNot Nothing Then fEndNotes.Dispose()
        End Try
    End Sub

    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)
        ' Trimming makes a whitespace-only note count as empty: a note of "   " trims to length 0
        ' and gets imgEndNoteNew, while "x" gets imgEndNoteEdit.
        If CaseManager_.EndNotes.GetNote(RecID.ToString()).Trim.Length > 0 Then
            cell.ButtonAppearance.Image = Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance().GetImage("imgEndNoteNew")
        End If
    End Sub
#End Region

#End Region
End Class
