' Shows a case's transferred assets in an Infragistics grid, with a toolstrip above it for adding
' records. The constructor stores the case manager and builds the toolstrip and an empty grid.
' Data appears only once RefreshControl runs. On its first call, it fetches the data provider
' plugin, creates the binding source and takes the provider's case manager. Binding the grid fires
' its layout event, which hides every bound column, then shows and formats a chosen few. It also
' adds a delete button column in front and an end-note button column at the end. Row
' initialisation hides values for closed or foreclosure rows and picks each end-note button's
' image.
#Region " Imports "

Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.Data

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

#End Region

Namespace Controls
    Public Class ucAssetsTransferred

#Region " Declarations "

    Public Event OnAssetsTransferredChanged()
    ''' <summary>
    ''' Raised from the delete button's Finally block, so listeners hear of it whether the user
    ''' confirmed, declined or the delete failed.
    ''' </summary>
    Public Event AfterCellUpdate()
    Private Const MenuAdd As String = "Add"
    Private Const ColDelete As String = "Delete"
    Private Const ColEndNote As String = "EndNote"

    ''' <summary>
    ''' Stays Nothing until the first refresh, and GetStatusList depends on it, so the grid layout
    ''' can only be built after that refresh has set it.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.SupportNY.Data.IDataProvider
    ''' <summary>
    ''' Set by the constructor, then replaced on the first refresh by the data provider's own case
    ''' manager.
    ''' </summary>
    Private CaseManager_ As CaseManager

    Private WithEvents ToolStripGrid_ As ToolStrip
    Private WithEvents grdAssetsTransferred_ As UltraGrid
    ''' <summary>
    ''' Created on the first refresh; its Current row is what the delete and end-note buttons act
    ''' on.
    ''' </summary>
    Private WithEvents AssetsTransferredDataBinder_ As BindingSource

#End Region

#Region " Properties "

#End Region

#Region " Constructor "

    Public Sub New(ByVal Manager As CaseManager)

        InitializeComponent()
        CaseManager_ = Manager
        InitControl()

    End Sub

#End Region

#Region " Public Methods "

    Public Sub RefreshControl()

        RefreshAssetsTransferredGrid()

    End Sub

#End Region

#Region " Private Methods "

    Private Sub InitControl()

        InitGridToolStrip()
        InitAssetsTransferredGrid()

    End Sub

    Private Sub InitGridToolStrip()

        Dim MenuItem As ToolStripItem
        ToolStripGrid_ = New ToolStrip
        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        ' The item is later matched by this Name in ItemClicked, not by its caption text.
        MenuItem = ToolStripGrid_.Items.Add("Add New", Registrar.Instance.GetImage("imgAdd"))
        MenuItem.Name = MenuAdd

        Me.Controls.Add(ToolStripGrid_)

    End Sub

    Private Sub InitAssetsTransferredGrid()

        ' Removes an earlier grid if one is present, so calling this again does not leave two
        ' grids on the control.
        If Me.Controls.Contains(grdAssetsTransferred_) Then Me.Controls.Remove(grdAssetsTransferred_)
        grdAssetsTransferred_ = New UltraGrid
        InitGrid(grdAssetsTransferred_)
        Me.Controls.Add(grdAssetsTransferred_)

        With grdAssetsTransferred_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.None
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
            .Dock = DockStyle.Fill
            .DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
            ' WinForms docks controls from the back of the z-order to the front. Bringing the Fill
            ' grid to the front docks it last, so it takes only the space left below the
            ' top-docked toolstrip.
            .BringToFront()

        End With

    End Sub

    Private Sub RefreshAssetsTransferredGrid()

        ' Setup happens once; later calls only rebind the existing binding source to a fresh data
        ' view.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider")
            AssetsTransferredDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager
        End If

        AssetsTransferredDataBinder_.DataSource = CaseManager_.AssetsDebts.AssetsTransferred.GetDataView

        ' Assigning the data source fires InitializeLayout, which loads the status list through
        ' moDataProvider_. That is why this must follow the provider lookup above.
        grdAssetsTransferred_.DataSource = AssetsTransferredDataBinder_

    End Sub

    Private Function GetPayPeriodList() As ValueList

        Dim oList As New ValueList
        Dim oTable As DataTable = moDataProvider_.GetPayPeriodList
        Dim Row As DataRow
        For Each Row In oTable.Rows
            oList.ValueListItems.Add(Row("PayPeriodID"), Row("Description"))
        Next
        Return oList

    End Function
#End Region

#Region " Event handles "

    Private Sub grdAssetsTransferred__ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdAssetsTransferred_.ClickCellButton

        ' Both keys belong to unbound button columns added in InitializeLayout; clicks on other
        ' button cells are ignored.
        Select Case e.Cell.Column.Key
            Case ColDelete
                Try
                    Dim strMessage As String = "Delete selected record. Continue?"
                    ' The default button is No, so pressing Enter does not delete.
                    If MessageBox.Show(strMessage, ColDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        ' The record is found through the binding source's current row rather than
                        ' through e.Cell, and is deleted by its AssetsTransferredID.
                        Dim lAssetsTransferred As DataRow = CType(AssetsTransferredDataBinder_.Current, DataRowView).Row
                        Dim lRecID As Guid = lAssetsTransferred("AssetsTransferredID")
                        CaseManager_.AssetsDebts.AssetsTransferred.Delete(lRecID)
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try
            Case ColEndNote
                ' The record is found the same way as for delete; its ID keys the end note.
                Dim lAssetsTransferred As DataRow = CType(AssetsTransferredDataBinder_.Current, DataRowView).Row
                Dim lRecID As Guid = lAssetsTransferred("AssetsTransferredID")

                AddEditEndNote(lRecID, e.Cell)
        End Select

    End Sub

    Private Sub grdAssetsTransferred__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAssetsTransferred_.InitializeLayout

        With e.Layout.Bands(0)
            Dim Columns As ColumnsCollection = .Columns
            Dim Column As UltraGridColumn
            ' Every bound column starts hidden, so only the columns configured below are shown,
            ' and any extra bound column stays hidden.
            For Each Column In Columns
                Column.Hidden = True
            Next
            ' Inserted at index 0 as an unbound button column. Its caption is a single space, so
            ' the header appears blank.
            With Columns.Insert(0, ColDelete)
                .Header.Caption = " "
                .Header.VisiblePosition = 0
                .Style = ColumnStyle.Button
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                .CellButtonAppearance.Image = Registrar.Instance.GetImage("imgRemoveSmall")
                .Width = 20
                .TabStop = False
            End With

            With .Columns("Description")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Name = "Arial"
                .Header.Appearance.FontData.SizeInPoints = 9
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 235
            End With

            With .Columns("TransferredTo")
                .Header.Caption = "Transferred To & Relationship"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Name = "Arial"
                .Header.Appearance.FontData.SizeInPoints = 9
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 150
            End With

            With .Columns("TransferDate")
                .Header.Caption = "Transfer Date"
                .Header.VisiblePosition = 3
                .Header.Appearance.FontData.Name = "Arial"
                .Header.Appearance.FontData.SizeInPoints = 9
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 100
            End With

            With .Columns("Value")
                .Header.Caption = "Value"
                .Header.VisiblePosition = 4
                .Header.Appearance.FontData.Name = "Arial"
                .Header.Appearance.FontData.SizeInPoints = 9
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 90
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                ' Thousands separators, with negatives in parentheses: 1234567 shows as
                ' "1,234,567" and -1500 shows as "(1,500)".
                .Format = "#,##0;(#,##0)"
                ' The mask allows an optional minus sign and up to nine digits, with literals kept
                ' both on display and on copy.
                .MaskInput = "-nnn,nnn,nnn"
                .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                .PromptChar = ""
            End With

            With .Columns("Status")
                .Header.Caption = "Status"
                .Header.VisiblePosition = 5
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Style = UltraWinGrid.ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.Always
                ' Stores StatusID values and shows their Description in the drop-down.
                .ValueList = GetStatusList()
                .Width = 120
            End With

            ' Added at the end of the collection as an unbound button column; VisiblePosition 6
            ' places it after Status.
            With .Columns.Add(ColEndNote)
                .Header.Caption = ""
                .Header.VisiblePosition = 6
                .Style = UltraWinGrid.ColumnStyle.Button
                .ButtonDisplayStyle = UltraWinGrid.ButtonDisplayStyle.Always
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Width = 20
                .TabStop = False
            End With

        End With

    End Sub

    Private Sub grdAssetsTransferred__InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdAssetsTransferred_.InitializeRow

        Dim oBand As UltraGridBand = grdAssetsTransferred_.DisplayLayout.Bands(0)

        ' Only rows of the top band are adjusted.
        If e.Row.Band Is oBand Then

            Dim nStatus As ALStatusType = CInt(e.Row.Cells("Status").Value)
            ' For example, a row whose status is Closed shows an empty Value cell, while any other
            ' status shows the amount.
            If nStatus = ALStatusType.IsForeclosure Or nStatus = ALStatusType.Closed Then
                e.Row.Cells("Value").Hidden = True
            Else
                e.Row.Cells("Value").Hidden = False
            End If

            Dim lRecID As Guid = e.Row.Cells("AssetsTransferredID").Value
            ' Picks the button image from whether a note already exists for this record.
            RefreshButtonImage(lRecID, e.Row.Cells(ColEndNote))

        End If

    End Sub

    Private Sub grdAssetsTransferred__KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdAssetsTransferred_.KeyDown
        GridKeyDown(grdAssetsTransferred_, sender, e)
    End Sub

    Private Sub grdAssetsTransferred__KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdAssetsTransferred_.KeyUp
        GridKeyUp(grdAssetsTransferred_, sender, e)
    End Sub

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked

        Dim Message As String = ""

        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ' Any exception from adding the record is shown to the user instead of
                    ' propagating out of the toolstrip click.
                    CaseManager_.AssetsDebts.AssetsTransferred.AddNew()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

        End Select

    End Sub

#Region " Change to the specific Row "

    ''' <summary>
    ''' Opens the end-note form modally for the record, passing its ID as a string. The button image
    ''' is refreshed and the grid repainted only when the form returns OK.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal RecID As Guid, ByVal cell As UltraGridCell)
        Try
            ' Using disposes the modal form once ShowDialog returns.
            Using frmNote As New frmEndNote
            With frmNote
                .init(RecID.ToString)
                If .ShowDialog() = DialogResult.OK Then
                    RefreshButtonImage(RecID, cell)
                    grdAssetsTransferred_.Update()
                End If
            End With
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub

    Private Sub RefreshButtonImage(ByVal RecID As Guid, ByVal cell As UltraGridCell)

        ' Trim means a note made only of whitespace still counts as no note and gets the "new"
        ' image.
        If CaseManager_.EndNotes.GetNote(RecID.ToString).Trim.Length > 0 Then
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            cell.ButtonAppearance.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If

    End Sub

#End Region


#Region " Data union "

    ''' <summary>
    ''' Builds the drop-down list for the Status column from the provider's status table. It needs
    ''' moDataProvider_ to be set before the layout event runs.
    ''' </summary>
    Private Function GetStatusList() As ValueList

        Dim oList As New ValueList
        Dim oTable As DataTable = moDataProvider_.GetStatusList
        Dim Row As DataRow
        For Each Row In oTable.Rows
            oList.ValueListItems.Add(Row("StatusID"), Row("Description"))
        Next
        Return oList

    End Function

#End Region

#End Region
    End Class
End Namespace
