' Hosts a ledger screen for one settlement file: it shows header labels bound to the ledger's
' client row and a grid of transactions bound to the ledger's transaction table. A toolstrip and
' menu items act on that data: adding, editing, removing, combining, splitting and printing
' checks, previewing a statement, re-importing the ledger and exporting. A running count of ticked
' grid rows decides which check actions are enabled. Load must run before any handler, because it
' builds LedgerBO_, the bindings, the grid and Msngr. Closing disposes the ledger's data provider
' and then raises OnExit so the host can react.
Imports ElbeZa.Ledger.BO
Imports ElbeZa.Data.HUD.BO

Public Class Ledger
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised only when re-importing the ledger fails, after the error message has been shown.
    ''' </summary>
    Public Event OnHardError()
    ''' <summary>
    ''' Raised by CloseLedger after the ledger's data provider has been disposed, so handlers should
    ''' not touch LedgerBO_ afterwards.
    ''' </summary>
    Public Event OnExit()

    ''' <summary>
    ''' Key of the unbound checkbox column that is inserted into the grid; every check action reads
    ''' its ticked state.
    ''' </summary>
    Private Const colSelect As String = "Select"
    Private Const colDebit As String = "Payment"
    Private Const colCredit As String = "Deposit"
    Private Const colReference As String = "Reference"
    ''' <summary>
    ''' Each menu constant is used as the Name of a toolstrip item, and ItemClicked switches on that
    ''' Name. The Add item shows different text ("Add Transaction") but still has the Name "New".
    ''' </summary>
    Private Const MenuAdd As String = "New"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuRemove As String = "Remove"
    Private Const MenuCombine As String = "Combine"
    Private Const MenuSplitCheck As String = "Split Check"
    Private Const MenuPrintCheck As String = "Print Check"
    Private Const MenuPreview As String = "Ledger Statement"
    Private Const MenuInitRetrieve As String = "Re-Import Ledger"

    Private Const LEDGER_DEMO_MSG As String = "Ledger module is not licensed. Please call Contoso Systems at 800-555-0100."
    Private Const EXPORT_DEMO_MSG As String = "Export to trust module is not licensed. Please call Contoso Systems at 800-555-0100."

    Private WithEvents grdTransactions_ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents toolStripTrans As ToolStrip
    Private WithEvents frmTransDetail As TransDetail
    Private WithEvents frmSplitCheck As SplitCheck

    Private LedgerBO_ As ElbeZa.Ledger.BO.Ledger
    Private WithEvents TransBinderSource As BindingSource
    Private WithEvents ClientBinderSource As BindingSource
    ''' <summary>
    ''' Running count of ticked rows. It is kept up to date by the cell and row handlers and is read
    ''' only through SelectedRecordCount.
    ''' </summary>
    Private mSelectedRecCount As Integer
    ''' <summary>
    ''' These three bindings are kept in fields so that their Format events can reformat the totals
    ''' labels.
    ''' </summary>
    Private WithEvents DiffAmtBinding As System.Windows.Forms.Binding
    Private WithEvents DepAmtBinding As System.Windows.Forms.Binding
    Private WithEvents PayAmtBinding As System.Windows.Forms.Binding
    ''' <summary>
    ''' Module status read once in Load. PrintCheck, PreviewLedgerSummary and the report viewer
    ''' check it for Demo.
    ''' </summary>
    Private mLedgerLicStatus As HUDKey.clsMain.HUDModStatus

    Private LoadedFile As String = ""
    Private MType_ As ElbeZa.Ledger.BO.Ledger.MortgageType
    Dim HUDLic_ As HUDKey.clsMain

    ''' <summary>
    ''' Stores the file path and mortgage type only. The ledger object itself is built later, in
    ''' Load.
    ''' </summary>
    Public Sub New(ByVal FileName As String, ByVal Mortgage_Type As ElbeZa.Ledger.BO.Ledger.MortgageType)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        gDataProvider = New Elbeza.Data.HUD.DataProvider
        LoadedFile = FileName
        MType_ = Mortgage_Type
        HUDLic_ = New HUDKey.clsMain

    End Sub

    Public ReadOnly Property CurrentFile() As String
        Get
            Return LoadedFile
        End Get
    End Property

    Public Sub ExportToTrust()
        Dim f As New SaveFileDialog()
        Dim sLedgerFileName As String = ""
        ' Drops the last four characters to suggest a default name, so "loan.abc" becomes "loan".
        ' Paths of four characters or fewer leave the suggestion empty.
        If LoadedFile.Trim.Length > 4 Then sLedgerFileName = LoadedFile.Substring(0, LoadedFile.Trim.Length - 4)
        With f
            .DefaultExt = ".2TR"
            .FileName = sLedgerFileName
            .Filter = "Easy Trust (*.2TR)|*.2TR"
            .RestoreDirectory = True
            .Title = "Trust Export File Name"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Writes the export only if the user confirmed a target file, and then reports
                ' success.
                LedgerBO_.ExportToTrust(.FileName)
                MessageBox.Show("Export to Trust complete.")
            End If
        End With
    End Sub

    Private Sub ExportToQB()
        Try
            ' Any failure from the messenger is shown to the user rather than rethrown.
            Msngr.launchExportQB(LoadedFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try


    End Sub

    ''' <summary>
    ''' The order of steps matters here. The toolstrip and grid must exist before data is bound.
    ''' LedgerBO_ must exist before MapClientScreenControls reads its Client table. SetMenuItems
    ''' must run after binding, because it reads TransBinderSource.Count.
    ''' </summary>
    Private Sub Ledger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            InitToolStrip()
            InitTransactionsGrid()
            TransBinderSource = New BindingSource()
            LedgerBO_ = New ElbeZa.Ledger.BO.Ledger(LoadedFile, MType_)
            MapClientScreenControls()
            TransBinderSource.DataSource = LedgerBO_.Transactions.DataTable
            grdTransactions_.DataSource = TransBinderSource
            SetMenuItems()
            ' The QB export menu item is enabled only for purchase mortgages.
            Me.ExpToQBToolStripMenuItem.Enabled = MType_ = ElbeZa.Ledger.BO.Ledger.MortgageType.Purchase

            ' Relabels the exit item according to the file type the ledger reports. Other file
            ' types keep the designer text.
            Select Case LedgerBO_.GetFileType()
                Case ElbeZa.Ledger.BO.Ledger.FileType.PurchaseFile
                    Me.ExitToolStripMenuItem.Text = "Close && Open Purchase"
                Case ElbeZa.Ledger.BO.Ledger.FileType.RefinanceFile
                    Me.ExitToolStripMenuItem.Text = "Close && Open Refinance"
            End Select
            mLedgerLicStatus = HUDLic_.GetModuleStatus(HUDKey.clsMain.enumHudModule.eLedger, "", "")
            ' In Demo mode this only warns. Printing checks is blocked later, in PrintCheck.
            If mLedgerLicStatus = HUDKey.clsMain.HUDModStatus.Demo Then
                MessageBox.Show(LEDGER_DEMO_MSG, "License Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            Dim f As New IO.FileInfo(Me.CurrentFile)
            Registrar.Instance.Shell.SetTitle(String.Format("{0} [Ledger]", f.Name))
        Catch ex As Exception
            ' Rethrows to the host. The Finally block still restores the cursor and creates Msngr.
            Throw
        Finally
            Me.Cursor = Cursors.Default
            ' Initialize the LedgerMessenger for integrating quickbooks
            Msngr = New LedgerMessenger(Me)

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the shell title from the name part of CurrentFile, so a path like C:\files\loan.abc
    ''' gives "loan.abc [Ledger]".
    ''' </summary>
    Public Sub refreshTitle()
        Dim f As New IO.FileInfo(Me.CurrentFile)
        Registrar.Instance.Shell.SetTitle(String.Format("{0} [Ledger]", f.Name))
    End Sub

    Private Property SelectedRecordCount() As Integer
        Get
            ' Reads a negative count as 0, so one decrement too many cannot turn the Combine,
            ' Split and Print items on or off wrongly.
            Return IIf(mSelectedRecCount > 0, mSelectedRecCount, 0)
        End Get
        Set(ByVal Value As Integer)
            mSelectedRecCount = Value
            ' Every assignment refreshes the check actions, so callers only need to set the count.
            SetSelectedTransMenu()
        End Set
    End Property

    Private Sub SetMenuItems()
        With toolStripTrans
            ' Edit and Remove need at least one row in the bound view. An empty ledger disables
            ' both.
            .Items.Item(MenuEdit).Enabled = TransBinderSource.Count > 0
            .Items.Item(MenuRemove).Enabled = TransBinderSource.Count > 0
        End With
    End Sub

    Private Sub SetSelectedTransMenu()
        With toolStripTrans
            ' Combine needs two or more ticked rows, Split exactly one, and Print at least one.
            ' For example, a count of 1 enables Split and Print but not Combine.
            .Items.Item(MenuCombine).Enabled = SelectedRecordCount > 1
            .Items.Item(MenuSplitCheck).Enabled = SelectedRecordCount = 1
            .Items.Item(MenuPrintCheck).Enabled = SelectedRecordCount > 0
        End With
    End Sub

    Private Sub InitToolStrip()
        toolStripTrans = New ToolStrip
        toolStripTrans.Dock = DockStyle.Top
        toolStripTrans.BringToFront()
        Me.pnlTransactions.Controls.Add(toolStripTrans)
        With toolStripTrans
            .BackColor = System.Drawing.Color.LightBlue
            .BringToFront()
            Dim ToolStripItem_ As ToolStripItem
            ' Items are looked up later by Name, so each Name must match the constant that
            ' ItemClicked and the enable methods use.
            ToolStripItem_ = toolStripTrans.Items.Add(MenuInitRetrieve, CType(My.Resources.LedgerResource.ResourceManager.GetObject("refresh"), System.Drawing.Image))
            ToolStripItem_.Name = MenuInitRetrieve

            Dim separator As New System.Windows.Forms.ToolStripSeparator
            toolStripTrans.Items.Add(separator)

            ToolStripItem_ = toolStripTrans.Items.Add("Add Transaction", CType(My.Resources.LedgerResource.ResourceManager.GetObject("add"), System.Drawing.Image))
            ToolStripItem_.Name = MenuAdd
            ToolStripItem_ = toolStripTrans.Items.Add(MenuEdit, CType(My.Resources.LedgerResource.ResourceManager.GetObject("edit"), System.Drawing.Image))
            ToolStripItem_.Name = MenuEdit
            ToolStripItem_ = toolStripTrans.Items.Add(MenuRemove, CType(My.Resources.LedgerResource.ResourceManager.GetObject("delete"), System.Drawing.Image))
            ToolStripItem_.Name = MenuRemove

            separator = New System.Windows.Forms.ToolStripSeparator
            toolStripTrans.Items.Add(separator)

            ToolStripItem_ = toolStripTrans.Items.Add(MenuCombine, CType(My.Resources.LedgerResource.ResourceManager.GetObject("combineChk"), System.Drawing.Image))
            ToolStripItem_.Name = MenuCombine
            ' The check actions start disabled and are enabled only through SelectedRecordCount.
            ToolStripItem_.Enabled = False
            ToolStripItem_ = toolStripTrans.Items.Add(MenuSplitCheck, CType(My.Resources.LedgerResource.ResourceManager.GetObject("split"), System.Drawing.Image))
            ToolStripItem_.Name = MenuSplitCheck
            ToolStripItem_.Enabled = False
            ToolStripItem_ = toolStripTrans.Items.Add(MenuPrintCheck, CType(My.Resources.LedgerResource.ResourceManager.GetObject("checkPrint"), System.Drawing.Image))
            ToolStripItem_.Name = MenuPrintCheck
            ToolStripItem_.Enabled = False

            separator = New System.Windows.Forms.ToolStripSeparator
            toolStripTrans.Items.Add(separator)

            ToolStripItem_ = toolStripTrans.Items.Add(MenuPreview, CType(My.Resources.LedgerResource.ResourceManager.GetObject("report"), System.Drawing.Image))
            ToolStripItem_.Name = MenuPreview
        End With


    End Sub

    ''' <summary>
    ''' Binds each header label's Text to a column of the client table through one BindingSource, so
    ''' all labels follow the same current client row. Clearing first avoids a duplicate Text
    ''' binding if this runs again.
    ''' </summary>
    Private Sub MapClientScreenControls()
        ClientBinderSource = New BindingSource()
        ClientBinderSource.DataSource = LedgerBO_.Client.DataTable
        With Me.lblFileNum
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "FileNum"))
        End With
        With Me.lblSettlementDate
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "SettlementDate"))
        End With
        With Me.lblCurrBuyer1
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "Borrower1"))
        End With
        With Me.lblCurrBuyer2
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "Borrower2"))
        End With
        With Me.lblCurrSeller1
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "Seller1"))
        End With
        With Me.lblCurrSeller2
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "Seller2"))
        End With
        With Me.lblPAddress
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "PAddress"))
        End With
        With Me.lblPCity
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "PCity"))
        End With
        With Me.lblPState
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "PState"))
        End With
        With Me.lblPZip
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "PZip"))
        End With
        With Me.lblCurrSubAcct
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "subAcctNo"))
        End With
        With Me.lblCurrDepCnt
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "DepCnt"))
        End With
        With Me.lblCurrPayCnt
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", ClientBinderSource, "PayCnt"))
        End With
        With Me.lblCurrDepAmt
            .DataBindings.Clear()
            ' The amount bindings are stored so their Format handlers below can replace the raw
            ' value with grouped two-decimal text.
            DepAmtBinding = New Binding("Text", ClientBinderSource, "DepAmt")
            .DataBindings.Add(DepAmtBinding)
        End With
        With Me.lblCurrPayAmt
            .DataBindings.Clear()
            PayAmtBinding = New Binding("Text", ClientBinderSource, "PayAmt")
            .DataBindings.Add(PayAmtBinding)
        End With
        With Me.lblCurrDiffAmt
            .DataBindings.Clear()
            DiffAmtBinding = New Binding("Text", ClientBinderSource, "DiffAmt")
            .DataBindings.Add(DiffAmtBinding)
        End With
    End Sub

    Private Sub InitTransactionsGrid()
        ' Removes any earlier grid before creating a new one, so repeated calls leave one grid in
        ' the panel.
        If pnlTransactions.Controls.Contains(grdTransactions_) Then pnlTransactions.Controls.Remove(grdTransactions_)
        grdTransactions_ = New Infragistics.Win.UltraWinGrid.UltraGrid
        InitGrid(grdTransactions_)
        pnlTransactions.Controls.Add(grdTransactions_)
        With grdTransactions_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitGrid(ByRef grid_ As Infragistics.Win.UltraWinGrid.UltraGrid)
        With grid_.DisplayLayout
            With .Override
                ' Adding and deleting rows directly in the grid is disabled, so these changes go
                ' through the toolstrip and the detail form instead.
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
                .CellPadding = 3
                .ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .RowAlternateAppearance.BackColor = System.Drawing.Color.LightBlue
            End With
            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            .Appearance.BackColor = System.Drawing.Color.White
        End With
    End Sub

    ''' <summary>
    ''' Add opens the detail form with Guid.Empty, and Edit opens it with the current row's transId.
    ''' Any other key does nothing.
    ''' </summary>
    Private Sub AddEditTransaction(ByVal Key As String)
        Dim RecID As Guid = Guid.Empty
        Select Case Key
            Case MenuAdd
            Case MenuEdit
                RecID = GetCurrentRecID()
            Case Else
                Exit Sub
        End Select

        Try
            frmTransDetail = New TransDetail()
            ' Saving or cancelling in the form reaches the OnSaveTransaction and
            ' OnCancelTransaction handlers below, because the field is declared WithEvents.
            frmTransDetail.Init(LedgerBO_.Transactions, RecID, TransDetail.EditType.Normal)
        Catch ex As Exception
            Throw
        Finally
            ' The form is always disposed and the field cleared, even when Init throws, so the
            ' next call starts with a fresh instance.
            If Not frmTransDetail Is Nothing Then
                frmTransDetail.Dispose()
                frmTransDetail = Nothing
            End If
        End Try


    End Sub

    Private Sub PrintCheck()
        Try
            Dim TransID(0) As Guid
            Dim iSelectedChk As Integer
            ' In Demo mode printing stops here after the warning.
            If mLedgerLicStatus = HUDKey.clsMain.HUDModStatus.Demo Then
                MessageBox.Show(LEDGER_DEMO_MSG, "License Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            With Me.grdTransactions_
                Dim row_ As Infragistics.Win.UltraWinGrid.UltraGridRow
                ' Collects the transIds of ticked rows into an array that starts with one slot and
                ' grows by one for each further row. For example, three ticked rows give
                ' TransID(0..2).
                For Each row_ In Me.grdTransactions_.Rows
                    If CBool(row_.Cells(colSelect).Value) Then
                        If iSelectedChk > 0 Then
                            ReDim Preserve TransID(UBound(TransID) + 1)
                        End If
                        TransID(UBound(TransID)) = CType(row_.Cells.Item("transId").Value, System.Guid)
                        iSelectedChk = iSelectedChk + 1
                    End If
                Next
                Dim printDialog As PrintCheckDialog
                If iSelectedChk > 0 Then
                    printDialog = New PrintCheckDialog()
                    Try
                        With printDialog
                            .ShowDialog()
                            ' Prints only if the dialog reports DoPrint, using the check type,
                            ' starting number, printer and paper source chosen there.
                            If .DoPrint Then
                                Dim nPrint As PrintCheck = New PrintCheck()
                                nPrint.PrintReport(LedgerBO_, TransID, .PrintChkType, .StartingCheckNumber, .PrinterName, .DocumentPaperSource)
                                ' Update is called with Nothing, so no transaction IDs are passed
                                ' for removal after printing.
                                LedgerBO_.Transactions.Update(Nothing)
                            End If
                        End With
                    Catch ex As Exception
                        Throw
                    Finally
                        printDialog.Dispose()
                    End Try
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Ticks are cleared whether or not printing happened or failed, which also resets the
            ' count and disables the check actions.
            ClearSelection()
        End Try
    End Sub

    Private Sub SplitCheck()
        Dim Row_ As Infragistics.Win.UltraWinGrid.UltraGridRow
        Try
            ' A form is opened for each ticked row, and any previous instance is disposed first.
            ' The Split item is enabled only when exactly one row is ticked.
            For Each Row_ In grdTransactions_.Rows
                If CBool(Row_.Cells(colSelect).Value) = True Then
                    If Not frmSplitCheck Is Nothing Then
                        frmSplitCheck.Dispose()
                        frmSplitCheck = Nothing
                    End If
                    frmSplitCheck = New SplitCheck()
                    frmSplitCheck.Init(LedgerBO_, CType(Row_.Cells.Item("transId").Value, System.Guid))
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ClearSelection()
        End Try
    End Sub

    ''' <summary>
    ''' Merges the ticked rows into one check draft. The first ticked row supplies the payee, date,
    ''' amount and address. Each later row adds its amount and keeps its ID so it can be removed on
    ''' save. The detail form opens only if at least two rows were merged.
    ''' </summary>
    Private Sub CombineCheck()
        Dim ChkDetail As CheckDetail
        Try
            Dim Row_ As Infragistics.Win.UltraWinGrid.UltraGridRow, drv_ As DataRow, TransId As Guid, _
                FirstRowFlag As Boolean = True, RecordsCombined As Boolean = False, TransIdToRemove(0) As Guid
            For Each Row_ In grdTransactions_.Rows
                If CBool(Row_.Cells(colSelect).Value) Then
                    TransId = CType(Row_.Cells.Item("transId").Value, System.Guid)
                    ' Finds the underlying data row by its key, so the values come from the table
                    ' and not from the grid's formatted cells.
                    drv_ = LedgerBO_.Transactions.DataTable.Rows.Find(TransId)
                    If FirstRowFlag Then
                        FirstRowFlag = False
                        If Not drv_.IsNull("payee") Then ChkDetail.PayeeName = drv_.Item("payee")
                        ChkDetail.CheckDate = drv_.Item("transDate")
                        ChkDetail.Amount = drv_.Item("amount")
                        If Not drv_.IsNull("address1") Then ChkDetail.PayeeAddress.Address1 = drv_.Item("address1")
                        If Not drv_.IsNull("address2") Then ChkDetail.PayeeAddress.Address2 = drv_.Item("address2")
                        If Not drv_.IsNull("city") Then ChkDetail.PayeeAddress.City = drv_.Item("city")
                        If Not drv_.IsNull("stateID") Then ChkDetail.PayeeAddress.StateID = drv_.Item("stateID")
                        If Not drv_.IsNull("zip") Then ChkDetail.PayeeAddress.Zip = drv_.Item("zip")
                    Else
                        ' TransIdToRemove keeps one slot per ticked row. Slot 0 holds the first
                        ' row, and each later row grows the array by one before its ID is stored
                        ' at the upper bound.
                        ReDim Preserve TransIdToRemove(UBound(TransIdToRemove) + 1)
                        RecordsCombined = True
                        ' String.Compare returns a non-zero number when the payees differ, and
                        ' that number reads as True here. A differing payee then blanks the payee
                        ' and the whole address.
                        If String.Compare(ChkDetail.PayeeName, drv_.Item("payee") & "") Then
                            ChkDetail.PayeeName = ""
                            ChkDetail.PayeeAddress.Address1 = ""
                            ChkDetail.PayeeAddress.Address2 = ""
                            ChkDetail.PayeeAddress.City = ""
                            ChkDetail.PayeeAddress.StateID = ""
                            ChkDetail.PayeeAddress.Zip = ""
                        End If
                        ' Running total rounded to two decimals. For example, 100 plus 50.25 gives
                        ' "150.25".
                        ChkDetail.Amount = Format(ChkDetail.Amount + drv_.Item("amount"), "0.00")
                    End If
                    TransIdToRemove(UBound(TransIdToRemove)) = TransId
                End If
            Next
            If RecordsCombined Then
                ChkDetail.TransID = TransIdToRemove
                frmTransDetail = New TransDetail()
                ' The form receives the merged draft together with all the IDs. On save,
                ' OnSaveTransaction passes those IDs on to Update.
                frmTransDetail.Init(LedgerBO_.Transactions, ChkDetail)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not frmTransDetail Is Nothing Then
                frmTransDetail.Dispose()
                frmTransDetail = Nothing
            End If
            ClearSelection()
        End Try
    End Sub

    Private Sub PreviewLedgerSummary()
        ' Unlike PrintCheck, the Demo warning does not stop the preview. The license status is
        ' passed on to the viewer.
        If mLedgerLicStatus = HUDKey.clsMain.HUDModStatus.Demo Then MessageBox.Show(LEDGER_DEMO_MSG, "License Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Try
            Me.Cursor = Cursors.WaitCursor
            Using rptViewer As New ReportViewer(LedgerBO_, ReportViewer.LedgerReportName.Summary, mLedgerLicStatus)
                rptViewer.ShowDialog()
            End Using
        Catch ex As Exception
            Throw
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Unticks every row and sets the count to 0, which disables Combine, Split and Print.
    ''' </summary>
    Private Sub ClearSelection()
        With grdTransactions_
            Dim row_ As Infragistics.Win.UltraWinGrid.UltraGridRow
            For Each row_ In Me.grdTransactions_.Rows
                If CBool(row_.Cells(colSelect).Value) = True Then
                    row_.Cells(colSelect).Value = False
                End If
            Next
            SelectedRecordCount = 0
        End With
    End Sub

    ''' <summary>
    ''' Returns the transId of the binding source's current row, or Guid.Empty when there is no
    ''' current row.
    ''' </summary>
    Private Function GetCurrentRecID() As System.Guid
        Dim drv As DataRowView
        Dim dr As DataRow
        Dim RecId As System.Guid
        If Not TransBinderSource.Current Is Nothing Then
            drv = CType(TransBinderSource.Current, DataRowView)
            dr = drv.Row
            RecId = CType(dr.Item("transId"), System.Guid)
            Return RecId
        End If
        Return System.Guid.Empty
    End Function

    ''' <summary>
    ''' Sends a one-element array holding the current row's ID to Update. If there is no current
    ''' row, that ID is Guid.Empty.
    ''' </summary>
    Private Sub DeleteTransaction()
        Dim tIDs As System.Guid()
        ReDim tIDs(0)
        tIDs(0) = GetCurrentRecID()
        LedgerBO_.Transactions.Update(tIDs)
    End Sub

    Private Sub InitRetrieve()
        LedgerBO_.RecreateLedger()
    End Sub

    Private Sub grdTransactions__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransactions_.AfterRowActivate
        grdTransactions_.ActiveRow.Selected = True
    End Sub

    ''' <summary>
    ''' The checkbox cell's Text, "True" or "False", is read as a Boolean. Each tick adds one to the
    ''' count and each untick takes one away.
    ''' </summary>
    Private Sub grdTransactions__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdTransactions_.CellChange
        With grdTransactions_.ActiveCell
            If .Column.Key = colSelect Then
                If e.Cell.Text Then
                    SelectedRecordCount = SelectedRecordCount + 1
                Else
                    SelectedRecordCount = SelectedRecordCount - 1
                End If
                ' The row is also marked as selected, so the ticked row stands out.
                e.Cell.Row.Selected = True
            End If
        End With

    End Sub

    Private Sub grdTransactions__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdTransactions_.DoubleClickRow
        Try
            ' Double-clicking on the checkbox cell itself does not open the editor.
            If e.Row.Cells(colSelect).IsActiveCell Then Exit Sub
            AddEditTransaction(MenuEdit)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Hides every bound column, then inserts the unbound Select, Reference, Payment and Deposit
    ''' columns and shows the chosen bound ones. Visible positions 0 to 7 set the on-screen order:
    ''' select, date, wire, ref, payee, payment, deposit, memo.
    ''' </summary>
    Private Sub grdTransactions__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTransactions_.InitializeLayout
        With e.Layout.Bands(0)
            With .Columns
                Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn
                For Each col In e.Layout.Bands(0).Columns
                    col.Hidden = True
                Next
                'select column
                With .Insert(0, colSelect)
                    .Header.Caption = colSelect
                    .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
                    .Header.VisiblePosition = 0
                    .Hidden = False
                    .Width = 60
                End With
                'date column
                With .Item("transDate")
                    .Header.Caption = "Date"
                    .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Date
                    .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                    .Width = 80
                    .Header.VisiblePosition = 1
                    .Hidden = False
                    ' Cells can be activated but not edited, and a click selects the whole row.
                    ' Only the Select checkbox is left editable.
                    .CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                End With
                'wire column
                With .Item("wireFlag")
                    .Header.Caption = "Wire"
                    .Header.VisiblePosition = 2
                    .Hidden = False
                    .CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                End With
                'ref # column
                With .Insert(3, colReference)
                    .Header.Caption = "Ref #"
                    .Header.VisiblePosition = 3
                    .Width = 80
                    .Hidden = False
                    .CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                End With
                'payee/payor column
                With .Item("payee")
                    .Header.Caption = "Payee/Payor"
                    .Header.VisiblePosition = 4
                    .Width = 180
                    .Hidden = False
                    .CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                End With
                'payment column
                With .Insert(5, colDebit)
                    .Header.Caption = colDebit
                    .DataType = GetType(Double)
                    .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Double
                    .Format = "#,##0.00;(#,##0.00)"
                    .Header.VisiblePosition = 5
                    .Hidden = False
                    .CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                End With

                'deposit column
                With .Insert(6, colCredit)
                    .Header.Caption = colCredit
                    .DataType = GetType(Double)
                    .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Double
                    .Format = "#,##0.00;(#,##0.00)"
                    .Header.VisiblePosition = 6
                    .Hidden = False
                    .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Descending
                    .CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                End With
                'memo column
                With .Item("memo")
                    .Header.Caption = "Memo"
                    .Header.VisiblePosition = 7
                    .Hidden = False
                    .CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                End With
            End With
        End With
    End Sub

    ''' <summary>
    ''' Fills the unbound cells of each row from its bound values. It also keeps the tick state and
    ''' the count consistent with rows that must not be ticked.
    ''' </summary>
    Private Sub grdTransactions__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdTransactions_.InitializeRow
        Dim trxBand As Infragistics.Win.UltraWinGrid.UltraGridBand = Me.grdTransactions_.DisplayLayout.Bands(0)
        ' Starts each new row unticked. Reinitialized rows keep their current tick.
        If Not e.ReInitialize AndAlso e.Row.Band Is trxBand Then
            e.Row.Cells.Item(colSelect).Value = False
        End If
        If e.Row.Band Is trxBand Then
            ' Deposit rows and wire rows hide their checkbox. A hidden row that was ticked is
            ' unticked, and the count drops by one.
            e.Row.Cells(colSelect).Hidden = Me.HideSelectColumn(e)
            If e.Row.Cells(colSelect).Hidden AndAlso CBool(e.Row.Cells(colSelect).Value) Then
                e.Row.Cells(colSelect).Value = False
                SelectedRecordCount = SelectedRecordCount - 1
            End If
            ' A non-wire check with an empty or null refNum shows "To Print". Every other row
            ' shows its refNum.
            If e.Row.Cells.Item("transType").Value = Transactions.TransType.Check And _
                ((e.Row.Cells.Item("refNum").Value Is DBNull.Value) Or (e.Row.Cells.Item("refNum").Value.ToString.Trim.Length = 0)) And _
                (Not e.Row.Cells.Item("wireFlag").Value) Then
                e.Row.Cells(colReference).Value = "To Print"
            Else
                e.Row.Cells(colReference).Value = e.Row.Cells.Item("refNum").Value
            End If
            ' The sign of the amount is dropped, and the transaction type picks the column. For
            ' example, a check of -1234.5 shows "1,234.50" under Payment, with Deposit left empty.
            If e.Row.Cells.Item("amount").Value IsNot DBNull.Value Then
                If e.Row.Cells.Item("transType").Value = Transactions.TransType.Check Then
                    e.Row.Cells(colCredit).Value = DBNull.Value
                    e.Row.Cells(colDebit).Value = Format(Math.Abs(Val(e.Row.Cells.Item("amount").Value)), "#,##0.00;(#,##0.00)")
                Else
                    e.Row.Cells(colDebit).Value = DBNull.Value
                    e.Row.Cells(colCredit).Value = Format(Math.Abs(Val(e.Row.Cells.Item("amount").Value)), "#,##0.00;(#,##0.00)")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ticks the same rows that InitializeRow marks "To Print", adding one to the count for each.
    ''' </summary>
    Private Sub SelectAllChecksToPrint()
        Dim Row_ As Infragistics.Win.UltraWinGrid.UltraGridRow
        For Each Row_ In grdTransactions_.Rows
            ' Picks non-wire checks with a blank reference number and counts each one it ticks.
            If Row_.Cells.Item("transType").Value = Transactions.TransType.Check And _
                ((Row_.Cells.Item("refNum").Value Is DBNull.Value) Or (Row_.Cells.Item("refNum").Value.ToString.Trim.Length = 0)) And _
                (Not Row_.Cells.Item("wireFlag").Value) Then
                Row_.Cells(colSelect).Value = True
                SelectedRecordCount = SelectedRecordCount + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unticks only rows that are ticked, so the count falls by exactly the number of ticks
    ''' removed.
    ''' </summary>
    Private Sub UnselectAllChecksToPrint()
        Dim Row_ As Infragistics.Win.UltraWinGrid.UltraGridRow
        For Each Row_ In grdTransactions_.Rows
            If CBool(Row_.Cells(colSelect).Value) = True Then
                Row_.Cells(colSelect).Value = False
                SelectedRecordCount = SelectedRecordCount - 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' True for deposits and for wire transactions. InitializeRow uses this to hide their checkbox.
    ''' </summary>
    Private Function HideSelectColumn(ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) As Boolean
        Dim bReturn As Boolean = False
        bReturn = (e.Row.Cells.Item("transType").Value = Transactions.TransType.Deposit Or e.Row.Cells.Item("wireFlag").Value)
        Return bReturn
    End Function

    Private Sub toolStripTrans_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStripTrans.ItemClicked
        Select Case e.ClickedItem.Name
            Case MenuAdd, MenuEdit
                Try
                    AddEditTransaction(e.ClickedItem.Name)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case MenuRemove
                ' The dialog defaults to No, so pressing Enter does not delete.
                If MessageBox.Show("Are you sure you want to delete selected transaction?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Try
                        Dim trnsId As System.Guid = CType(CType(TransBinderSource.Current, DataRowView).Row.Item("transId"), System.Guid)
                        DeleteTransaction()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Case MenuCombine
                CombineCheck()
            Case MenuSplitCheck
                SplitCheck()
            Case MenuPrintCheck
                PrintCheck()
            Case MenuPreview
                PreviewLedgerSummary()
            Case MenuInitRetrieve
                ' Re-import overwrites ledger edits, so it asks first with No as the default. A
                ' failure is shown and then escalated through OnHardError.
                If MessageBox.Show("Any changes made in the ledger will be lost and original HUD file data will be imported. Continue?", MenuInitRetrieve, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Try
                        InitRetrieve()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        RaiseEvent OnHardError()
                    End Try
                End If
        End Select
        ' Refreshes Edit and Remove after any action, because the row count may have changed.
        SetMenuItems()
    End Sub

    Private Sub frmTransDetail_OnCancelTransaction() Handles frmTransDetail.OnCancelTransaction
        LedgerBO_.Transactions.CancelChanges()
    End Sub

    ''' <summary>
    ''' Receives the IDs to remove from the form. CombineCheck's merged rows arrive here.
    ''' </summary>
    Private Sub frmTransDetail_OnSaveTransaction(ByVal TransactionToBeRemoved() As System.Guid) Handles frmTransDetail.OnSaveTransaction
        LedgerBO_.Transactions.Update(TransactionToBeRemoved)
    End Sub

    ''' <summary>
    ''' Replaces the bound text with the current client row's value formatted with thousands
    ''' separators, two decimals and parentheses for negatives. For example, -50 shows as "(50.00)".
    ''' A null value leaves the default text.
    ''' </summary>
    Private Sub DiffAmtBinding_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles DiffAmtBinding.Format
        Dim drv As DataRowView = CType(ClientBinderSource.Current, DataRowView)
        If drv.Item("DiffAmt") IsNot DBNull.Value Then e.Value = Format(drv.Item("DiffAmt"), "#,##0.00;(#,##0.00)")
    End Sub

    Private Sub DepAmtBinding_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles DepAmtBinding.Format
        Dim drv As DataRowView = CType(ClientBinderSource.Current, DataRowView)
        If drv.Item("DepAmt") IsNot DBNull.Value Then e.Value = Format(drv.Item("DepAmt"), "#,##0.00;(#,##0.00)")
    End Sub

    Private Sub PayAmtBinding_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles PayAmtBinding.Format
        Dim drv As DataRowView = CType(ClientBinderSource.Current, DataRowView)
        If drv.Item("PayAmt") IsNot DBNull.Value Then e.Value = Format(drv.Item("PayAmt"), "#,##0.00;(#,##0.00)")
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        Try
            ' Unticks first so rows that are already ticked are not counted twice. Otherwise two
            ' ticked rows among three printable ones would push the count to 5 instead of 3.
            UnselectAllChecksToPrint()
            SelectAllChecksToPrint()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnUnselect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnselect.Click
        Try
            UnselectAllChecksToPrint()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExportToTrustToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToTrustToolStripMenuItem.Click
        Try
            ' The license is checked on every click. In Demo mode the export dialog never opens.
            If HUDLic_.GetModuleStatus(HUDKey.clsMain.enumHudModule.eExpToTrust, "", "") = HUDKey.clsMain.HUDModStatus.Demo Then
                MessageBox.Show(EXPORT_DEMO_MSG, "License Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ExportToTrust()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the new path before closing, so CurrentFile returns it to OnExit handlers.
    ''' </summary>
    Public Sub RequestExit(ByVal filePath As String)
        LoadedFile = filePath
        CloseLedger()
    End Sub

    Private Sub CloseLedger()
        ' The provider is disposed before OnExit is raised, so listeners see a closed ledger.
        LedgerBO_.DisposeHudDataProvider()
        RaiseEvent OnExit()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        CloseLedger()
    End Sub

    Private Sub CloseLedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseLedgerToolStripMenuItem.Click
        CloseLedger()
    End Sub

    Private Sub ExpToQBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpToQBToolStripMenuItem.Click
        Try

            ExportToQB()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click

        Try
            Dim m_Path As String = System.Windows.Forms.Application.StartupPath
            ' Adds a trailing backslash if missing, so the help file path is formed correctly.
            If Not (m_Path.EndsWith("\")) Then m_Path += "\"
            System.Diagnostics.Process.Start(m_Path & "HUDHelp.chm")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private WithEvents tmr As New Timer()

    ''' <summary>
    ''' Each tick stops the timer, so every Start gives at most one tick.
    ''' </summary>
    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        tmr.Stop()
    End Sub

    Private WithEvents Msngr As LedgerMessenger

    ''' <summary>
    ''' The messenger asks for the file lock around its QB work. Acquire and release map directly to
    ''' the ledger's lock and unlock.
    ''' </summary>
    Private Sub Msngr_QBRequestAcquireLock() Handles Msngr.QBRequestAcquireLock
        LedgerBO_.lockFile()
    End Sub

    Private Sub Msngr_QBRequestReleaseLock() Handles Msngr.QBRequestReleaseLock
        LedgerBO_.UnlockFile()
    End Sub

    Private Sub btnSubAcctNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubAcctNo.Click
        Dim subAcct As SubAcctNumEditor
        Try

            subAcct = New SubAcctNumEditor
            ' The editor works on the ledger's client data, so the bound header labels reflect any
            ' change it makes. It is disposed in Finally whether or not Init succeeds.
            subAcct.Init(LedgerBO_.Client)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not subAcct Is Nothing Then
                subAcct.Dispose()
                subAcct = Nothing
            End If
        End Try
    End Sub
End Class
