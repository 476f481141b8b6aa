' Shows the current case's health insurance members in a grid, with a toolbar button to add a
' member, a per-row button to delete one and a per-row button to open its end note. The
' constructor builds the toolbar and an empty grid, and RefreshControl later binds the grid to the
' business object's data view through a BindingSource. Binding fires InitializeLayout, which
' reshapes the columns, and then InitializeRow for each row, which picks the note button image.
' RefreshControl must run before any button is used, because CaseManager_ is only set there.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data
Imports Infragistics.Win.UltraWinGrid

Public Partial Class ucHealthInsGrid
    Implements ISupportAZControl

    ''' <summary>
    ''' Raised after every Delete click, whether the user confirmed, declined or the delete failed,
    ''' because it sits in the Finally block.
    ''' </summary>
    Public Event AfterCellUpdate()

    ''' <summary>
    ''' MenuAdd is both the toolbar item's text and its Name, which ItemClicked matches against.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    ''' <summary>
    ''' ColDelete and ColEndNote are keys of unbound columns added in InitializeLayout and matched
    ''' in ClickCellButton.
    ''' </summary>
    Private Const ColDelete As String = "Delete"
    Private Const ColEndNote As String = "EndNote"

    ''' <summary>
    ''' Stays Nothing until the first refresh and acts as the flag for the one-time provider, binder
    ''' and CaseManager_ setup.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdHealthInsMemberInfo_ As UltraGrid
    Private WithEvents HealthInsMemberInfoBinder_ As BindingSource
    Private WithEvents HealthInsMembersBO_ As HealthInsInfo

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ' Runs after the designer setup, so the toolbar and grid are added alongside any designer
        ' controls, with no data bound yet.
        InitControl()
    End Sub

    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        RefreshHealthInsMembersInfoGrid()
    End Sub

    Private Sub InitControl()
        ' The toolbar is added first and the grid is later brought to the front, so the
        ' Fill-docked grid takes only the space under the Top-docked toolbar.
        InitGridToolStrip()
        InitHealthInsMembersInfoGrid()
    End Sub

    Private Sub InitGridToolStrip()
        Dim mnuAddEndNote As ToolStripItem

        ToolStripGrid_ = New ToolStrip
        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With
        mnuAddEndNote = ToolStripGrid_.Items.Add(MenuAdd, Registrar.Instance.GetImage("imgAdd"))
        mnuAddEndNote.Name = MenuAdd
        Me.Controls.Add(ToolStripGrid_)
    End Sub

    Private Sub InitHealthInsMembersInfoGrid()
        ' On the first call the field is Nothing, so nothing is removed.
        If Me.Controls.Contains(grdHealthInsMemberInfo_) Then
            Me.Controls.Remove(grdHealthInsMemberInfo_)
        End If
        grdHealthInsMemberInfo_ = New UltraGrid
        ' The settings below come after InitGrid, so they take precedence for the same properties.
        InitGrid(grdHealthInsMemberInfo_)
        Me.Controls.Add(grdHealthInsMemberInfo_)
        With grdHealthInsMemberInfo_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.False
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub RefreshHealthInsMembersInfoGrid()
        ' Lookup and binder creation happen once; later refreshes reuse them.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)
            HealthInsMemberInfoBinder_ = New BindingSource()
            CaseManager_ = moDataProvider_.CaseManager
        End If
        ' The business object and its view are read again on every refresh, so the grid follows
        ' whatever the CaseManager currently holds.
        HealthInsMembersBO_ = CaseManager_.HealthInsMembersBO
        HealthInsMemberInfoBinder_.DataSource = HealthInsMembersBO_.GetDataView
        ' Assigning the data source triggers InitializeLayout and then InitializeRow for each row.
        grdHealthInsMemberInfo_.DataSource = HealthInsMemberInfoBinder_
    End Sub

#Region "Event handling"

    Private Sub grdHealthAndDentalInsMemberInfo__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdHealthInsMemberInfo_.ClickCellButton
        Dim strMessage As String
        Dim drvNetInfo As DataRowView
        Dim drNetInfo As DataRow
        Dim guidHealthInsMemberID As Guid

        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    strMessage = "Delete selected record. Continue?"
                    ' Button2 (No) is the default, so pressing Enter declines the delete.
                    If MessageBox.Show(strMessage, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        ' The record comes from the binder's current position, not from e.Cell, so
                        ' this relies on the click having made that row current.
                        drvNetInfo = CType(HealthInsMemberInfoBinder_.Current, System.Data.DataRowView)
                        drNetInfo = drvNetInfo.Row
                        ' The HealthInsMemberID column must hold a Guid; any other value makes the
                        ' cast throw.
                        guidHealthInsMemberID = CType(drNetInfo.Item("HealthInsMemberID"), Guid)
                        CaseManager_.HealthInsMembersBO.Delete(guidHealthInsMemberID, True)
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try

            Case ColEndNote
                drvNetInfo = CType(HealthInsMemberInfoBinder_.Current, System.Data.DataRowView)
                drNetInfo = drvNetInfo.Row
                guidHealthInsMemberID = CType(drNetInfo.Item("HealthInsMemberID"), Guid)
                AddEditEndNote(guidHealthInsMemberID, e.Cell)
        End Select
    End Sub

    Private Sub grdHealthAndDentalInsMemberInfo__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdHealthInsMemberInfo_.InitializeLayout
        Dim ugbBand As UltraGridBand
        Dim ugbColumns As ColumnsCollection
        Dim ugbColumn As UltraGridColumn
        Dim ugbDeleteColumn As UltraGridColumn
        Dim ugbEndNodeColumn As UltraGridColumn

        ' Only the top band is shaped; child bands keep their default layout.
        ugbBand = e.Layout.Bands(0)
        With ugbBand
            ugbColumns = .Columns
            ' Every data column is hidden first, so only Name shows and any new column in the view
            ' stays hidden.
            For Each ugbColumn In ugbColumns
                ugbColumn.Hidden = True
            Next

            'Delete Column
            ugbDeleteColumn = ugbColumns.Insert(0, ColDelete)
            With ugbDeleteColumn
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgRemoveSmall")
                .Width = 20
                .TabStop = False
            End With

            'Name Column
            ugbColumn = ugbColumns.Item("Name")
            With ugbColumn
                .Header.Caption = "Name"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .Hidden = False
                .Width = 625
            End With

            'EndNote Column
            ugbEndNodeColumn = ugbColumns.Add(ColEndNote)
            With ugbEndNodeColumn
                .Header.Caption = ""
                .Style = ColumnStyle.Button
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance.GetImage("")
                .Width = 20
                .TabStop = False
            End With
        End With
    End Sub

    Private Sub grdHealthAndDentalInsMemberInfo__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdHealthInsMemberInfo_.InitializeRow
        Dim ugrdBand As UltraGridBand
        Dim guidHealthInsMemberID As Guid

        ugrdBand = grdHealthInsMemberInfo_.DisplayLayout.Bands(0)

        ' Rows from child bands are skipped, since only band 0 has the EndNote column.
        If e.Row.Band Is ugrdBand Then
            guidHealthInsMemberID = CType(e.Row.Cells("HealthInsMemberID").Value, Guid)

            'EndNote Button
            RefreshButtonImage(guidHealthInsMemberID, e.Row.Cells(ColEndNote))
        End If
    End Sub

    Private Sub grdHouseholdInfo__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdHealthInsMemberInfo_.KeyDown
        ' Key handling is delegated to shared helpers that receive this grid.
        GridKeyDown(grdHealthInsMemberInfo_, sender, e)
    End Sub

    Private Sub grdHouseholdInfo__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdHealthInsMemberInfo_.KeyUp
        GridKeyUp(grdHealthInsMemberInfo_, sender, e)
    End Sub

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim strMessage As String = ""

        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ' Errors raised while adding are shown to the user and not rethrown.
                    CaseManager_.HealthInsMembersBO.AddNew()

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
        End Select
    End Sub

#End Region

#Region "EndNote"

    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        ' Starts as Nothing so Finally disposes only a form that was actually created.
        Dim frmNote As frmEndNote = Nothing

        Try
            frmNote = New frmEndNote
            With frmNote
                ' The note is keyed by the member Guid as a string, the same key
                ' RefreshButtonImage reads.
                frmNote.init(RecID.ToString)

                ' Only OK refreshes the button; any other result leaves the image as it was.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    RefreshButtonImage(RecID, cell)
                    grdHealthInsMemberInfo_.Update()
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            If frmNote IsNot Nothing Then
                ' Forms shown with ShowDialog are not disposed when closed, so disposal is done
                ' here.
                frmNote.Dispose()
            End If
        End Try
    End Sub 'AddEditEndNote

    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        ' Whitespace counts as no note: a note of "  " trims to length 0 and gets the new-note
        ' image.
        If CaseManager_.EndNotes.GetNote(RecID.ToString).Trim.Length > 0 Then
            'there is endnote
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If
    End Sub 'RefreshButtonImage

#End Region

End Class
