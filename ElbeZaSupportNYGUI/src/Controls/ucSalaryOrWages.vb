' A user control that lists the case's salary or wage records in an editable grid, with a toolbar
' button for adding a record. The constructor builds the toolbar and an empty grid; nothing is
' bound until RefreshControl runs, and the first refresh also fetches the data provider and
' replaces the case manager passed to the constructor. Binding makes the grid lay itself out:
' every bound column is hidden, chosen ones are shown again, and two button columns are added for
' deleting a record and editing its end note. Deletes and adds go through the case manager, and
' each end-note button's image shows whether that record already has a note.
#Region " Imports "

Imports System.Data
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.BO

#End Region

Namespace Controls

    Partial Public Class ucSalaryOrWages

#Region " Members "

        Public Event OnSalaryOrWagesChanged()
        Public Event AfterCellUpdate()

        ''' <summary>
        ''' Name given to the toolbar item, matched in the toolbar's click handler to pick the
        ''' action.
        ''' </summary>
        Private Const MenuAdd As String = "Add"
        ''' <summary>
        ''' Key of the unbound delete-button column, also used as the caption of the delete
        ''' confirmation box.
        ''' </summary>
        Private Const ColDelete As String = "Delete"
        ''' <summary>
        ''' Key of the unbound end-note button column, also used to find that cell on each row.
        ''' </summary>
        Private Const ColEndNote As String = "EndNote"

        ''' <summary>
        ''' Stays Nothing until the first refresh; GetPayPeriodList also reads it, which works only
        ''' because the grid lays itself out after the refresh has set it.
        ''' </summary>
        Private moDataProvider_ As IDataProvider
        Private CaseManager_ As CaseManager
        Private WithEvents ToolStripGrid_ As ToolStrip
        Private WithEvents grdSalaryOrWages_ As UltraGrid
        Private WithEvents SalaryOrWagesDataBinder_ As BindingSource

#End Region

#Region " Constructor "

        Public Sub New(ByVal Manager As CaseManager)
            MyBase.New()
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            'Add any initialization after the InitializeComponent() call.

            CaseManager_ = Manager
            InitControl()
        End Sub

#End Region

#Region " Methods "

        Public Sub RefreshControl()

            RefreshSalaryOrWagesGrid()

        End Sub

        ''' <summary>
        ''' The toolbar is added to Controls before the grid, and the grid is then brought to the
        ''' front, so the top-docked toolbar takes its space first and the filled grid gets the
        ''' rest.
        ''' </summary>
        Private Sub InitControl()

            Call InitGridToolStrip()
            Call InitSalaryOrWagesGrid()

        End Sub

        Private Sub InitGridToolStrip()

            Dim menu As ToolStripItem

            ToolStripGrid_ = New ToolStrip

            With ToolStripGrid_
                .Items.Clear()
                .Dock = DockStyle.Top
            End With

            '''' Add New Employer
            menu = ToolStripGrid_.Items.Add("Add New", Registrar.Instance.GetImage("imgAdd"))
            menu.Name = MenuAdd

            Controls.Add(ToolStripGrid_)

        End Sub

        Private Sub InitSalaryOrWagesGrid()

            ' Removes any earlier grid first, so calling this again swaps in a fresh grid instead
            ' of stacking a second one.
            If Controls.Contains(Me.grdSalaryOrWages_) Then Controls.Remove(grdSalaryOrWages_)

            grdSalaryOrWages_ = New UltraGrid
            Call InitGrid(grdSalaryOrWages_)

            Controls.Add(grdSalaryOrWages_)

            With Me.grdSalaryOrWages_
                .DisplayLayout.AutoFitStyle = AutoFitStyle.None
                .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
                .Dock = DockStyle.Fill
                '''' Move selection from one cell to the next with Tab, leaving the grid on the last cell
                .DisplayLayout.TabNavigation = TabNavigation.NextControlOnLastCell
                ' Docking is laid out by z-order, so the Fill grid must be in front for the
                ' top-docked toolbar to keep its own strip.
                .BringToFront()
            End With

        End Sub

        Private Sub RefreshSalaryOrWagesGrid()

            ' First refresh only: creates the binding source and takes the case manager from the
            ' data provider, replacing the one given to the constructor.
            If IsNothing(moDataProvider_) Then
                moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider")
                SalaryOrWagesDataBinder_ = New BindingSource
                CaseManager_ = moDataProvider_.CaseManager
            End If

            ' Rebinds on every refresh, so the grid picks up the current data view and runs its
            ' layout and row setup again.
            SalaryOrWagesDataBinder_.DataSource = CaseManager_.FinancesIncome.SalaryOrWage.GetDataView

            grdSalaryOrWages_.DataSource = SalaryOrWagesDataBinder_

        End Sub

        ''' <summary>
        ''' Builds the Pay Period drop-down: each item stores the PayPeriodID as its value and shows
        ''' the Description text.
        ''' </summary>
        Private Function GetPayPeriodList() As Infragistics.Win.ValueList

            Dim lList As New Infragistics.Win.ValueList
            Dim lDataTable As DataTable = moDataProvider_.GetPayPeriodList

            Dim lDataRow As DataRow
            For Each lDataRow In lDataTable.Rows()

                lList.ValueListItems.Add(lDataRow.Item("PayPeriodID"), CStr(lDataRow.Item("Description")))

            Next

            Return lList

        End Function

        Private Sub grdSalaryOrWages__CellChange(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdSalaryOrWages_.CellChange

            ' Commits a Pay Period pick to the data source as soon as it changes, instead of
            ' waiting for the user to leave the row.
            Select Case e.Cell.Column.Key
                Case "PayPeriod"
                    e.Cell.Row.Update()
            End Select

        End Sub

        Private Sub grdSalaryOrWages__ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdSalaryOrWages_.ClickCellButton
            Dim lMessage As String
            Dim lDataRow As DataRow
            Dim lKey As Guid

            Select Case e.Cell.Column.Key
                Case ColDelete

                    Try
                        lMessage = "Delete selected record. Continue?"

                        ' The default button is No, so pressing Enter leaves the record in place.
                        If MessageBox.Show(lMessage, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                            ' The record is found through the binding source's current item, not
                            ' through the clicked cell's row.
                            lDataRow = CType(CType(SalaryOrWagesDataBinder_.Current, System.Data.DataRowView).Row, System.Data.DataRow)

                            ' A missing or non-Guid ID makes this cast throw, which the Catch
                            ' below shows as a message.
                            lKey = CType(lDataRow("SalaryOrWagesID"), System.Guid)
                            CaseManager_.FinancesIncome.SalaryOrWage.Delete(lKey)

                        End If
                    Catch ex As Exception

                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

                    Finally
                        ' Raised after Yes, after No and after an error alike.
                        RaiseEvent AfterCellUpdate()
                    End Try

                Case ColEndNote

                    ' This branch has no Try, so a bad current row or ID here is not caught in
                    ' this handler.
                    lDataRow = CType(CType(SalaryOrWagesDataBinder_.Current, System.Data.DataRowView).Row, System.Data.DataRow)
                    lKey = CType(lDataRow("SalaryOrWagesID"), System.Guid)
                    Call AddEditEndNote(lKey, e.Cell)

            End Select

        End Sub

        Private Sub grdSalaryOrWages__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdSalaryOrWages_.InitializeLayout
            Dim oColumn As UltraGridColumn
            Dim oColumns As ColumnsCollection
            Dim oBand As UltraGridBand

            oBand = e.Layout.Bands(0)
            oColumns = oBand.Columns

            Dim oEnumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator
            oEnumerator = oColumns.GetEnumerator()

            ' Hides every bound column, so only the columns set visible below appear; the two
            ' button columns are added after this loop and are never hidden.
            Do While oEnumerator.MoveNext()

                oColumn = oEnumerator.Current
                oColumn.Hidden = True

            Loop

            ' Unbound button column inserted first; it holds no data and only triggers
            ' ClickCellButton.
            With oColumns.Insert(0, ColDelete)
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgRemoveSmall")
                .Width = 20
                .TabStop = False
            End With

            With oColumns("EmpNameAndAddress")
                .Header.Caption = "Employer Name and Address"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Name = "Arial"
                .Header.Appearance.FontData.SizeInPoints = 9
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 400
            End With

            ' Unbound end-note column; InitializeRow and RefreshButtonImage give each row's button
            ' its image.
            With oColumns.Add(ColEndNote)
                .Header.Caption = ""
                .Header.VisiblePosition = 2
                .Style = ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Width = 20
                .TabStop = False
            End With

            With oColumns("PayPeriod")
                .Header.Caption = "Pay Period"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Style = ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                ' The value list is rebuilt from the data provider each time the layout runs.
                .ValueList = Me.GetPayPeriodList
                .Width = 120
            End With

            With oColumns("AmountPerPayPeriod")
                .Header.Caption = "$/pay period"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Name = "Arial"
                .Header.Appearance.FontData.SizeInPoints = 9
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 90
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                ' No decimals, thousands separators, negatives in parentheses: 1234 shows as
                ' "1,234" and -1234 as "(1,234)". The mask allows a sign and up to nine digits
                ' while editing.
                .Format = "#,##0;(#,##0)"
                .MaskInput = "-nnn,nnn,nnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                ' A null prompt character leaves unfilled mask positions blank instead of showing
                ' a placeholder.
                .PromptChar = vbNullChar
            End With

            With oColumns("OvertimeEarnings")
                .Header.Caption = "Overtime Earnings"
                .Header.VisiblePosition = 5
                .Header.Appearance.FontData.Name = "Arial"
                .Header.Appearance.FontData.SizeInPoints = 9
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 90
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .Format = "#,##0;(#,##0)"
                .MaskInput = "-nnn,nnn,nnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = vbNullChar
            End With

        End Sub

        Private Sub grdSalaryOrWages__InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdSalaryOrWages_.InitializeRow
            Dim lBand As UltraGridBand = grdSalaryOrWages_.DisplayLayout.Bands(0)

            ' Only rows of the top band hold a SalaryOrWagesID and an end-note cell.
            If (e.Row.Band Is lBand) Then
                Dim lKey As Guid = e.Row.Cells("SalaryOrWagesID").Value

                ' Sets the end-note button image as each row is set up, so existing notes show as
                ' soon as the grid binds.
                Call RefreshButtonImage(lKey, e.Row.Cells(ColEndNote))

            End If


        End Sub

        Private Sub grdSalaryOrWages__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSalaryOrWages_.KeyDown
            Call GridKeyDown(grdSalaryOrWages_, sender, e)
        End Sub

        Private Sub grdSalaryOrWages__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSalaryOrWages_.KeyUp
            Call GridKeyUp(grdSalaryOrWages_, sender, e)
        End Sub

        Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
            Dim lMessage As String = ""

            Select Case e.ClickedItem.Name
                Case MenuAdd
                    Try

                        ' The new record is created through the case manager's collection, not
                        ' through the grid.
                        CaseManager_.FinancesIncome.SalaryOrWage.AddNew()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                    End Try
            End Select

        End Sub

        Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)
            Dim lEndNoteForm As frmEndNote = Nothing

            Try
                lEndNoteForm = New frmEndNote
                With lEndNoteForm
                    ' The form gets the record's Guid as text, the same key RefreshButtonImage
                    ' uses to look up the note.
                    .init(RecID.ToString)
                    If .ShowDialog = DialogResult.OK Then

                        ' Only an OK result refreshes the image; cancelling leaves the button as
                        ' it was.
                        Call RefreshButtonImage(RecID, cell)
                        grdSalaryOrWages_.Update()

                    End If
                End With
            Catch ex As Exception

                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

            Finally

                ' Disposed here because a form shown with ShowDialog is hidden, not disposed, when
                ' it closes.
                If lEndNoteForm IsNot Nothing Then lEndNoteForm.Dispose()

            End Try

        End Sub

        Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)

            ' A note holding only white space counts as empty and keeps the "new" image.
            If CaseManager_.EndNotes.GetNote(RecID.ToString).Trim.Length > 0 Then
                cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
            Else
                cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteNew")
            End If

        End Sub

#End Region

    End Class

End Namespace
