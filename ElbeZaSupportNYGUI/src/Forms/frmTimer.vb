' Lists timer records from the case manager's TimerBO data view in a grid and lets the user add or
' delete them. The constructor builds the tool strip and grid inside the pnlMain panel.
' RefreshTimerGrid then fetches the data provider plugin on first use, binds the data view through
' a BindingSource and applies a default date sort. When the grid binds, InitializeLayout hides
' every column, shows four chosen ones, puts a delete button column in front and adds a fixed
' total of time spent. Add and delete call TimerBO directly, and the delete path then raises
' AfterCellUpdate.
Option Strict On
Option Explicit On

#Region " References "

Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.BO
Imports System.ComponentModel
Imports ElbeZa.SupportNY.Common
Imports Infragistics.shared
Imports Infragistics.Win.UltraWinGrid


#End Region

Namespace Forms
Public Class frmTimer

#Region " Consts "

    Public Event OnTimerChanged()
    ''' <summary>
    ''' Raised from the Finally block of the delete handler. It fires after a confirmed delete, a
    ''' declined prompt or a failed delete alike.
    ''' </summary>
    Public Event AfterCellUpdate()

    ''' <summary>
    ''' Matched against ToolStripItem.Name in ItemClicked, so it must equal the name given to the
    ''' Add item.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    ''' <summary>
    ''' Serves as the key of the inserted button column, which the click handler matches on. It is
    ''' also the caption of the confirmation box.
    ''' </summary>
    Private Const ColDelete As String = "Delete"
    ''' <summary>
    ''' Looked up by name in the form's Controls. If no such control exists, the indexer returns
    ''' Nothing and adding the tool strip or grid fails.
    ''' </summary>
    Private Const MainPanel As String = "pnlMain"

#End Region

#Region " Fields "

    ''' <summary>
    ''' Left Nothing until the first RefreshTimerGrid, which also creates TimerDataBinder_ and
    ''' CaseManager_. The three are set together.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

#Region " Controls "

    Private WithEvents ToolStripGrid_ As ToolStrip

    Private WithEvents grdTimer_ As UltraGrid
    Private WithEvents TimerDataBinder_ As BindingSource

#End Region

#Region " column width and caption "
    ''' <summary>
    ''' Serves as both the grid column key and the summary key, so the summary can be fetched again
    ''' by this name.
    ''' </summary>
    Private Const c_TimeSpent As String = "TimeSpent"
#End Region

#End Region

#Region " Properties "
#End Region

#Region " Constructors "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.InitControl()
        ' Must follow InitControl, because RefreshTimerGrid assigns grdTimer_.DataSource and reads
        ' its bands.
        Me.RefreshTimerGrid()
    End Sub

#End Region

#Region " Methods "

    Private Sub InitControl()

        InitGridToolStrip()

        InitTimerGrid()
    End Sub

    Private Sub InitGridToolStrip()

        ToolStripGrid_ = New ToolStrip()


        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        Dim toolStripItem As ToolStripItem
        toolStripItem = ToolStripGrid_.Items.Add("Add New", Registrar.Instance().GetImage("imgAdd"))
        toolStripItem.Name = MenuAdd


        Me.Controls(MainPanel).Controls.Add(ToolStripGrid_)
    End Sub

    Private Sub InitTimerGrid()
        If Me.Controls.Contains(grdTimer_) Then
            Me.Controls.Remove(grdTimer_)
        End If

        grdTimer_ = New UltraGrid()
        InitGrid(Me.grdTimer_)

        Me.Controls(MainPanel).Controls.Add(grdTimer_)

        With grdTimer_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
            .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            .Dock = DockStyle.Fill
            .DisplayLayout.TabNavigation = TabNavigation.NextControlOnLastCell
            .DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti
            ' Dock order follows z-order. Bringing the Fill-docked grid to the front lets it take
            ' the space left under the Top-docked tool strip instead of sitting beneath it.
            .BringToFront()
        End With
    End Sub

    Private Sub RefreshTimerGrid()

        ' Runs only on the first call. Later calls reuse the provider, binder and case manager and
        ' only re-point the data source.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance. _
                                            GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), _
                                                         IDataProvider)
            TimerDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager
        End If

        ' Each call binds a freshly fetched data view, and the grid follows it through the
        ' BindingSource.
        TimerDataBinder_.DataSource = CaseManager_.TimerBO.GetDataView
        'init grid data source
        grdTimer_.DataSource = TimerDataBinder_
        SortByDate()
    End Sub

    Private Sub SortByDate()

        Dim band As UltraGridBand = Me.grdTimer_.DisplayLayout.Bands(0)

        ' Sorts only when no sort exists yet, so a sort the user chose by clicking headers
        ' (SortMulti) survives a refresh. After the ascending Date sort, row 0 is the earliest
        ' record, and it becomes the active row.
        If (band.SortedColumns.Count = 0) Then
            band.Columns("Date").SortIndicator = SortIndicator.Ascending

            If (Me.grdTimer_.Rows.Count > 0) Then
                Me.grdTimer_.ActiveRow = Me.grdTimer_.Rows(0)
            End If
        End If

    End Sub


    Private Sub grdTimer__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdTimer_.ClickCellButton

        Select Case e.Cell.Column.Key

            Case ColDelete

                Try

                    Dim strMsg As String = "Delete selected record. Continue?"

                    ' Button2 (No) is the default, so pressing Enter on the prompt does not
                    ' delete.
                    If MessageBox.Show(strMsg, ColDelete, _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question, _
                        MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        Dim dataRow As DataRow
                        ' The record comes from the binding source's current item. If that item is
                        ' Nothing or not a DataRowView, an exception is raised here, and the Catch
                        ' below reports it.
                        dataRow = DirectCast(Me.TimerDataBinder_.Current, DataRowView).Row

                        ' TimerID must hold a Guid. A DBNull or other value makes the conversion
                        ' throw, and the error is shown instead of deleting.
                        Dim id As Guid = CType(dataRow.Item("TimerID"), Guid)
                        ' call the delete method of the case data
                        ' object
                        CaseManager_.TimerBO.Delete(id)
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    RaiseEvent AfterCellUpdate()
                End Try

        End Select
    End Sub

    Private Sub grdTimer__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdTimer_.InitializeLayout

        With e.Layout.Bands(0)

            ' hide columns
            With .Columns

                Dim column As UltraGridColumn

                ' Hides every bound column first, so any data view column not listed below stays
                ' invisible. Only the four columns set Hidden = False are shown.
                Dim enumerator As ColumnEnumerator = .GetEnumerator
                While enumerator.MoveNext
                    column = enumerator.Current
                    column.Hidden = True
                End While

                Dim columnDelete As UltraGridColumn
                ' The inserted column holds only the remove icon, so 20 pixels is enough. With
                ' TabStop off, Tab moves past it straight to the data cells.
                columnDelete = .Insert(0, ColDelete)
                columnDelete.Header.Caption = " "
                columnDelete.Header.VisiblePosition = 0
                columnDelete.Style = ColumnStyle.Button
                columnDelete.ButtonDisplayStyle = ButtonDisplayStyle.Always
                columnDelete.CellButtonAppearance.Image = Registrar.Instance().GetImage("imgRemoveSmall")
                columnDelete.Width = 20
                columnDelete.TabStop = False

                Dim columnDate As UltraGridColumn

                columnDate = .Item("Date")
                columnDate.Header.Caption = "Date"
                columnDate.Header.VisiblePosition = 1
                columnDate.Header.Appearance.FontData.Name = "Arial"
                columnDate.Header.Appearance.FontData.SizeInPoints = 9
                columnDate.Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                columnDate.Hidden = False
                columnDate.Width = 90

                Dim columnTimeSpent As UltraGridColumn

                columnTimeSpent = .Item(c_TimeSpent)
                columnTimeSpent.Header.Caption = "Time Spent"
                columnTimeSpent.Header.VisiblePosition = 2
                columnTimeSpent.Header.Appearance.FontData.Name = "Arial"
                columnTimeSpent.Header.Appearance.FontData.SizeInPoints = 9
                columnTimeSpent.Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                columnTimeSpent.Hidden = False
                columnTimeSpent.Width = 75
                columnTimeSpent.CellAppearance.TextHAlign = HAlign.Right
                ' The display format groups thousands, shows two decimals and puts negatives in
                ' parentheses. For example, 1234.5 shows as "1,234.50" and -2 as "(2.00)". The
                ' input mask allows up to four integer digits and two decimals with locale
                ' separators.
                columnTimeSpent.Format = "#,##0.00;(#,##0.00)"
                columnTimeSpent.MaskInput = "{LOC}nnnn.nn"
                columnTimeSpent.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                columnTimeSpent.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                ' A null prompt character leaves empty mask positions blank instead of showing
                ' placeholders.
                columnTimeSpent.PromptChar = ControlChars.NullChar

                Dim columnUserName As UltraGridColumn

                columnUserName = .Item("UserName")
                columnUserName.Header.Caption = "User Name"
                columnUserName.Header.VisiblePosition = 3
                columnUserName.Header.Appearance.FontData.Name = "Arial"
                columnUserName.Header.Appearance.FontData.SizeInPoints = 9
                columnUserName.Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                columnUserName.Hidden = False
                columnUserName.Width = 120

                Dim columnDescription As UltraGridColumn

                columnDescription = .Item("Description")
                columnDescription.Header.Caption = "Description"
                columnDescription.Header.VisiblePosition = 4
                columnDescription.Header.Appearance.FontData.Name = "Arial"
                columnDescription.Header.Appearance.FontData.SizeInPoints = 9
                columnDescription.Header.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                columnDescription.Hidden = False
                columnDescription.Width = 170

            End With

            'Totals
            e.Layout.Override.SummaryFooterAppearance.BackGradientStyle = GradientStyle.Vertical
            ' BottomFixed keeps the total visible while the rows scroll.
            e.Layout.Override.SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
            e.Layout.Override.SummaryValueAppearance.BackColor = System.Drawing.SystemColors.InactiveCaptionText
            e.Layout.Override.SummaryValueAppearance.ForeColor = System.Drawing.Color.Black
            e.Layout.Override.SummaryFooterAppearance.BackColor = System.Drawing.SystemColors.InactiveCaptionText
            e.Layout.Override.SummaryFooterAppearance.ForeColor = System.Drawing.Color.Black

            e.Layout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.SummaryFooterCaptionAppearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            e.Layout.Override.SummaryFooterCaptionAppearance.ForeColor = System.Drawing.Color.Black

            e.Layout.Bands(0).SummaryFooterCaption = "Total Time Spent"
            ' Sums TimeSpent across the rows and places the total under that column. Adding it
            ' under the key c_TimeSpent lets the next two lines look it up.
            e.Layout.Bands(0).Summaries.Add(c_TimeSpent, Infragistics.Win.UltraWinGrid.SummaryType.Sum, e.Layout.Bands(0).Columns(c_TimeSpent), SummaryPosition.UseSummaryPositionColumn)
            ' Unlike the cell format, this format has no grouping or parentheses. A total of
            ' 1234.5 shows as "1234.50" and -2 as "-2.00".
            e.Layout.Bands(0).Summaries(c_TimeSpent).DisplayFormat = "{0:#0.00}"
            e.Layout.Bands(0).Summaries(c_TimeSpent).Appearance.TextHAlign = HAlign.Right

        End With
    End Sub

    Private Sub grdTimer__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTimer_.KeyDown
        GridKeyDown(Me.grdTimer_, sender, e)
    End Sub

    Private Sub grdTimer__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTimer_.KeyUp
        GridKeyUp(Me.grdTimer_, sender, e)
    End Sub

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim strForm As String = ""

        Select Case e.ClickedItem.Name

            Case MenuAdd

                ' Any exception from AddNew is shown to the user rather than rethrown.
                Try
                    'delegate to the business object
                    CaseManager_.TimerBO.AddNew()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing raises FormClosing, which saves the settings.
        Me.Close()
    End Sub

    Private Sub frmTimer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any error while saving is swallowed, so the form closes regardless.
            My.Settings.Save()
        Catch ex As Exception
            'Ignore
        End Try
    End Sub

    Private Sub frmTimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

        Catch ex As Exception
            'Ignore
        End Try
    End Sub

#End Region

End Class

End Namespace
