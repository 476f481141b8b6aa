' Shows a case's gross income items in a grid with Payor and Receiver value columns, plus a notes
' box, and adds footer totals for gross federal and gross state taxable income. The constructor
' builds a top tool strip and the grid. The Load handler then gets the data provider and case
' manager once. RefreshControl binds the gross items, then binds the notes, then rebuilds the
' footer summaries, and it needs Load to have run first. Grid events decide which value cells can
' be edited, set the provider's change flag during edits, and run the export after the user
' confirms it.
Imports ElbeZa.CDF.BO
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CDF.Enum

Namespace Controls

    Partial Public Class CaseIncome
        Implements ICDFControl

        ''' <summary>
        ''' Used both as the button's text and as its Name, so the click handler can match the
        ''' button by Name.
        ''' </summary>
        Private Const MenuExportFromCIS As String = "Export Data to CIS"

        ''' <summary>
        ''' Stays Nothing until the first Load, so any call that uses it before Load, such as
        ''' RefreshControl, fails.
        ''' </summary>
        Private moDataProvider_ As ElbeZa.CDF.Data.IDataProvider
        Private CaseManager_ As CaseManager

        Private WithEvents ToolStripGrid_ As ToolStrip
        Private WithEvents grdItems_ As UltraGrid
        Private WithEvents ItemsDataBinder_ As BindingSource

        ''' <summary>
        ''' InitControl runs after InitializeComponent because it adds controls to grpIncome, which
        ''' the designer creates.
        ''' </summary>
        Public Sub New()
            'This call is required by the Windows Form Designer.
            InitializeComponent()

            InitControl()
        End Sub

        Private Sub CaseIncome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The guard makes the lookup run only on the first Load, so a later Load keeps the
            ' same provider, binder and case manager.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = _
                    CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), ElbeZa.CDF.Data.IDataProvider)
                ItemsDataBinder_ = New BindingSource
                CaseManager_ = moDataProvider_.CaseManager
            End If

        End Sub

#Region " Control Utilities "
        ''' <summary>
        ''' The notes text box is bound to the IncomeNotes property of the provider's case manager.
        ''' </summary>
        Private Sub MapScreenControls()
            With txtNotes
                ' Clearing first stops a repeated refresh from adding a second Text binding, which
                ' WinForms rejects.
                .DataBindings.Clear()

                ' With OnPropertyChanged, each edit is written to IncomeNotes at once instead of
                ' when the box loses focus.
                .DataBindings.Add("Text", moDataProvider_.CaseManager, "IncomeNotes", False, DataSourceUpdateMode.OnPropertyChanged)

            End With
        End Sub
#End Region

#Region " ICDFControl implementation "
        ''' <summary>
        ''' The order matters: the grid gets its data source first, so its band and columns exist
        ''' before the summaries look up columns by key.
        ''' </summary>
        Public Sub RefreshControl() Implements ICDFControl.RefreshControl
            RefreshCaseDataItemsGrid()

            Me.MapScreenControls()

            Me.AddGridSummary()
        End Sub
#End Region

#Region " Summary utility "
        ''' <summary>
        ''' Rebuilds the footer from scratch on every refresh, with the federal block added before
        ''' the state block.
        ''' </summary>
        Private Sub AddGridSummary()
            Dim band As UltraGridBand = grdItems_.DisplayLayout.Bands(0)

            With band
                ' Removing the old summaries keeps repeated refreshes from adding a second set
                ' under the same keys.
                If .Summaries.Count > 0 Then
                    .Summaries.Clear()
                End If

                ' The footer caption area is turned on but given empty text, so only the custom
                ' caption summaries label the totals.
                .SummaryFooterCaption = ""

                With grdItems_.DisplayLayout.Override
                    .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.True
                    .SummaryDisplayArea = SummaryDisplayAreas.BottomFixed

                End With

                Me.AddFedGrossIncomeGridSummary(band)
                Me.AddStateGrossIncomeGridSummary(band)
            End With

        End Sub

        ''' <summary>
        ''' Adds four summaries, one under each visible column: a caption under the description,
        ''' totals for payor and receiver, and a blank styled cell under Notes.
        ''' </summary>
        Private Sub AddFedGrossIncomeGridSummary(ByVal band As Infragistics.Win.UltraWinGrid.UltraGridBand)
            'not centered, caption look
            With band.Summaries.Add("GFTICaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("DataItemDesc"), _
                     Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
                .DisplayFormat = "Gross Federal Taxable Income: "

                With .Appearance
                    .ForeColor = Color.DarkBlue
                    .BackColor = Color.White
                End With
            End With

            With band.Summaries.Add("PayorFedGrossIncome", _
                              Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                              New FedCategoryTotalSummary(CaseManager_.Payor, CDFEnum.Category.Gross), _
                              band.Columns("PayorValue"), _
                              Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, _
                              band.Columns("PayorValue"))
                ' A positive total such as 12345.6 shows as "12,346", and -500 shows as "(500)".
                .DisplayFormat = "{0:#,##0;(#,##0)}"
                .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End With

            With band.Summaries.Add("ReceiverFedGrossIncome", _
                              Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                              New FedCategoryTotalSummary(CaseManager_.Receiver, CDFEnum.Category.Gross), _
                              band.Columns("ReceiverValue"), _
                              Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, _
                              band.Columns("ReceiverValue"))
                .DisplayFormat = "{0:#,##0;(#,##0)}"
                .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End With

            ' Space(1) makes the Notes footer cell show a blank with the same white background as
            ' the caption cell, so the row looks even.
            With band.Summaries.Add("GFTINotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("Notes"), _
                        Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
                .DisplayFormat = Space(1)

                With .Appearance
                    .ForeColor = Color.DarkBlue
                    .BackColor = Color.White
                End With
            End With

        End Sub

        ''' <summary>
        ''' Follows the same four-summary layout as the federal block, but the totals come from
        ''' StateSummary with the GrossIncome type.
        ''' </summary>
        Private Sub AddStateGrossIncomeGridSummary(ByVal band As Infragistics.Win.UltraWinGrid.UltraGridBand)
            'not centered, caption look
            With band.Summaries.Add("SGTICaption", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("DataItemDesc"), _
                                    Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("DataItemDesc"))
                .DisplayFormat = "Gross State Taxable Income: "

                With .Appearance
                    .ForeColor = Color.DarkBlue
                    .BackColor = Color.White
                End With
            End With

            With band.Summaries.Add("PayorStateGrossIncome", _
                              Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                              New StateSummary(CaseManager_.Payor, StateSummary.StateSummaryType.GrossIncome), _
                              band.Columns("PayorValue"), _
                              Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, _
                              band.Columns("PayorValue"))
                .DisplayFormat = "{0:#,##0;(#,##0)}"
                .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End With

            With band.Summaries.Add("ReceiverStateGrossIncome", _
                              Infragistics.Win.UltraWinGrid.SummaryType.Custom, _
                              New StateSummary(CaseManager_.Receiver, StateSummary.StateSummaryType.GrossIncome), _
                              band.Columns("ReceiverValue"), _
                              Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, _
                              band.Columns("ReceiverValue"))
                .DisplayFormat = "{0:#,##0;(#,##0)}"
                .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End With

            With band.Summaries.Add("SGTINotes", Infragistics.Win.UltraWinGrid.SummaryType.Custom, New GridSummaryCaption, band.Columns("Notes"), _
                        Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, band.Columns("Notes"))
                .DisplayFormat = Space(1)

                With .Appearance
                    .ForeColor = Color.DarkBlue
                    .BackColor = Color.White
                End With
            End With

        End Sub
#End Region

#Region " Control Initialization "
        ''' <summary>
        ''' The tool strip is created before the grid.
        ''' </summary>
        Private Sub InitControl()
            Call InitGridToolStrip()

            Call InitDataItemGrid()

        End Sub

        ''' <summary>
        ''' The tool strip is added to this control, not to grpIncome, and docked at the top. It
        ''' starts visible, and RefreshCaseDataItemsGrid decides later whether it is shown.
        ''' </summary>
        Private Sub InitGridToolStrip()
            ToolStripGrid_ = New System.Windows.Forms.ToolStrip

            With ToolStripGrid_
                .Items.Clear()
                .Dock = System.Windows.Forms.DockStyle.Top
            End With


            Dim item0 As System.Windows.Forms.ToolStripSeparator = New System.Windows.Forms.ToolStripSeparator
            ToolStripGrid_.Items.Add(item0)

            ' Menu Export to CIS
            Dim item As System.Windows.Forms.ToolStripItem = _
                                   ToolStripGrid_.Items.Add(MenuExportFromCIS, _
                                   Registrar.Instance().GetImage("imgExport"))
            ' The click handler switches on this Name, so changing the constant changes both the
            ' label and the match.
            item.Name = MenuExportFromCIS
            Me.Controls.Add(ToolStripGrid_)
        End Sub

        Private Sub InitDataItemGrid()
            ' Removing an existing grid first stops a second call from leaving two grids in the
            ' group box.
            If grpIncome.Controls.Contains(grdItems_) Then
                grpIncome.Controls.Remove(grdItems_)
            End If

            grdItems_ = New UltraGrid
            InitGrid(grdItems_)
            Me.grpIncome.Controls.Add(grdItems_)
            With grdItems_
                .Dock = DockStyle.Fill
                ' Docking is laid out in reverse z-order, so bringing the filled grid to the front
                ' lets it take only the space left by other docked controls.
                .BringToFront()

            End With
        End Sub
#End Region

#Region " Load Utilities "
        ''' <summary>
        ''' Binds the Gross category items through the binder, then sets the export button's
        ''' visibility.
        ''' </summary>
        Private Sub RefreshCaseDataItemsGrid()

            BindView(ItemsDataBinder_, CaseManager_.DataItemsObject.FedFicaStateDataItems(CDF.Enum.CDFEnum.Category.Gross))

            ' Setting DataSource raises InitializeLayout and InitializeRow, which configure
            ' columns and per-cell editing.
            grdItems_.DataSource = ItemsDataBinder_

            Dim defaultSettingsBO As CDF.BO.DefaultSettings
            defaultSettingsBO = CaseManager_.DefaultSettingsBO

            Dim SyncWithCIS As Boolean = defaultSettingsBO.DefaultSyncCIS
            ' The button is shown only when CIS sync is on and a file name that is not blank after
            ' trimming is loaded. For example, sync on with a name of "  " hides it. Because of
            ' And, both sides are evaluated even when sync is off.
            ToolStripGrid_.Visible = SyncWithCIS And CaseManager_.LoadedFileName.Trim.Length > 0

        End Sub
#End Region

#Region " Others "
        Private Sub grdItems__AfterExitEditMode(ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles grdItems_.AfterExitEditMode
            ' Together with CellChange, the provider flag is True only from a cell's first change
            ' until that cell leaves edit mode.
            moDataProvider_.UserChangedData = False

        End Sub

        Private Sub grdItems__CellChange(ByVal sender As Object, _
                            ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems_.CellChange
            moDataProvider_.UserChangedData = True

        End Sub

        ''' <summary>
        ''' Every column is hidden first, so only the four keyed columns below show, at positions 0
        ''' to 3, and any other column in the bound data stays hidden.
        ''' </summary>
        Private Sub grdItems__InitializeLayout(ByVal sender As Object, _
                        ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems_.InitializeLayout

            With e.Layout.Bands(0)

                With .Columns
                    Dim column As UltraGridColumn
                    Dim ColEnum As Infragistics.Win.UltraWinGrid.ColumnEnumerator = .GetEnumerator

                    'remove columns that did not get into the grid
                    Do While ColEnum.MoveNext
                        column = ColEnum.Current()

                        column.Hidden = True
                    Loop

                    Dim col As UltraGridColumn

                    col = .Item("DataItemDesc")
                    With col.Header
                        .Caption = "Description"
                        .VisiblePosition = 0
                        .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    End With
                    With col
                        .Hidden = False
                        .Width = 300
                        ' The cells are NoEdit, and this keeps their text black instead of the
                        ' disabled color.
                        .CellAppearance.ForeColorDisabled = Color.Black
                        .CellActivation = Activation.NoEdit
                    End With

                    col = .Item("PayorValue")
                    With col.Header
                        .Caption = "Payor"
                        .VisiblePosition = 1
                        .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    End With
                    With col
                        .Hidden = False
                        .Width = 100
                        .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                        .Format = "#,##0;(#,##0)"
                        ' The mask takes a locale-aware optional minus sign and up to ten digits
                        ' with no decimal part. The format then shows negatives in parentheses.
                        .MaskInput = "{LOC}-nnnnnnnnnn"
                        .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                        .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                        ' Chr(0) as the prompt character means empty mask positions show nothing.
                        .PromptChar = Chr(0)

                    End With

                    col = .Item("ReceiverValue")
                    With col.Header
                        .Caption = "Receiver"
                        .VisiblePosition = 2
                        .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    End With
                    With col
                        .Hidden = False
                        .Width = 100
                        .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                        .Format = "#,##0;(#,##0)"
                        .MaskInput = "{LOC}-nnnnnnnnnn"
                        .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                        .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                        .PromptChar = Chr(0)

                    End With

                    col = .Item("Notes")
                    With col.Header
                        .Caption = "Notes"
                        .VisiblePosition = 3
                        .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    End With

                    With col
                        .Hidden = False
                    End With

                End With

            End With
        End Sub

        ''' <summary>
        ''' Sets edit permission for each value cell once, when a band-0 row is first created. Rows
        ''' that are reinitialized keep their earlier settings until they are created again.
        ''' </summary>
        Private Sub grdItems__InitializeRow(ByVal sender As Object, _
                        ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems_.InitializeRow

            Dim band As UltraGridBand = grdItems_.DisplayLayout.Bands(0)
            Dim DisableRow As Boolean = False

            If Not e.ReInitialize AndAlso e.Row.Band Is band Then

                ' Both value cells start locked. The rules below can only unlock them.
                With e.Row.Cells("PayorValue")
                    .Activation = Activation.NoEdit
                End With

                With e.Row.Cells("ReceiverValue")
                    .Activation = Activation.NoEdit
                End With

                ' When DisableFlag is True, both cells stay locked. The flags are read by
                ' converting the cells' display text, so the text must convert to a Boolean.
                If Not CBool(e.Row.Cells("DisableFlag").Text) Then
                    DisableRow = CBool(e.Row.Cells("FEDFlag").Text) Or _
                        CBool(e.Row.Cells("FICAFlag").Text)

                    ' DisableRow being True unlocks both sides. This happens when either FEDFlag
                    ' or FICAFlag is True.
                    If DisableRow Then
                        e.Row.Cells("PayorValue").Activation = Activation.AllowEdit
                        e.Row.Cells("ReceiverValue").Activation = Activation.AllowEdit
                    Else

                        ' With neither flag set, each side is unlocked only if its own state cell
                        ' has a value. For example, PayorState set and ReceiverState DBNull
                        ' unlocks only Payor.
                        If e.Row.Cells("PayorState").Value IsNot DBNull.Value Then
                            e.Row.Cells("PayorValue").Activation = Activation.AllowEdit
                        End If

                        If e.Row.Cells("ReceiverState").Value IsNot DBNull.Value Then
                            e.Row.Cells("ReceiverValue").Activation = Activation.AllowEdit
                        End If

                    End If
                End If

            End If

        End Sub

        ''' <summary>
        ''' Key handling is passed on together with the grid, so the shared routine acts on this
        ''' grid.
        ''' </summary>
        Private Sub grdItems__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems_.KeyDown
            GridKeyDown(grdItems_, sender, e)
        End Sub

        Private Sub grdItems__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems_.KeyUp
            GridKeyUp(grdItems_, sender, e)
        End Sub

        ''' <summary>
        ''' Only a click on the button named MenuExportFromCIS is handled. Clicks on the separator
        ''' or other items fall through.
        ''' </summary>
        Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
                            Handles ToolStripGrid_.ItemClicked
            Dim sMessage As String = ""

            Select Case e.ClickedItem.Name

                Case MenuExportFromCIS
                    Try
                        sMessage = "All income data entered in CIS Support Worksheets " & _
                            "(1: Gross Taxable Income form) will be replaced by data from Divorce Financials." & vbCrLf & _
                            "Divorce Financials file will be saved. Continue?"

                        ' Button2 (No) is the default, so pressing Enter cancels instead of
                        ' starting the replacement the message warns about.
                        If MessageBox.Show(sMessage, MenuExportFromCIS, _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                            Cursor.Current = Cursors.WaitCursor

                            ' The success message shows only if this call returns without
                            ' throwing. An exception skips it and shows the error text.
                            OnImportExport(CDFEnum.ImportExport.ExportIncome)

                            MessageBox.Show("Data Successfully Transferred.")
                        End If
                    Catch ex As Exception
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                    Finally
                        ' Finally puts the cursor back whether the export succeeds, fails or is
                        ' cancelled.
                        Cursor.Current = Cursors.Default
                    End Try

            End Select

        End Sub

#End Region

    End Class

End Namespace
