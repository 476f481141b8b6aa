' Shows a case's other employed household members in a grid with name and annual income columns, a
' delete button and an end-note button on each row, under a toolbar whose Add New item asks the
' case's OtherEmployedMember collection for a new record. The constructor only builds the toolbar
' and the grid; nothing is bound until RefreshControl runs. On its first call, RefreshControl
' fetches the data provider plugin, creates the BindingSource and takes the provider's
' CaseManager, then binds the grid to that collection's data view. Adds and deletes go through the
' case manager rather than the grid, and both row buttons act on the BindingSource's current row.
#Region " Imports "

Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.BO.CaseManager

#End Region

Namespace Controls
Public Class ucOtherEmployedMember

#Region " Declararations "

#Region " Constants "

    ''' <summary>
    ''' Name given to the toolbar item and matched in ItemClicked; the item's visible text is
    ''' different.
    ''' </summary>
    Private Const MenuAdd As String = "Add"

    ''' <summary>
    ''' Keys of the two unbound button columns, matched by ClickCellButton and InitializeRow.
    ''' </summary>
    Private Const ColDelete As String = "Delete"
    Private Const ColEndNote As String = "EndNote"

#End Region

#Region " Global vars "

    ''' <summary>
    ''' Fetched lazily on the first refresh, so GetPayPeriodList can only work after RefreshControl
    ''' has run once.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.SupportNY.Data.IDataProvider
    ''' <summary>
    ''' Set from the constructor argument, then replaced by the data provider's CaseManager on the
    ''' first refresh.
    ''' </summary>
    Private CaseManager_ As ElbeZa.SupportNY.BO.CaseManager

#End Region

#Region "GUI Designer"

#Region "Events"

    Public Event OnOtherEmployedMemberChanged()
    ''' <summary>
    ''' Raised after every delete-button click, whether the user confirmed, declined or the delete
    ''' threw.
    ''' </summary>
    Public Event AfterCellUpdate()

#End Region

#Region "Controls"

    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdOtherEmployedMember_ As UltraGrid
    Private WithEvents OtherEmployedMemberDataBinder_ As BindingSource

#End Region
#End Region

#End Region

#Region " Constructors "

    Public Sub New(ByVal Manager As ElbeZa.SupportNY.BO.CaseManager)
        InitializeComponent()
        CaseManager_ = Manager
        ' Builds the controls without binding data; callers must call RefreshControl before rows
        ' appear.
        InitControl()
    End Sub

#End Region

#Region " Methods "

    ' ------------------------------------------------------------------ 
    ' SUB:	RefreshControl
    ' DESC: Refresh display of grid data. This should be called if the
    '       case object is changed by event outside.
    '------------------------------------------------------------------- 
    Public Sub RefreshControl()
        RefreshOtherEmployedMemberGrid()
    End Sub

    Private Sub InitControl()
        InitGridToolStrip()
        InitOtherEmployedMemberGrid()
    End Sub

    Private Sub InitGridToolStrip()
        Dim loItem As ToolStripItem

        ' A new toolbar is created on each call; the constructor calls this once.
        ToolStripGrid_ = New System.Windows.Forms.ToolStrip

        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        loItem = ToolStripGrid_.Items.Add("Add New", Registrar.Instance.GetImage("imgAdd"))
        loItem.Name = MenuAdd

        Me.Controls.Add(ToolStripGrid_)

    End Sub

    Private Sub InitOtherEmployedMemberGrid()

        ' Removing any earlier grid keeps a repeated call from leaving two grids on the control.
        If Me.Controls.Contains(grdOtherEmployedMember_) Then
            Me.Controls.Remove(grdOtherEmployedMember_)
        End If

        grdOtherEmployedMember_ = New UltraGrid
        ' The shared setup runs first, so the layout settings below override whatever it sets.
        InitGrid(grdOtherEmployedMember_)
        Me.Controls.Add(grdOtherEmployedMember_)

        With grdOtherEmployedMember_
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
            .Dock = DockStyle.Fill
            .DisplayLayout.TabNavigation = TabNavigation.NextControlOnLastCell

            ' WinForms docks controls from the back of the z-order to the front, so bringing the
            ' Fill grid forward makes it take only the space left below the top-docked toolbar.
            .BringToFront()
        End With
    End Sub

    Private Sub RefreshOtherEmployedMemberGrid()
        ' Only on the first call: the binder is created here as well, so before the first refresh
        ' both the provider and the binder are Nothing.
        If (moDataProvider_ Is Nothing) Then
            moDataProvider_ = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
            OtherEmployedMemberDataBinder_ = New BindingSource
            ' Replaces the manager passed to the constructor; every later add, delete and note
            ' lookup uses this one.
            CaseManager_ = moDataProvider_.CaseManager
        End If
        ' The binder is rebound to the view returned on each refresh, so changes made through the
        ' case manager show after RefreshControl.
        OtherEmployedMemberDataBinder_.DataSource = CaseManager_.FinancesIncome.OtherEmployedMember.GetDataView
        grdOtherEmployedMember_.DataSource = OtherEmployedMemberDataBinder_
    End Sub

    Private Function GetPayPeriodList() As ValueList
        Dim oList As New ValueList
        Dim dtPayPeriods As DataTable
        dtPayPeriods = moDataProvider_.GetPayPeriodList
        For Each drPayPeriods As DataRow In dtPayPeriods.Rows
            ' PayPeriodID is the stored value and Description the displayed text; CStr throws if a
            ' Description is DBNull.
            oList.ValueListItems.Add(drPayPeriods("PayPeriodID"), CStr(drPayPeriods("Description")))
        Next

        Return oList
    End Function

    Private Sub grdOtherEmployedMember__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdOtherEmployedMember_.ClickCellButton
        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    Dim sSQL As String
                    Dim lnDeletedID As Guid
                    sSQL = "Delete selected record. Continue?"
                    If MessageBox.Show(sSQL, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        ' Reads the BindingSource's current row, which the grid keeps in step with
                        ' its active row, rather than the row of the clicked cell.
                        Dim rDeleteRow As DataRow = DirectCast(OtherEmployedMemberDataBinder_.Current, DataRowView).Row
                        lnDeletedID = CType(rDeleteRow("OtherEmployedMemberID"), Guid)
                        ' Deletes by ID through the case manager instead of removing the grid row
                        ' directly.
                        CaseManager_.FinancesIncome.OtherEmployedMember.Delete(lnDeletedID)
                    End If
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try

            Case ColEndNote
                Dim rCurrentRow As DataRow = DirectCast(OtherEmployedMemberDataBinder_.Current, DataRowView).Row
                Dim lnOtherEmployedMemberID As Guid = CType(rCurrentRow("OtherEmployedMemberID"), Guid)
                ' The cell is passed along so its button image can be updated once the note is
                ' saved.
                AddEditEndNote(lnOtherEmployedMemberID, e.Cell)
        End Select

    End Sub

    Private Sub grdOtherEmployedMember__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdOtherEmployedMember_.InitializeLayout
        ' Only the first band is configured; the data view has no child bands here.
        Dim band As UltraGridBand = e.Layout.Bands(0)
        Dim columns As ColumnsCollection = band.Columns
        Dim oCol As Infragistics.Win.UltraWinGrid.UltraGridColumn

        'Hide all columns
        For Each oCol In columns
            ' Any column not shown again below stays hidden, including OtherEmployedMemberID,
            ' which InitializeRow and the button handlers still read.
            oCol.Hidden = True
        Next

        'Add column to delete row button
        With columns
            ' Inserted at index 0 as an unbound column, so it exists in no data row.
            With .Insert(0, ColDelete)
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgRemoveSmall")
                .Width = 20
                .TabStop = False
            End With

            With .Item("Name")
                .Header.Caption = "Name of Child or Other Member of Household Who is Employed"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Name = "Arial"
                .Header.Appearance.FontData.SizeInPoints = 9
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 360
            End With

            ' Added at the end of the collection; VisiblePosition alone decides that it shows
            ' between Name and Amount.
            With .Add(ColEndNote)
                .Header.Caption = ""
                .Header.VisiblePosition = 2
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Width = 20
                .TabStop = False
            End With

            With .Item("Amount")
                .Header.Caption = "Annual Income"
                ' Position 3 is unused, so Amount still displays to the right of the end-note
                ' button.
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Name = "Arial"
                .Header.Appearance.FontData.SizeInPoints = 9
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 90
                .CellAppearance.TextHAlign = HAlign.Right
                ' Positive and negative sections: 1234567 shows as 1,234,567 and -500 as (500).
                .Format = "#,##0;(#,##0)"
                ' Allows an optional leading minus and up to nine digits in groups of three.
                .MaskInput = "-nnn,nnn,nnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = Chr(0)
            End With

        End With

    End Sub

    Private Sub grdOtherEmployedMember__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdOtherEmployedMember_.InitializeRow
        Dim lgbBand As UltraGridBand = grdOtherEmployedMember_.DisplayLayout.Bands(0)
        ' Guards against rows of other bands, which have no OtherEmployedMemberID or end-note
        ' cell.
        If e.Row.Band Is lgbBand Then
            Dim lnOtherEmployedMemberID As Guid = CType(e.Row.Cells("OtherEmployedMemberID").Value, Guid)
            ' Sets each row's note icon as the row is created, so the icons are right without
            ' opening any note.
            RefreshButtonImage(lnOtherEmployedMemberID, e.Row.Cells(ColEndNote))
        End If
    End Sub

    Private Sub grdOtherEmployedMember__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdOtherEmployedMember_.KeyDown
        ' Keyboard handling is shared with the other grids through GridKeyDown and GridKeyUp.
        GridKeyDown(grdOtherEmployedMember_, sender, e)
    End Sub

    Private Sub grdOtherEmployedMember__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdOtherEmployedMember_.KeyUp
        GridKeyUp(grdOtherEmployedMember_, sender, e)
    End Sub

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim sSQL As String = ""

        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ' Any exception from AddNew is shown to the user rather than passed on.
                    CaseManager_.FinancesIncome.OtherEmployedMember.AddNew()
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
        End Select
    End Sub

    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        Try
            ' Using disposes the dialog once it closes, whatever the result.
            Using loEndNoteForm As New frmEndNote
            With loEndNoteForm
                .init(RecID.ToString)
                ' Only OK refreshes the icon; cancelling leaves the cell as it was.
                Select Case .ShowDialog()
                    Case Windows.Forms.DialogResult.OK
                        RefreshButtonImage(RecID, cell)
                        ' Redraws the grid at once so the new button image shows without waiting
                        ' for the next paint.
                        grdOtherEmployedMember_.Update()
                End Select
            End With
            End Using

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try

    End Sub

    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        ' A note made only of whitespace counts as no note and gets the new-note image.
        If CaseManager_.EndNotes.GetNote(RecID.ToString).Trim().Length > 0 Then
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If

    End Sub


#End Region

End Class
End Namespace
