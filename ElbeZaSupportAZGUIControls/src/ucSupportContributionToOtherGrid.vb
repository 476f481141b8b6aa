' Shows a case manager's support-contribution records in an UltraGrid and lets the user add rows
' from a toolbar button, delete a row after confirming, and open an end-note dialog for a row. The
' constructor only builds the toolbar and an empty grid. Data arrives when RefreshControl runs:
' the first call fetches the data provider plugin, a binding source and the case manager, and
' every call rebinds the grid to the business object's table. Binding makes the grid fire
' InitializeLayout, which hides all columns and then shows and formats a chosen few, and
' InitializeRow, which picks each row's end-note button image. The add, delete and end-note
' handlers all use CaseManager_ or the binder, so RefreshControl must run before them.
#Region " Imports "

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms

Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data

#End Region

Partial Public Class ucSupportContributionToOtherGrid
    Inherits System.Windows.Forms.UserControl
    Implements ISupportAZControl

    ''' <summary>
    ''' Raised from the Finally of the delete handler, so it fires whether the user confirms,
    ''' declines or the delete throws.
    ''' </summary>
    Public Event AfterCellUpdate()

#Region " Constants "

    ''' <summary>
    ''' These names are used both to create the toolbar item or grid column and to match it in the
    ''' click handlers, so each string is declared only once.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const ColDelete As String = "Delete"
    Private Const ColEndNote As String = "EndNote"

#End Region

#Region " Class Member Declarations "

    ''' <summary>
    ''' Stays Nothing until the first RefreshSupContriForOthGrid call. GetYesNoNAList also reads it,
    ''' which works because layout only runs after that call has bound data.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Reassigned from the case manager on every refresh, so it always follows the manager's
    ''' current object.
    ''' </summary>
    Private WithEvents SupportContributionToOtherBO_ As SupportContributionToOther
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdSupContriForOther_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents SupContriForOtheBinder_ As BindingSource


#End Region

#Region " Construction "

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the toolbar and grid are added after any designer
        ' controls.
        InitControl()
    End Sub

#End Region

#Region " Public Methods "

    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        RefreshSupContriForOthGrid()
    End Sub


#End Region

#Region " Private Methods "

    Private Sub InitControl()
        InitGridToolStrip()
        InitSupContriForOthGrid()
    End Sub

    Private Sub InitGridToolStrip()
        Dim lMenu As ToolStripItem

        Me.ToolStripGrid_ = New ToolStrip
        With Me.ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        ' The item's Name is set to the same key because ItemClicked switches on Name.
        lMenu = Me.ToolStripGrid_.Items.Add(MenuAdd, Registrar.Instance.GetImage("imgAdd"))
        lMenu.Name = MenuAdd

        Me.Controls.Add(Me.ToolStripGrid_)

    End Sub

    Private Sub InitSupContriForOthGrid()
        ' Removes any earlier grid, so calling this again does not leave two grids on the control.
        If Me.Controls.Contains(Me.grdSupContriForOther_) Then Me.Controls.Remove(Me.grdSupContriForOther_)

        Me.grdSupContriForOther_ = New UltraGrid
        InitGrid(Me.grdSupContriForOther_)

        Me.Controls.Add(Me.grdSupContriForOther_)
        With Me.grdSupContriForOther_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
            .Dock = DockStyle.Fill
            ' A docked control at the front of the z-order is laid out last. Bringing the grid
            ' forward lets Fill take only the space left under the top-docked toolbar.
            .BringToFront()
        End With
    End Sub

    Private Sub RefreshSupContriForOthGrid()
        ' Only the first call creates the provider, binder and case manager. Later calls reuse
        ' them and just rebind to the business object the manager currently holds.
        If moDataProvider_ Is Nothing Then

            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)


            Me.SupContriForOtheBinder_ = New BindingSource
            Me.CaseManager_ = moDataProvider_.CaseManager
        End If

        Me.SupportContributionToOtherBO_ = Me.CaseManager_.Fin_SupportContrbuForOtherBO
        Me.SupContriForOtheBinder_.DataSource = Me.SupportContributionToOtherBO_.DataTable
        ' Setting the grid's data source makes the grid raise InitializeLayout and InitializeRow,
        ' which apply the column setup below.
        Me.grdSupContriForOther_.DataSource = Me.SupContriForOtheBinder_
    End Sub


    ''' <summary>
    ''' Maps each ColYesNoID (the stored value) to its Description (the shown text). It is called
    ''' once per dropdown column, so each column gets its own list.
    ''' </summary>
    Private Function GetYesNoNAList() As ValueList
        Dim lList As New ValueList
        Dim lDt As DataTable = moDataProvider_.GetYesNoNoneList


        Dim lRow As DataRow
        For Each lRow In lDt.Rows
            lList.ValueListItems.Add(lRow("ColYesNoID"), CStr(lRow("Description")))
        Next
        Return lList
    End Function

#End Region

#Region " UI Events "

    Private Sub grdHouseholdInfo__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdSupContriForOther_.ClickCellButton

        Dim lRecID As Guid

        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    Dim lsMsg As String = "Delete selected record. Continue?"

                    ' Button2 makes No the default, so pressing Enter does not delete.
                    If MessageBox.Show(lsMsg, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        ' The ID comes from the binder's current DataRowView. If nothing is
                        ' current, the resulting exception is shown by the Catch below.
                        Dim loRow As DataRow = CType(Me.SupContriForOtheBinder_.Current, DataRowView).Row

                        lRecID = CType(loRow("ColSupportContributionToOtherID"), Guid)

                        Me.CaseManager_.Fin_SupportContrbuForOtherBO.Delete(lRecID, True)

                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try
            Case ColEndNote
                Dim loRow As DataRow = CType(Me.SupContriForOtheBinder_.Current, DataRowView).Row
                Dim lRecID1 As Guid = CType(loRow("ColSupportContributionToOtherID"), Guid)

                Me.AddEditEndNote(lRecID1, e.Cell)
        End Select

    End Sub

   

    Private Sub grdHouseholdInfo__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdSupContriForOther_.InitializeLayout
        ' Only the top band is configured.
        Dim lBand As UltraGridBand = e.Layout.Bands(0)

        With lBand.Columns
            Dim loColumn As UltraGridColumn
            Dim loEnumerator As ColumnEnumerator = .GetEnumerator

            ' Every bound column is hidden first, so only the columns configured below appear. Any
            ' column later added to the data table also stays hidden.
            While loEnumerator.MoveNext
                loColumn = loEnumerator.Current
                loColumn.Hidden = True
            End While

            'Add Column
            With .Insert(0, ColDelete)
                ' An unbound button column inserted at position 0. The single-space caption keeps
                ' its header blank.
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgRemoveSmall")
                .Width = 20
                .TabStop = False
            End With

            With .Item("Name")
                .Header.Caption = "Name"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 235
            End With

            With .Item("Age")
                .Header.Caption = "Age"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 40
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                ' Positive ages show with thousands separators and negatives in parentheses, so -5
                ' shows as (5). The mask allows ten digits, but MaxValue caps input at 999.
                .Format = "#,##0;(#,##0)"
                .MaskInput = "{LOC}nnnnnnnnnn"
                .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = ChrW(0)
                .MaxValue = 999

            End With

            With .Item("Relationship to you")
                .Header.Caption = "Relationship to you"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 150
            End With

            ' DropDownList limits input to the Yes/No/None items. The cell stores the ID and
            ' displays the description.
            With .Item("ResideWith")
                .Header.Caption = "Reside With You"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .ValueList = GetYesNoNAList()
                .Width = 125

            End With

            With .Item("Court Order to Support")
                .Header.Caption = "Court Order to Support"
                .Header.VisiblePosition = 5
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .ValueList = GetYesNoNAList()
                .Width = 125

            End With

            'Add Column
            With .Add(ColEndNote)
                ' An unbound button column appended last. Each row's image is set in InitializeRow
                ' through RefreshButtonImage.
                .Header.Caption = ""
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance.GetImage("")
                .Width = 20
                .TabStop = False
            End With

        End With
    End Sub


    Private Sub grdHouseholdIncomeInfo__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdSupContriForOther_.InitializeRow
        Dim lBand As UltraGridBand = Me.grdSupContriForOther_.DisplayLayout.Bands(0)

        ' Only top-band rows have the end-note column and the ID cell read below.
        If e.Row.Band Is lBand Then
            ' Assumes the bound table holds a Guid in ColSupportContributionToOtherID.
            Dim lRecID As Guid = CType(e.Row.Cells("ColSupportContributionToOtherID").Value, Guid)

            Me.RefreshButtonImage(lRecID, e.Row.Cells(ColEndNote))
        End If

    End Sub

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim lsMessage As String = ""
        ' Matches on the Name given to the item in InitGridToolStrip.
        Dim lsCaption As String = e.ClickedItem.Name

        Select Case lsCaption
            Case MenuAdd
                Try
                    ' Any exception, including one from CaseManager_ still being Nothing before
                    ' the first refresh, is shown as a message.
                    Me.CaseManager_.Fin_SupportContrbuForOtherBO.AddNew()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
        End Select

    End Sub


    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        Dim lEndNote As frmEndNote = Nothing

        Try
            lEndNote = New frmEndNote
            With lEndNote
                ' The note is keyed by the record ID's string form, the same key
                ' RefreshButtonImage passes to GetNote.
                .init(RecID.ToString)
                If .ShowDialog() = DialogResult.OK Then
                    ' The image is only refreshed when the dialog returns OK, and Update then
                    ' forces a repaint.
                    Me.RefreshButtonImage(RecID, cell)
                    Me.grdSupContriForOther_.Update()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            ' The Finally block disposes the dialog, because closing a form shown with ShowDialog
            ' does not dispose it.
            If lEndNote IsNot Nothing Then lEndNote.Dispose()


        End Try
    End Sub


    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        ' A note that is only whitespace counts as empty. For example, "  " trims to length 0, so
        ' the row gets the new-note image.
        If Me.CaseManager_.EndNotes.GetNote(RecID.ToString).Trim.Length > 0 Then
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If
 
    End Sub

#End Region

End Class
