' A user control that lists the court-ordered support members of the current case in an
' Infragistics grid. It offers a toolstrip Add button, a Delete button on each row and an end-note
' button on each row. The constructor builds the toolstrip and an empty grid, but the data
' provider, binder and CaseManager_ are only created on the first RefreshControl. That call must
' therefore come before any toolbar or grid action, since those handlers use CaseManager_. Adds,
' deletes and notes all go through the member business object from CaseManager_, and the grid
' shows that object's data view through a BindingSource.
Imports ElbeZa.SupportAZ.BO
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa
Imports ElbeZa.Registrar


Public Class ucCourtOrderdSupportMembersGrid
    Implements ISupportAZControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitControl()

    End Sub

#End Region


    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        RefreshCortOrderSupportMembersInfoGrid()
    End Sub

    ''' <summary>
    ''' Raised from a Finally block after every Delete click, whether the user confirmed, declined
    ''' or the delete threw, so the host hears of each attempt.
    ''' </summary>
    Public Event AfterCellUpdate()

    ''' <summary>
    ''' MenuAdd is both the text and the Name of the toolstrip item, and ItemClicked matches on the
    ''' Name.
    ''' </summary>
    Const MenuAdd As String = "Add"
    ''' <summary>
    ''' ColDelete and ColEndNote are keys of the unbound button columns added in InitializeLayout
    ''' and matched in ClickCellButton; ColDelete is also the title of the confirm box.
    ''' </summary>
    Const ColDelete As String = "Delete"
    Const ColEndNote As String = "EndNote"

    Private moDataProvider_ As Data.IDataProvider

    Private CaseManager_ As CaseManager

#Region "Properties"
    Private WithEvents ToolStripGrid_ As System.Windows.Forms.ToolStrip
    Private WithEvents grdCourtOrderdSupportMembersInfo_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents CourtOrderdSupportMembersInfoBinder_ As System.Windows.Forms.BindingSource

    Private WithEvents CortOrderSupportMembersBO_ As CortOrderSupportMembers

#End Region

#Region " Init Sub Controls "
    Private Sub InitControl()
        Call InitGridToolStrip()
        Call InitCortOrderSupportMembersInfoGrid()
    End Sub
    Private Sub InitGridToolStrip()
        ToolStripGrid_ = New System.Windows.Forms.ToolStrip
        Dim mnu As System.Windows.Forms.ToolStripItem
        With ToolStripGrid_
            .Items.Clear()
            .Dock = System.Windows.Forms.DockStyle.Top
            mnu = .Items.Add(MenuAdd, Instance.GetImage("imgAdd"))
            mnu.Name = MenuAdd
        End With
        Controls.Add(ToolStripGrid_)
    End Sub

    ''' <summary>
    ''' Any earlier grid is removed first so that calling this again replaces the grid rather than
    ''' stacking a second one. BringToFront after adding makes the Fill-docked grid dock last, so it
    ''' takes only the space left below the Top-docked toolstrip.
    ''' </summary>
    Private Sub InitCortOrderSupportMembersInfoGrid()
        If Controls.Contains(grdCourtOrderdSupportMembersInfo_) Then Controls.Remove(grdCourtOrderdSupportMembersInfo_)
        grdCourtOrderdSupportMembersInfo_ = New UltraGrid
        InitGrid(grdCourtOrderdSupportMembersInfo_)
        Controls.Add(grdCourtOrderdSupportMembersInfo_)
        With grdCourtOrderdSupportMembersInfo_
            .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.False
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With
    End Sub
#End Region


#Region " Refresh Controls "

    ''' <summary>
    ''' Every call re-reads the business object from CaseManager_ and rebinds, so the grid always
    ''' shows that object's current data view. Rebinding makes the grid raise InitializeLayout and
    ''' InitializeRow again, which rebuild the columns and the note icons.
    ''' </summary>
    Private Sub RefreshCortOrderSupportMembersInfoGrid()
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugIn("ElbeZa.SupportAZ.Data.DataProvider")
            Me.CourtOrderdSupportMembersInfoBinder_ = New System.Windows.Forms.BindingSource
            CaseManager_ = moDataProvider_.CaseManager()

        End If
        CortOrderSupportMembersBO_ = CaseManager_.Court_Odered_Support_MemberBO
        Me.CourtOrderdSupportMembersInfoBinder_.DataSource = CortOrderSupportMembersBO_.GetDataView
        Me.grdCourtOrderdSupportMembersInfo_.DataSource = Me.CourtOrderdSupportMembersInfoBinder_
    End Sub
#End Region


    Private Sub grdChildCareCostMembersInfo__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdCourtOrderdSupportMembersInfo_.ClickCellButton
        ' Both buttons take the record id from the binder's Current row, so the data view must
        ' have a "CourtOrderdSupportMember" column holding a Guid, or the CType throws.
        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    Dim strMessage As String
                    strMessage = "Delete selected record. Continue?"

                    ' Button2 makes No the default, so pressing Enter in the dialog does not
                    ' delete.
                    If MessageBox.Show(strMessage, ColDelete, MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Dim oRow As DataRow = CType(Me.CourtOrderdSupportMembersInfoBinder_.Current, DataRowView).Row
                        Dim guidCourtOrderdSupportMembersID As Guid = CType(oRow("CourtOrderdSupportMember"), Guid)
                        CaseManager_.Court_Odered_Support_MemberBO.Delete(guidCourtOrderdSupportMembersID, True)
                    End If

                Catch exp As Exception
                    MessageBox.Show(exp.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try
            ' This branch has no Try; errors in reading the id are left to the caller, while
            ' AddEditEndNote catches its own.
            Case ColEndNote
                Dim oRow As DataRow = CType(Me.CourtOrderdSupportMembersInfoBinder_.Current, DataRowView).Row
                Dim guidChildCareCostMemberID As Guid = CType(oRow("CourtOrderdSupportMember"), Guid)
                AddEditEndNote(guidChildCareCostMemberID, e.Cell)

        End Select
    End Sub

    ''' <summary>
    ''' Every bound column is hidden first, so only the columns set up below are visible. Delete is
    ''' inserted at position 0, Name and "Relationship to you" are unhidden, and EndNote is appended
    ''' at the end. The indexers throw if the data view lacks either named column. With AutoFitStyle
    ''' None, the widths add up to 20+400+230+20 = 670 pixels.
    ''' </summary>
    Private Sub grdChildCareCostMembersInfo__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdCourtOrderdSupportMembersInfo_.InitializeLayout
        With e.Layout.Bands(0)
            Dim colCol As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim colls As ColumnsCollection = .Columns
            Dim objEnum As ColumnEnumerator = colls.GetEnumerator

            While objEnum.MoveNext()
                colCol = objEnum.Current
                colCol.Hidden = True
            End While
            'Add Delete Column
            With colls.Insert(0, ColDelete)
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Instance.GetImage("imgRemoveSmall")
                .Width = 20
                .TabStop = False
            End With

            ' Show the columns we use.
            With colls("Name")
                .Header.Caption = "Name"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 400
            End With
            With colls("Relationship to you")
                .Header.Caption = "Relation"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 230
            End With

            'Add EndNote here
            With colls.Add(ColEndNote)
                .Header.Caption = ""
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                ' The icon set here is replaced for each row by RefreshButtonImage, called from
                ' InitializeRow.
                .CellButtonAppearance.Image = Instance.GetImage("")
                .Width = 20
                .TabStop = False
            End With

        End With
    End Sub
    Private Sub grdChildCareCostMembersInfo__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdCourtOrderdSupportMembersInfo_.InitializeRow
        Dim oBand As Infragistics.Win.UltraWinGrid.UltraGridBand = grdCourtOrderdSupportMembersInfo_.DisplayLayout.Bands(0)
        ' Only rows of the top band get a note icon, and each row's icon is chosen from its own
        ' record id.
        If e.Row.Band Is oBand Then
            Dim guidChildCareExpensesID As Guid = CType(e.Row.Cells("CourtOrderdSupportMember").Value, Guid)
            Call RefreshButtonImage(guidChildCareExpensesID, e.Row.Cells(ColEndNote))
        End If
    End Sub


    'This is needed to delete currently selected record with the 'delete' key
    Private Sub grdChildCareCostMembersInfo__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdCourtOrderdSupportMembersInfo_.KeyDown
        Call GridKeyDown(grdCourtOrderdSupportMembersInfo_, sender, e)
    End Sub
    Private Sub grdChildCareCostMembersInfo__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdCourtOrderdSupportMembersInfo_.KeyUp
        Call GridKeyUp(grdCourtOrderdSupportMembersInfo_, sender, e)
    End Sub
    ''' <summary>
    ''' A failure in AddNew is reported in a message box rather than thrown. This handler does not
    ''' refresh the grid itself.
    ''' </summary>
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim strMessage As String = ""
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    CaseManager_.Court_Odered_Support_MemberBO.AddNew()
                Catch exp As Exception
                    MessageBox.Show(exp.Message, "Invalid", MessageBoxButtons.OK)
                End Try

        End Select
    End Sub


#Region "Add Note"
    ''' <summary>
    ''' The note form is keyed by the record id as a string. Only an OK result refreshes the cell's
    ''' icon and repaints the grid. The form is disposed in Finally whether the dialog closes
    ''' normally or throws.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)
        Dim frm As frmEndNote = Nothing
        Try
            frm = New frmEndNote
            With frm
                .init(RecID.ToString)
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'Refresh Notes
                    Call RefreshButtonImage(RecID, cell)
                    grdCourtOrderdSupportMembersInfo_.Update()
                End If
            End With

        Catch exp As Exception
            MessageBox.Show(exp.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            If frm IsNot Nothing Then frm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' A note made only of whitespace counts as empty. For example, a note of "  " trims to length
    ''' 0 and gets imgEndNoteNew, while a note of "paid monthly" gets imgEndNoteEdit.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As Infragistics.Win.UltraWinGrid.UltraGridCell)

        If CaseManager_.EndNotes.GetNote(RecID.ToString()).Trim.Length > 0 Then
            cell.ButtonAppearance.Image = Instance.GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Instance.GetImage("imgEndNoteNew")
        End If
    End Sub

#End Region
End Class
