' A user control that lists child care cost members (a name and an amount per row) in an
' UltraGrid, with a toolbar Add button, a delete button on each row and an end-note button on each
' row. The constructor builds the toolbar and then the grid, but binds no data. RefreshControl
' must run first: its first call fetches the data provider plugin, the case manager and the
' BindingSource, and every call rebinds the grid to the business object's data view. The add,
' delete and end-note handlers all work on the case manager, so they fail until that first refresh
' has happened.
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.BO

Public Class ucChildCareCostMembersGrid
    Implements ISupportAZControl

    ''' <summary>
    ''' Raised after every delete-button click because it sits in a Finally block, so it fires
    ''' whether the user confirmed, declined or the delete failed.
    ''' </summary>
    Public Event AfterCellUpdate()

    ''' <summary>
    ''' Used as both the text and the Name of the toolbar item, and ItemClicked matches on the Name.
    ''' </summary>
    Const MenuAdd As String = "Add"

#Region "Declarations"

    ''' <summary>
    ''' Column keys that InitializeLayout creates and ClickCellButton switches on, so the two must
    ''' stay identical.
    ''' </summary>
    Const ColDelete As String = "Delete"
    Const ColEndNote As String = "EndNote"
    ''' <summary>
    ''' Stays Nothing until the first RefreshControl call, which is the signal to create the
    ''' provider, binder and case manager.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

#End Region

#Region "Properties"

    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdChildCareCostMembersInfo_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents ChildCareCostMembersInfoBinder_ As BindingSource
    Private WithEvents ChildCareCostMembersBO_ As ChildCareCostMembers

#End Region

#Region "Constructors"

    Sub New()
        MyBase.New()

        InitializeComponent()

        ' The toolbar is added before the grid so the grid, docked Fill and brought to front,
        ' takes only the space below the top-docked toolbar.
        InitControl()

    End Sub

#End Region

#Region "Methods"

    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl

        RefreshChildCareCostMembersInfoGrid()

    End Sub

    Private Sub InitControl()

        InitGridToolStrip()

        InitChildCareCostMembersInfoGrid()

    End Sub

    Private Sub InitGridToolStrip()

        ToolStripGrid_ = New ToolStrip

        With ToolStripGrid_
            .Items.Clear()
            .Dock = Windows.Forms.DockStyle.Top
        End With

        Dim oMenu As ToolStripItem

        oMenu = ToolStripGrid_.Items.Add(MenuAdd, Registrar.Instance().GetImage("imgAdd"))
        oMenu.Name = MenuAdd

        Me.Controls.Add(ToolStripGrid_)

    End Sub

    Private Sub InitChildCareCostMembersInfoGrid()

        ' Removing an existing grid first lets this run again without leaving a second grid on the
        ' control.
        If (Me.Controls.Contains(grdChildCareCostMembersInfo_)) Then Me.Controls.Remove(grdChildCareCostMembersInfo_)

        grdChildCareCostMembersInfo_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        InitGrid(grdChildCareCostMembersInfo_)
        Me.Controls.Add(grdChildCareCostMembersInfo_)

        With grdChildCareCostMembersInfo_

            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.False

            .Dock = DockStyle.Fill
            .BringToFront()

        End With
    End Sub

    Private Sub RefreshChildCareCostMembersInfoGrid()

        ' Runs only on the first refresh; later calls reuse the same provider, binder and case
        ' manager.
        If (moDataProvider_ Is Nothing) Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
            ChildCareCostMembersInfoBinder_ = New BindingSource()
            CaseManager_ = moDataProvider_.CaseManager()
        End If

        ' The business object is read again on every refresh, so the grid follows whichever
        ' instance the case manager holds at that moment.
        ChildCareCostMembersBO_ = CaseManager_.Child_Care_Cost_MembersBO
        ' Binding through the BindingSource lets its Current follow the active grid row, which the
        ' delete and end-note handlers read to find the record.
        ChildCareCostMembersInfoBinder_.DataSource = ChildCareCostMembersBO_.GetDataView()

        grdChildCareCostMembersInfo_.DataSource = ChildCareCostMembersInfoBinder_

    End Sub

#End Region

#Region "Button Grid"

    Private Sub grdChildCareCostMembersInfo__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdChildCareCostMembersInfo_.ClickCellButton

        Select Case e.Cell.Column.Key

            Case ColDelete
                Try
                    Dim sCaption As String
                    Dim oDataRowView As DataRowView
                    Dim oDataRow As DataRow
                    Dim RecID As Guid
                    Dim MessageStyle As MessageBoxButtons = MessageBoxButtons.YesNo
                    Dim ButtonSelected As DialogResult = DialogResult.No

                    sCaption = "Delete selected record. Continue?"
                    ' Button2 (No) is the default, so pressing Enter on the prompt does not
                    ' delete.
                    ButtonSelected = MessageBox.Show(sCaption, ColDelete, MessageStyle, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                    If ButtonSelected = DialogResult.Yes Then
                        oDataRowView = ChildCareCostMembersInfoBinder_.Current
                        oDataRow = oDataRowView.Row
                        ' The id comes from HealthInsMemberID, which InitializeLayout hides from
                        ' view but which is still present in the bound row.
                        RecID = CType(oDataRow("HealthInsMemberID"), Guid)
                        CaseManager_.Child_Care_Cost_MembersBO.Delete(RecID, True)
                    End If

                Catch ex As Exception
                    ' Any failure, including a cast error when the id is not a Guid, is only shown
                    ' to the user.
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try

            ' Unlike delete, the row lookup here has no Try; AddEditEndNote catches only errors
            ' raised inside itself.
            Case ColEndNote
                Dim oDataRowView As DataRowView
                Dim oDataRow As DataRow
                Dim RecID As Guid

                oDataRowView = ChildCareCostMembersInfoBinder_.Current
                oDataRow = oDataRowView.Row
                RecID = CType(oDataRow("HealthInsMemberID"), Guid)
                AddEditEndNote(RecID, e.Cell)

        End Select

    End Sub

    Private Sub grdChildCareCostMembersInfo__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdChildCareCostMembersInfo_.InitializeLayout

        With e.Layout

            With .Bands(0).Columns
                Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn

                ' Every bound column is hidden first, and only Name and Amount are shown again, so
                ' any extra columns in the data view stay hidden.
                For Each col In e.Layout.Bands(0).Columns
                    col.Hidden = True
                Next

                ' An unbound button column is inserted at position 0, 20 pixels wide to fit the
                ' icon, and is skipped by Tab.
                col = .Insert(0, ColDelete)
                col.Header.Caption = " "
                col.Header.VisiblePosition = 0
                col.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                col.CellButtonAppearance.Image = Registrar.Instance().GetImage("imgRemoveSmall")
                col.Width = 20
                col.TabStop = False

                ' The data view must contain Name and Amount columns for this layout to apply.
                col = .Item("Name")
                col.Header.Caption = "Name"
                col.Header.VisiblePosition = 1
                col.Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                col.Hidden = False
                col.Width = 510

                col = .Item("Amount")
                col.Header.Caption = "Amount"
                col.Header.VisiblePosition = 2
                col.Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                col.Hidden = False
                col.Width = 115
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                ' Shows whole numbers with group separators and negatives in parentheses, for
                ' example 1234 as 1,234 and -1234 as (1,234).
                col.Format = "#,##0;(#,##0)"
                ' Accepts up to ten digits, with separators taken from the current locale.
                col.MaskInput = "{LOC}nnnnnnnnnn"
                col.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                col.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                ' A null prompt character leaves unfilled mask positions blank while editing.
                col.PromptChar = vbNullChar

                ' Appended as the last unbound column; InitializeRow sets its image row by row.
                col = .Add(ColEndNote)
                col.Header.Caption = ""
                col.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                col.CellButtonAppearance.Image = Registrar.Instance().GetImage("")
                col.Width = 20
                col.TabStop = False

            End With
        End With

    End Sub

    Private Sub grdChildCareCostMembersInfo__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdChildCareCostMembersInfo_.InitializeRow

        Dim RecID As Guid
        Dim ChildCareCostMembersBand As Infragistics.Win.UltraWinGrid.UltraGridBand = grdChildCareCostMembersInfo_.DisplayLayout.Bands(0)

        ' Only rows from band 0 get an end-note image; rows from any other band are skipped.
        If e.Row.Band Is ChildCareCostMembersBand Then
            RecID = e.Row.Cells("HealthInsMemberID").Value
            RefreshButtonImage(RecID, e.Row.Cells(ColEndNote))
        End If

    End Sub

    Private Sub grdChildCareCostMembersInfo__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdChildCareCostMembersInfo_.KeyDown

        ' Keyboard handling goes to the shared GridKeyDown and GridKeyUp helpers, which receive
        ' this grid along with the event.
        GridKeyDown(grdChildCareCostMembersInfo_, sender, e)

    End Sub

    Private Sub grdChildCareCostMembersInfo__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdChildCareCostMembersInfo_.KeyUp

        GridKeyUp(grdChildCareCostMembersInfo_, sender, e)

    End Sub

#End Region

#Region "Event Handlers"

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked

        Dim sDefaultText As String = ""

        Select Case e.ClickedItem.Name

            Case MenuAdd
                Try
                    ' If RefreshControl has not run yet, CaseManager_ is Nothing, and the
                    ' resulting exception is shown here as a message.
                    CaseManager_.Child_Care_Cost_MembersBO.AddNew()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

        End Select


    End Sub

    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)

        Try

            ' Using disposes the modal form after it closes, whatever button the user chose.
            Using eNote As New frmEndNote

            With eNote
                .init(RecID.ToString)
                ' The button image and the grid are refreshed only on OK, so a cancelled edit
                ' leaves the icon unchanged.
                If .ShowDialog = DialogResult.OK Then
                    RefreshButtonImage(RecID, cell)
                    grdChildCareCostMembersInfo_.Update()
                End If
            End With
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub

    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)

        ' The note text is trimmed before its length is checked, so a note of only spaces, such as
        ' "   ", still gets the imgEndNoteNew image.
        If CaseManager_.EndNotes.GetNote(RecID.ToString).Trim.Length > 0 Then
            cell.ButtonAppearance.Image = Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance().GetImage("imgEndNoteNew")
        End If
    End Sub

#End Region

End Class
