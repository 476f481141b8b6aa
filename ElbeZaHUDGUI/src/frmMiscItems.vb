' Edits one group of miscellaneous line items of a Purchase, picked by a group and party pair, in
' an Infragistics grid bound through a BindingSource to a DataView from the purchase's
' GroupMiscItems object. The constructor builds the toolstrip and grid, and Load binds the data
' and only then adds the summary footer, which needs the bound columns. Cell edits, adds and
' deletes set a shared dirty flag. OK saves and Cancel discards, each clearing that flag, and
' FormClosing offers to save if the flag is still set. Print buttons open modal previews for the
' same purchase.
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.BO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frmMiscItems

  ''' <summary>
  ''' MenuAdd is matched against the clicked item's Name. ColDelete is both the key of the unbound
  ''' button column and the caption of the delete prompt.
  ''' </summary>
  Private Const MenuAdd As String = "New"
  Private Const ColDelete As String = "Delete"

  Private ParentBO_ As Purchase
  ''' <summary>
  ''' Every read, add, delete, save and cancel goes through this object, always filtered by GrpNum_
  ''' and LineFor_.
  ''' </summary>
  Private WithEvents ItemsBO_ As MiscItems
  Private GrpNum_ As MiscItems.GroupID
  Private LineFor_ As MiscItems.ItemPartyID

  '''	Controls for grid for different grid modes
  Private WithEvents tsItems_ As ToolStrip

  Private WithEvents grdItems_ As UltraGrid
  Private WithEvents ItemsDataBinder_ As BindingSource

  ''' <summary>
  ''' Set by cell edits, adds and deletes. Cleared by a save, a cancel, the close prompt and the end
  ''' of Load.
  ''' </summary>
  Private mbDataChanged As Boolean = False

  ''' <summary>
  ''' InitializeComponent must run first, because the following lines use the designer's
  ''' btnVAItemization and pnlMain_. Data is bound later, in Load.
  ''' </summary>
  Public Sub New(ByVal Parent As Purchase, ByVal GrpNum As MiscItems.GroupID, ByVal LineFor As MiscItems.ItemPartyID)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ParentBO_ = Parent
    GrpNum_ = GrpNum
    LineFor_ = LineFor

    ItemsBO_ = Parent.GroupMiscItems

    ' The VA itemization print is offered only for the L801 group.
    Me.btnVAItemization.Visible = (GrpNum_ = MiscItems.GroupID.L801)

    ItemsDataBinder_ = New BindingSource

    InitGridToolStrip()
    InitItemsGrid()

  End Sub

  ''' <summary>
  ''' Refreshgrid binds the data, which raises InitializeLayout and builds the columns.
  ''' AddGridSummary must follow it, because it looks up the Description and Amount columns. The
  ''' flag is reset so that opening the form alone never prompts on close.
  ''' </summary>
  Private Sub frmMiscItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Text = ItemsBO_.GetHeaderDescription(GrpNum_)

    Refreshgrid()

    AddGridSummary()
    mbDataChanged = False
  End Sub

  ''' <summary>
  ''' Builds a top-docked toolstrip with a single Add New item, whose image comes from Registrar.
  ''' </summary>
  Private Sub InitGridToolStrip()
    tsItems_ = New ToolStrip

    With tsItems_
      .Items.Clear()
      .Dock = DockStyle.Top
    End With

    Dim t As ToolStripItem
    t = tsItems_.Items.Add("Add New", Registrar.Instance().GetImage("imgAdd"))
    t.Name = MenuAdd

    pnlMain_.Controls.Add(tsItems_)

  End Sub
  ''' <summary>
  ''' Any earlier grid is removed first so the panel never holds two. BringToFront makes the
  ''' Fill-docked grid take only the space left below the top-docked toolstrip.
  ''' </summary>
  Private Sub InitItemsGrid()

    If pnlMain_.Controls.Contains(grdItems_) Then
      pnlMain_.Controls.Remove(grdItems_)
    End If

    grdItems_ = New UltraGrid
    InitGrid()
    pnlMain_.Controls.Add(grdItems_)

    With grdItems_
      .DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
      .DisplayLayout.Bands(0).UseRowLayout = True
      .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
      .Dock = DockStyle.Fill
      .BringToFront()
    End With

  End Sub
  ''' <summary>
  ''' Built-in add and delete are off, so rows are added only from the toolstrip and removed only
  ''' through the Delete button column.
  ''' </summary>
  Private Sub InitGrid()
    With grdItems_.DisplayLayout
      With .Override
        .AllowAddNew = AllowAddNew.No
        .AllowDelete = DefaultableBoolean.False

        .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.Word

        .HeaderClickAction = HeaderClickAction.[Select]
        'AutoFit and Sort settings
        .CellPadding = 0
        .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
        .RowSelectors = DefaultableBoolean.True
        'Alternate row setting
        .RowAlternateAppearance.BackColor = Color.LightBlue
        .RowSizing = RowSizing.AutoFixed

      End With

      'other settings
      .TabNavigation = TabNavigation.NextControlOnLastCell
      .Appearance.BackColor = Color.White

    End With

  End Sub

  ''' <summary>
  ''' Asks the business object to add empty rows for this group and party before fetching the view.
  ''' Setting DataSource to Nothing before reassigning the same binder forces the grid to rebind and
  ''' raise InitializeLayout again.
  ''' </summary>
  Private Sub Refreshgrid()
    ItemsBO_.AddEmptyRows(GrpNum_, LineFor_)

    Dim View As System.Data.DataView = ItemsBO_.GetDataView(GrpNum_, LineFor_)
    ' The binder hands its own filter to the view it is given, so it takes the view's.
    ItemsDataBinder_.Filter = View.RowFilter
    ItemsDataBinder_.DataSource = View
    grdItems_.DataSource = Nothing
    grdItems_.DataSource = ItemsDataBinder_
  End Sub

  ''' <summary>
  ''' The default button is No. Yes saves and No discards through CancelChanges. The flag is cleared
  ''' either way, unless SaveChanges throws, in which case FormClosing cancels the close.
  ''' </summary>
  Private Sub AskForSaveCurrentChanges()
    'save changes if any 
    If mbDataChanged Then
      If MessageBox.Show("Do you want to save changes before closing?", _
                         "Save Changes", MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Question, _
                         MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
        SaveChanges()
      Else
        ItemsBO_.CancelChanges()
      End If
      mbDataChanged = False
    End If

  End Sub

  ''' <summary>
  ''' EndCurrentEdit commits a row edit still in progress before SaveToCache runs. UpdateMainData
  ''' runs even when nothing changed.
  ''' </summary>
  Private Sub SaveChanges()

    If mbDataChanged Then
      ItemsDataBinder_.CurrencyManager.EndCurrentEdit()
      ItemsBO_.SaveToCache()

      mbDataChanged = False
    End If

    ItemsBO_.UpdateMainData(GrpNum_, LineFor_)

  End Sub


  ''' <summary>
  ''' Pushes the active row's edit to the data source as soon as a cell leaves edit mode.
  ''' CellListSelect does the same for dropdown picks.
  ''' </summary>
  Private Sub grdItems__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems_.AfterExitEditMode
    If Not grdItems_.ActiveRow Is Nothing Then
      grdItems_.ActiveRow.Update()
    End If
  End Sub

  Private Sub grdItems__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems_.CellChange
    mbDataChanged = True
  End Sub
  Private Sub grdItems__CellListSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems_.CellListSelect
    If Not grdItems_.ActiveRow Is Nothing Then
      grdItems_.ActiveRow.Update()
    End If
  End Sub

  ''' <summary>
  ''' Only the Delete column acts. The row comes from the binder's Current, and the business object
  ''' deletes it by its LineID Guid. Finally refreshes the grid whether the user declined, the
  ''' delete succeeded or it failed.
  ''' </summary>
  Private Sub grdItems__ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems_.ClickCellButton
    Select Case e.Cell.Column.Key
      Case ColDelete
        Dim sMessage As String
        Dim oRow As DataRow
        Dim LineID As Guid
        Try
          sMessage = "Delete selected record. " & _
                      "Continue?"
          If MessageBox.Show(sMessage, ColDelete, MessageBoxButtons.YesNo _
                     , MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) _
                              = DialogResult.Yes Then

            ' The cast holds because the binder's DataSource is a DataView, so Current is a
            ' DataRowView.
            oRow = CType(ItemsDataBinder_.Current, DataRowView).Row

            LineID = CType(oRow.Item("LineID"), Guid)
            ItemsBO_.Delete(LineID)

            mbDataChanged = True
          End If
        Catch ex As Exception
          MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
          Refreshgrid()
        End Try
    End Select

  End Sub

  ''' <summary>
  ''' Hides every bound column, then shows only the inserted Delete button at position 0,
  ''' Description and Amount. Item throws if either named column is missing from the view.
  ''' </summary>
  Private Sub grdItems__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems_.InitializeLayout
    Dim column As UltraGridColumn
    With e.Layout.Bands(0)
      With .Columns
        Dim eCol As ColumnEnumerator = .GetEnumerator
        While eCol.MoveNext
          column = eCol.Current
          With column
            .Hidden = True

          End With
        End While

        Dim colDeleteButton As UltraGridColumn = .Insert(0, ColDelete)

        With colDeleteButton
          .Header.Caption = " "
          .Header.VisiblePosition = 0
          .Style = ColumnStyle.Button
          .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
          .CellButtonAppearance.Image = Registrar.Instance().GetImage("imgDelete")
          .Width = 15
          .TabStop = False
          .Hidden = False
        End With

        With .Item("Description")
          .Header.Caption = "Description"
          .Header.VisiblePosition = 1
          .Header.Appearance.FontData.Bold = DefaultableBoolean.True
          .Hidden = False
          .CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
          .Width = 300
        End With

        With .Item("Amount")
          .Header.Caption = "Amount"
          .Header.VisiblePosition = 2
          .Header.Appearance.FontData.Bold = DefaultableBoolean.True
          .Hidden = False
          .Width = 80
          .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
          ' Negatives show in parentheses, so -1234.5 displays as (1,234.50). The mask accepts a
          ' sign, up to ten integer digits and two decimals.
          .Format = "#,##0.00;(#,##0.00)"
          .MaskInput = "{LOC}-nnnnnnnnnn.nn"
          .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
          .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
          .PromptChar = ChrW(0)
        End With
      End With
    End With
  End Sub

  ''' <summary>
  ''' The flag is set before AddNew, so it stays set even when AddNew throws and its message is
  ''' shown.
  ''' </summary>
  Private Sub tsItems__ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsItems_.ItemClicked
    Dim sMessage As String = ""
    Select Case e.ClickedItem.Name
      Case MenuAdd
        Try
          mbDataChanged = True
          ItemsBO_.AddNew(GrpNum_, LineFor_)
        Catch ex As Exception
          MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try

    End Select
  End Sub

#Region "grid summary"

  ''' <summary>
  ''' Clears any existing summaries so a repeated call does not add duplicate keys. The footer
  ''' caption is empty but visible, fixed at the bottom.
  ''' </summary>
  Private Sub AddGridSummary()
    Dim band As UltraGridBand

    band = grdItems_.DisplayLayout.Bands(0)
    If band.Summaries.Count > 0 Then
      band.Summaries.Clear()
    End If

    band.SummaryFooterCaption = ""

    With grdItems_.DisplayLayout.Override
      .SummaryFooterCaptionVisible = DefaultableBoolean.True
      .SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
    End With

    ' Add total summary caption and result for currency column
    AddTotalGridSummary(band)
  End Sub

  ''' <summary>
  ''' Adds two custom summaries. The first puts a label under Description. Its DisplayFormat has no
  ''' placeholder, so it always reads "Total: " whatever GridSummaryCaption returns.
  ''' </summary>
  Private Sub AddTotalGridSummary(ByVal band As UltraGridBand)
    Dim ssummary As SummarySettings

    ssummary = band.Summaries.Add("TotalCaption", _
                                  SummaryType.Custom, _
                                  New GridSummaryCaption, _
                                  band.Columns("Description"), _
                                  SummaryPosition.Right, _
                                  band.Columns("Description"))
    With ssummary
      .DisplayFormat = "Total: "
      With .Appearance
        .TextHAlign = HAlign.Right
        .ForeColor = Color.DarkBlue
        .BackColor = Color.White
      End With
    End With

    ' Add total summary result and format it
    ssummary = band.Summaries.Add("GrpTotAmt", _
                                  SummaryType.Custom, _
                                  New MISummary(ItemsBO_, GrpNum_, LineFor_), _
                                  band.Columns("Amount"), _
                                  SummaryPosition.Right, band.Columns("Amount"))
    With ssummary
      ' A total of -250 displays as (250.00).
      .DisplayFormat = "{0:#,##0.00;(#,##0.00)}"
      .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    End With

  End Sub

#End Region

  ''' <summary>
  ''' SaveChanges clears the flag, so the closing prompt does not appear. If the save throws, the
  ''' form stays open and shows the message.
  ''' </summary>
  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Try
      SaveChanges()
      Me.Close()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
    End Try
  End Sub

  ''' <summary>
  ''' The flag is cleared after CancelChanges so that closing does not ask to save the discarded
  ''' edits.
  ''' </summary>
  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Try
      ItemsBO_.CancelChanges()
      mbDataChanged = False

      Me.Close()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
    End Try
  End Sub

  ''' <summary>
  ''' If the prompt or the save throws, the close is cancelled so the form and its edits stay open.
  ''' </summary>
  Private Sub frmMiscItems_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    Try
      AskForSaveCurrentChanges()
    Catch ex As Exception
      e.Cancel = True
      MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
    End Try
  End Sub

  ''' <summary>
  ''' Shows a modal preview for this purchase, group and party, and Using disposes it. The cursor is
  ''' reset before the message box and again in Finally.
  ''' </summary>
  Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
    Try
      Cursor.Current = Cursors.WaitCursor
      Dim TextControl As Print.IucTxControl = New Print.ucMiscItems(Me.ParentBO_, Me.GrpNum_, Me.LineFor_)
      Using frmPreview As New Print.frmTemplateTextControl(TextControl)
        frmPreview.ShowDialog()
      End Using
    Catch ex As Exception
      Cursor.Current = Cursors.Default
      MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
    Finally
      Cursor.Current = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Same preview flow, but ucMiscItems gets a template file name instead of the group and party.
  ''' The button is visible only for L801.
  ''' </summary>
  Private Sub btnVAItemization_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVAItemization.Click
    Try
      Cursor.Current = Cursors.WaitCursor
      Dim TextControl As Print.IucTxControl = New Print.ucMiscItems(Me.ParentBO_, "801-VA-Itemization.rtf")
      Using frmPreview As New Print.frmTemplateTextControl(TextControl)
        frmPreview.ShowDialog()
      End Using
    Catch ex As Exception
      Cursor.Current = Cursors.Default
      MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
    Finally
      Cursor.Current = Cursors.Default
    End Try
  End Sub


End Class
