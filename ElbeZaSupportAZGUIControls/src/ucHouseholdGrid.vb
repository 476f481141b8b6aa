' Shows household income records in an Infragistics grid, with a toolbar Add button, a delete
' button column and an end-note button column. The constructor only builds the toolbar and an
' empty grid. Data arrives when RefreshControl runs: it fetches the data provider plugin and case
' manager once, then binds the case manager's household income business object through a
' BindingSource. Binding fires the grid's layout and row events, which hide all bound columns
' except a fixed formatted set and pick each row's end-note image. Adds and deletes go through the
' case manager's business object.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.Plugin
Imports ElbeZa.SupportAZ.Common

Public Class ucHouseholdGrid
    Implements ISupportAZControl

#Region " ISupportAZControl Members "

    ''' <summary>
    ''' Raised from the Finally block of the delete handler, so it fires after every Delete button
    ''' click, whether confirmed, declined or failed.
    ''' </summary>
    Public Event AfterCellUpdate()
    Private Const MenuAdd As String = "Add"
    Private Const ColDelete As String = "Delete"
    Private Const ColEndNote As String = "EndNote"

    ''' <summary>
    ''' Stays Nothing until the first RefreshControl call and serves as the flag for the one-time
    ''' creation of the binder and case manager.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdHouseholdIncomeInfo_ As UltraGrid
    Private WithEvents HouseholdIncomeInfoBinder_ As BindingSource
    Private WithEvents HouseholdIncomeBO_ As HouseholdIncome

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The toolbar is added before the grid, and the grid is then brought to the front, so the
        ' Fill-docked grid is laid out last and takes only the space below the Top-docked toolbar.
        InitControl()
    End Sub

    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        RefreshHouseholdIncomeInfoGrid()
    End Sub

    Private Sub InitControl()

        'Init Grid Tool Strip
        InitGridToolStrip()


        'Init Grid Household Income Info
        InitHouseholdIncomeInfoGrid()
    End Sub


    Private Sub InitGridToolStrip()
        Dim tsi As ToolStripItem

        ToolStripGrid_ = New ToolStrip
        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With


        ' The item's Name is set to the same constant as its text because
        ' ToolStripGrid__ItemClicked dispatches on Name.
        tsi = ToolStripGrid_.Items.Add(MenuAdd, Registrar.Instance().GetImage("imgAdd"))
        tsi.Name = MenuAdd


        Controls.Add(ToolStripGrid_)
    End Sub

    Private Sub InitHouseholdIncomeInfoGrid()
        ' If this runs again, the old grid is removed before a new one replaces it; the WithEvents
        ' field moves the handlers to the new instance.
        If Controls.Contains(grdHouseholdIncomeInfo_) Then
            Controls.Remove(grdHouseholdIncomeInfo_)
        End If
        grdHouseholdIncomeInfo_ = New UltraGrid
        InitGrid(grdHouseholdIncomeInfo_)
        Controls.Add(grdHouseholdIncomeInfo_)

        With grdHouseholdIncomeInfo_
            'reset
            .DisplayLayout.AutoFitStyle = AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.False

            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub


    Private Sub RefreshHouseholdIncomeInfoGrid()
        ' The first refresh resolves the plugin by its type-name string and creates the single
        ' BindingSource, so later refreshes only swap the binder's DataSource.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
            HouseholdIncomeInfoBinder_ = New BindingSource()
            CaseManager_ = moDataProvider_.CaseManager()
        End If

        ' The business object is re-read from the case manager on each refresh rather than kept
        ' from the first call.
        HouseholdIncomeBO_ = CaseManager_.FinanceHoudholdIncomeBO
        HouseholdIncomeInfoBinder_.DataSource = HouseholdIncomeBO_.GetDataView()
        ' Assigning the DataSource triggers InitializeLayout and InitializeRow, which use
        ' moDataProvider_ and CaseManager_, so both must already be set above.
        grdHouseholdIncomeInfo_.DataSource = HouseholdIncomeInfoBinder_
    End Sub
    ''' <summary>
    ''' Each item uses the Description column as both data value and display text, so the
    ''' relationship cell stores the description string itself.
    ''' </summary>
    Private Function GetRelationShipList() As ValueList
        Dim vl As New ValueList
        Dim dt As DataTable = moDataProvider_.GetRelationshipList


        For Each dr As DataRow In dt.Rows
            vl.ValueListItems.Add(dr("Description"), CStr(dr("Description")))
        Next dr

        Return vl
    End Function

    Private Sub grdHouseholdInfo__ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdHouseholdIncomeInfo_.ClickCellButton

        Select Case e.Cell.Column.Key

            Case ColDelete
                Dim msg As String
                Dim dr As DataRow
                Dim HouseholdIncomeID As Guid
                Try
                    msg = "Delete selected record. Continue?"
                    If MessageBox.Show(msg, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        ' The record is taken from the BindingSource's current item rather than
                        ' from e.Cell.Row.
                        dr = CType(HouseholdIncomeInfoBinder_.Current, DataRowView).Row()
                        HouseholdIncomeID = CType(dr("HouseholdIncomeID"), Guid)
                        CaseManager_.FinanceHoudholdIncomeBO.Delete(HouseholdIncomeID, True)
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try

            Case ColEndNote
                Dim dr As DataRow
                Dim ParentID As Guid

                dr = CType(HouseholdIncomeInfoBinder_.Current, DataRowView).Row()
                ParentID = CType(dr("HouseholdIncomeID"), Guid)

                AddEditEndNote(ParentID, e.Cell)

        End Select

    End Sub

    ''' <summary>
    ''' Every bound column is hidden first, so only the columns unhidden below show. Name, Date of
    ''' Birth, Relationship to you and Income must exist in the data view, or cols.Item fails. Any
    ''' other bound column stays hidden.
    ''' </summary>
    Private Sub grdHouseholdInfo__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdHouseholdIncomeInfo_.InitializeLayout
        Dim band As UltraGridBand = e.Layout.Bands(0)
        Dim cols As ColumnsCollection = band.Columns
        Dim col As UltraGridColumn

        With cols
            For Each col In .GetEnumerator
                col.Hidden = True
            Next

            'delete
            col = band.Columns.Insert(0, ColDelete)
            col.Header.Caption = " "
            col.Header.VisiblePosition = 0

            col.Style = ColumnStyle.Button
            col.ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
            col.CellButtonAppearance.Image = Registrar.Instance().GetImage("imgRemoveSmall")
            col.Width = 20

            col.TabStop = False
            col = Nothing

            ' Name
            col = cols.Item("Name")
            col.Header.Caption = "Name"
            col.Header.VisiblePosition = 1
            col.Header.Appearance.FontData.Bold = DefaultableBoolean.True
            col.Hidden = False
            col.Width = 320
            col = Nothing

            ' Date of Birth
            col = cols.Item("Date of Birth")
            col.Header.Caption = "Date of Birth"
            col.Header.VisiblePosition = 2
            col.Header.Appearance.FontData.Bold = DefaultableBoolean.True
            col.Hidden = False
            col.Style = ColumnStyle.Date
            col.MaskInput = "{date}"
            col.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            col.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals

            col.Width = 120
            col = Nothing

            ' Relationship to you
            col = cols.Item("Relationship to you")
            col.Header.Caption = "Relationship to you"
            col.Header.VisiblePosition = 3
            col.Header.Appearance.FontData.Bold = DefaultableBoolean.True
            col.Hidden = False
            col.Style = ColumnStyle.DropDown
            col.ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
            ' GetRelationShipList reads moDataProvider_, which is already set because this layout
            ' event only fires once RefreshHouseholdIncomeInfoGrid binds data.
            col.ValueList = GetRelationShipList()
            col.Width = 125
            col = Nothing

            'Income
            col = cols.Item("Income")
            col.Header.Caption = "Income"
            col.Header.VisiblePosition = 4
            col.Header.Appearance.FontData.Bold = DefaultableBoolean.True
            col.Hidden = False

            col.Width = 115
            col.CellAppearance.TextHAlign = HAlign.Right
            ' Shows whole numbers with thousands separators and negatives in parentheses. For
            ' example, 1234567 displays as 1,234,567 and -2500 as (2,500).
            col.Format = "#,##0;(#,##0)"
            ' Input accepts up to ten digits, with locale-aware literals from {LOC}.
            col.MaskInput = "{LOC}nnnnnnnnnn"
            col.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            col.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            col.PromptChar = Nothing
            col = Nothing

            'End Note Column
            col = band.Columns.Add(ColEndNote)
            col.Header.Caption = ""

            col.Style = ColumnStyle.Button
            col.ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
            col.CellButtonAppearance.Image = Registrar.Instance().GetImage("")
            col.Width = 20

            col.TabStop = False
            col = Nothing

        End With

    End Sub

    Private Sub grdHouseholdIncomeInfo__InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdHouseholdIncomeInfo_.InitializeRow
        Dim band As UltraGridBand = grdHouseholdIncomeInfo_.DisplayLayout.Bands(0)
        Dim HouseholdIncomeId As Guid

        ' Only rows of the top band get an end-note image.
        If e.Row.Band Is band Then
            ' The hidden HouseholdIncomeID column must hold a Guid; a DBNull value would make this
            ' cast throw.
            HouseholdIncomeId = CType(e.Row.Cells("HouseholdIncomeID").Value, Guid)
            RefreshButtonImage(HouseholdIncomeId, e.Row.Cells(ColEndNote))
        End If

    End Sub

    Private Sub grdHouseholdInfo__KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdHouseholdIncomeInfo_.KeyDown
        GridKeyDown(grdHouseholdIncomeInfo_, sender, e)
    End Sub

    Private Sub grdHouseholdInfo__KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdHouseholdIncomeInfo_.KeyUp
        GridKeyUp(grdHouseholdIncomeInfo_, sender, e)
    End Sub

#End Region

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim msg As String = ""
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ' Errors from the business object are shown in a message box rather than
                    ' rethrown.
                    CaseManager_.FinanceHoudholdIncomeBO.AddNew()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

        End Select
    End Sub

#Region "End Note"

    ''' <summary>
    ''' Opens the end-note editor for the record's ID as a string. The button image is recomputed
    ''' only when the dialog returns OK. The form is disposed in Finally because a form shown with
    ''' ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        Dim frmEditEndNote As frmEndNote = Nothing

        Try
            frmEditEndNote = New frmEndNote
            With frmEditEndNote
                .init(RecID.ToString())
                If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    RefreshButtonImage(RecID, cell)
                    grdHouseholdIncomeInfo_.Update()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            If frmEditEndNote IsNot Nothing Then frmEditEndNote.Dispose()
        End Try

    End Sub

    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        ' Trimming means a note of only whitespace counts as empty and gets the "new" image. Any
        ' other text gets the "edit" image.
        If CaseManager_.EndNotes.GetNote(RecID.ToString()).Trim().Length > 0 Then
            cell.ButtonAppearance.Image = Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance().GetImage("imgEndNoteNew")
        End If
    End Sub

#End Region

End Class
