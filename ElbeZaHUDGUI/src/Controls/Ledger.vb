' Hosts the ledger screen for one purchase. It binds header labels to the parent object's parties,
' property address and ledger totals, and shows the ledger's transaction table in a grid with a
' checkbox column for picking payments to combine, split or print. RefreshMe is the central
' rebuild step: it recreates the grid and binding source, rebinds the labels and re-enables
' toolbar items, and runs on load and after saves, deletes, splits and re-imports. A private count
' of ticked rows, kept by grid cell changes and the select buttons, decides which toolbar actions
' are enabled. The license status read on load gates check printing and is passed to the statement
' preview.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common.Constants
Imports ElbeZa.HUD.CheckPrint
Imports ElbeZa.HUD.Data
Imports System.Windows.Forms.ToolStripItem
Imports System.Windows.Forms.Control

Namespace Controls
''' <summary>
''' Implementing IHUDControl lets the host call RefreshControl, which runs the same full rebuild as
''' Load.
''' </summary>
Public Class Ledger
    Implements IHUDControl

#Region "Declarations"

    ''' <summary>
    ''' Key of the unbound checkbox column inserted at position 0 in InitializeLayout; its value
    ''' decides which rows Combine, Split Check and Print Check act on.
    ''' </summary>
    Private Const colSelect As String = "Select"
    ''' <summary>
    ''' Payment and Deposit are unbound columns that InitializeRow fills from the bound amount
    ''' column, one or the other depending on transType.
    ''' </summary>
    Private Const colDebit As String = "Payment"
    Private Const colCredit As String = "Deposit"
    ''' <summary>
    ''' Unbound column showing either "To Print" or the row's refNum, set per row in InitializeRow.
    ''' </summary>
    Private Const colReference As String = "Reference"

    ''' <summary>
    ''' These strings are both the ToolStripItem names and, except MenuAdd (displayed as "Add
    ''' Transaction"), their display text; ItemClicked dispatches on Name and the menu-state methods
    ''' index Items by Name, so renaming one must keep these in step.
    ''' </summary>
    Private Const MenuAdd As String = "New"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuRemove As String = "Remove"
    Private Const MenuCombine As String = "Combine"
    Private Const MenuSplitCheck As String = "Split Check"
    Private Const MenuPrintCheck As String = "Print Check"
    Private Const MenuPreview As String = "Ledger Statement"
    Private Const MenuInitRetrieve As String = "Re-Import Ledger"

    ''' <summary>
    ''' Shown whenever the license check returns NotLicensed for the ledger module or the trust
    ''' module, respectively.
    ''' </summary>
    Private Const LEDGER_DEMO_MSG As String = "Ledger module is not licensed. Please call Sample Vendor at 555-0100."
    Private Const EXPORT_DEMO_MSG As String = "Export to trust module is not licensed. Please call Sample Vendor at 555-0100."

#End Region
    ''' <summary>
    ''' Replaced with a new grid on every RefreshMe; WithEvents makes the Handles clauses follow
    ''' each new instance.
    ''' </summary>
    Private WithEvents grdTransactions_ As UltraGrid
    Private WithEvents toolStripTrans As ToolStrip
    ''' <summary>
    ''' Declared WithEvents so the detail form's save and cancel events reach this control while it
    ''' is open; set back to Nothing after each use.
    ''' </summary>
    Private WithEvents frmTransDetail As TransDetail
    Private WithEvents frmSplitCheck As SplitCheck

    ''' <summary>
    ''' ParentBO_ supplies every header binding and the ledger; LedgerBO_ is re-read from it in
    ''' RefreshMe so it follows a ledger rebuilt by CreateLedger.
    ''' </summary>
    Private ParentBO_ As Purchase
    Private LedgerBO_ As HUD.BO.Ledger

    ''' <summary>
    ''' Recreated in RefreshMe; it feeds the grid and supplies the current row for edit and delete.
    ''' </summary>
    Private WithEvents TransBinderSource As BindingSource

    'Three instances of binding, needing conversion
    Private WithEvents DiffAmtBinding As Binding
    ''' <summary>
    ''' Reassigned in MapClientScreenControls on each refresh; because of WithEvents, the Format
    ''' handlers move to the new Binding objects.
    ''' </summary>
    Private WithEvents DepAmtBinding As Binding
    Private WithEvents PayAmtBinding As Binding

    ''' <summary>
    ''' Raised when a re-import fails, after the error message has been shown.
    ''' </summary>
    Public Event OnHardError()
    Public Event OnExit()

    ''' <summary>
    ''' Backing store for SelectedRecordCount; write through the property so the toolbar state is
    ''' updated with it.
    ''' </summary>
    Private mSelectedRecCount As Integer
    ''' <summary>
    ''' Set in Ledger_Load; PrintCheck stops on NotLicensed, while PreviewLedgerSummary only warns
    ''' and passes it on.
    ''' </summary>
    Private mLedgerLicStatus As HUDKey.clsMain.HUDModStatus
    ''' <summary>
    ''' Starts empty; ExportToTrust builds the default export file name from it.
    ''' </summary>
    Private LoadedFile As String = ""
    Private MType_ As Constants.MortgageType
    ''' <summary>
    ''' Created in Ledger_Load; the trust export handler calls it again, so Load must have run
    ''' first.
    ''' </summary>
    Private HUDLic_ As HUDKey.clsMain

    ''' <summary>
    ''' Only the toolbar is built here; the grid, binding source and label bindings wait for Load,
    ''' which calls RefreshMe. InitToolStrip must follow InitializeComponent because it adds to
    ''' pnlTransactions.
    ''' </summary>
    Public Sub New(ByVal Parent As Purchase, ByVal Mortgage_Type As Constants.MortgageType)
        InitializeComponent()

        ParentBO_ = Parent
        MType_ = Mortgage_Type
        InitToolStrip()
    End Sub
    Public Sub RefreshControl() Implements IHUDControl.RefreshControl
        RefreshMe()
    End Sub
    ''' <summary>
    ''' When LoadedFile is longer than 4 characters, its last four are dropped to form the default
    ''' name, e.g. "ABC123.HUD" becomes "ABC123"; otherwise the dialog opens with an empty name.
    ''' </summary>
    Private Sub ExportToTrust()
        Dim f As New System.Windows.Forms.SaveFileDialog
        Dim defFilename As String = ""

        If LoadedFile.Trim.Length > 4 Then
            defFilename = LoadedFile.Substring(0, LoadedFile.Trim.Length - 4)
        End If

        With f
            .DefaultExt = ".2TR"
            .FileName = defFilename
            .Filter = "Easy Trust (*.2TR)|*.2TR"
            .RestoreDirectory = True
            .Title = "Trust Export File Name"
            If .ShowDialog = DialogResult.OK Then
                ' The ledger object writes the file only after the user confirms a name; Cancel
                ' exits without exporting.
                LedgerBO_.ExportToTrust(.FileName)
                MessageBox.Show("Export to Trust complete.")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Opens the export dialog modally for the parent purchase and shows any exception as a
    ''' message; RefreshMe enables this menu item only for the Purchase mortgage type.
    ''' </summary>
    Private Sub ExportToQB()
        Try
            Dim de As HUD.ExportToQB.frmExportToQB = New HUD.ExportToQB.frmExportToQB(ParentBO_)
            de.ShowDialog()
            de.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' RefreshMe runs before the license check, so the grid and totals are populated even when the
    ''' warning appears; exceptions go up to the host, and Finally restores the cursor either way.
    ''' </summary>
    Private Sub Ledger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ln, cn and ko are passed to GetModuleStatus and are not read again here.
        Dim ln As String = "", cn As String = "", ko As Boolean = False

        Try
            Cursor.Current = Cursors.WaitCursor

            RefreshMe()

            HUDLic_ = New HUDKey.clsMain
            ' Kept in a field because PrintCheck and PreviewLedgerSummary check it later without
            ' asking the license object again.
            mLedgerLicStatus = HUDLic_.GetModuleStatus(HUDKey.clsMain.enumHudModule.HUD_Ledger, ln, cn, ko)
            If mLedgerLicStatus = HUDKey.clsMain.HUDModStatus.NotLicensed Then
                MessageBox.Show(LEDGER_DEMO_MSG, "License Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception

            Throw

        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the grid is rebuilt first, LedgerBO_ is fetched before
    ''' MapClientScreenControls binds labels to it, and setting the grid's DataSource fires
    ''' InitializeLayout and InitializeRow. SetMenuItems comes last because it reads the new binding
    ''' source's Count.
    ''' </summary>
    Private Sub RefreshMe()
        InitTransactionsGrid()

        TransBinderSource = New BindingSource

        LedgerBO_ = ParentBO_.LedgerBO
        MapClientScreenControls()

        TransBinderSource.DataSource = LedgerBO_.Transactions.DataTable
        grdTransactions_.DataSource = TransBinderSource

        SetMenuItems()

        ' QB export is offered only for purchase files; for any other mortgage type the item stays
        ' disabled.
        ExpToQBToolStripMenuItem.Enabled = (MType_ = Constants.MortgageType.Purchase)
    End Sub

    ''' <summary>
    ''' Get returns the count with negatives clamped to 0, so a counter at -1 reads as 0. Set
    ''' refreshes the Combine, Split and Print items.
    ''' </summary>
    Private Property SelectedRecordCount() As Integer
        Get
            Return IIf(mSelectedRecCount > 0, mSelectedRecCount, 0)
        End Get
        Set(ByVal Value As Integer)
            mSelectedRecCount = Value
            SetSelectedTransMenu()
        End Set
    End Property
    ''' <summary>
    ''' Edit and Remove need a current row, so both are disabled when the binding source is empty;
    ''' called after each refresh and each toolbar click.
    ''' </summary>
    Private Sub SetMenuItems()
        With toolStripTrans
            .Items(MenuEdit).Enabled = TransBinderSource.Count > 0
            .Items(MenuRemove).Enabled = TransBinderSource.Count > 0
        End With
    End Sub
    ''' <summary>
    ''' Combine needs at least two ticked rows, Split exactly one, Print at least one; with two
    ''' ticked, Combine and Print are enabled and Split is not.
    ''' </summary>
    Private Sub SetSelectedTransMenu()
        With toolStripTrans
            .Items(MenuCombine).Enabled = SelectedRecordCount > 1
            .Items(MenuSplitCheck).Enabled = SelectedRecordCount = 1
            .Items(MenuPrintCheck).Enabled = SelectedRecordCount > 0
        End With
    End Sub
    ''' <summary>
    ''' The toolbar is built in code and docked at the top of pnlTransactions. Each item's Name is
    ''' set to a Menu constant for dispatch, icons come from the ledger resource manager, and
    ''' Combine, Split and Print start disabled until rows are ticked.
    ''' </summary>
    Private Sub InitToolStrip()
        toolStripTrans = New ToolStrip
        toolStripTrans.Dock = DockStyle.Top
        toolStripTrans.BringToFront()
        pnlTransactions.Controls.Add(toolStripTrans)

        Dim ts As ToolStripSeparator
        Dim myItem As ToolStripItem

        With toolStripTrans
            .BackColor = Color.LightBlue
            .BringToFront()
        End With

        myItem = toolStripTrans.Items.Add(MenuInitRetrieve, CType(My.Resources.LedgerResource.ResourceManager.GetObject("refresh"), Image))
        myItem.Name = MenuInitRetrieve

        ts = New ToolStripSeparator
        toolStripTrans.Items.Add(ts)

        ' The display text differs from MenuAdd here, so Name must be set for ItemClicked to match
        ' the item.
        myItem = toolStripTrans.Items.Add("Add Transaction", CType(My.Resources.LedgerResource.ResourceManager.GetObject("add"), Image))
        myItem.Name = MenuAdd
        myItem = toolStripTrans.Items.Add(MenuEdit, CType(My.Resources.LedgerResource.ResourceManager.GetObject("edit"), Image))
        myItem.Name = MenuEdit
        myItem = toolStripTrans.Items.Add(MenuRemove, CType(My.Resources.LedgerResource.ResourceManager.GetObject("Delete"), Image))
        myItem.Name = MenuRemove

        ts = New ToolStripSeparator
        toolStripTrans.Items.Add(ts)

        myItem = toolStripTrans.Items.Add(MenuCombine, CType(My.Resources.LedgerResource.ResourceManager.GetObject("combineChk"), Image))
        myItem.Name = MenuCombine
        myItem.Enabled = False

        myItem = toolStripTrans.Items.Add(MenuSplitCheck, CType(My.Resources.LedgerResource.ResourceManager.GetObject("split"), Image))
        myItem.Name = MenuSplitCheck
        myItem.Enabled = False

        myItem = toolStripTrans.Items.Add(MenuPrintCheck, CType(My.Resources.LedgerResource.ResourceManager.GetObject("checkPrint"), Image))
        myItem.Name = MenuPrintCheck
        myItem.Enabled = False

        ts = New ToolStripSeparator
        toolStripTrans.Items.Add(ts)

        myItem = toolStripTrans.Items.Add(MenuPreview, CType(My.Resources.LedgerResource.ResourceManager.GetObject("report"), Image))
        myItem.Name = MenuPreview

    End Sub

    ''' <summary>
    ''' RefreshMe calls this repeatedly, so each label's bindings are cleared first; WinForms
    ''' rejects a second binding to the same Text property. The three amount labels use named
    ''' Binding objects so their Format handlers can apply currency formatting.
    ''' </summary>
    Private Sub MapClientScreenControls()
        'Property Information
        'File #
        With lblFileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.GroupB, "FileNum")
        End With

        'Settlement Date
        With lblSettlementDate
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.SettlementAgent, "SettlementDate")
        End With

        'Borrower's First Name
        With lblCurrBuyer1
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.Borrower, "Name1")
        End With

        'Borrower's Second Name
        With lblCurrBuyer2
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.Borrower, "Name2")
        End With

        'Seller's First Name
        With lblCurrSeller1
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.Seller, "Name1")
        End With

        'Seller's Second Name
        With lblCurrSeller2
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.Seller, "Name2")
        End With

        'Property Location - Street Address
        With lblPAddress1
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.PropertyLocation.Address, "Address1")
        End With

        'Property Location - Second Address
        With lblPAddress2
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.PropertyLocation.Address, "Address2")
        End With

        'Property Location - City 
        With lblPCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.PropertyLocation.Address, "City")
        End With

        'Property Location - State 
        With lblPState
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.PropertyLocation.Address, "State")
        End With

        'Property Location - Zip 
        With lblPZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", ParentBO_.PropertyLocation.Address, "Zip")
        End With

        'Sub account number 
        With lblCurrSubAcct
            .DataBindings.Clear()
            ' Bound to the ledger object itself rather than to its Transactions, so it changes
            ' only when the ledger's SubAccountNum changes.
            .DataBindings.Add(New Binding("Text", LedgerBO_, "SubAccountNum"))
        End With

        'Ledger - Total Deposits  Cnt
        With lblCurrDepCnt
            ' Counts and totals come from the Transactions object and are bound again on each
            ' refresh to the possibly new ledger.
            .DataBindings.Clear()
            .DataBindings.Add("Text", LedgerBO_.Transactions, "NumOfDeposits")
        End With

        'Ledger - Total Payments Cnt
        With lblCurrPayCnt
            .DataBindings.Clear()
            .DataBindings.Add("Text", LedgerBO_.Transactions, "NumOfPayments")
        End With

        'Ledger -Total Deposits Amount
        With lblCurrDepAmt
            .DataBindings.Clear()

            DepAmtBinding = New Binding("Text", LedgerBO_.Transactions, "TotalDepositsAmount")
            .DataBindings.Add(DepAmtBinding)
        End With

        'Ledger - Total Payments  Amount
        With lblCurrPayAmt
            .DataBindings.Clear()

            PayAmtBinding = New Binding("Text", LedgerBO_.Transactions, "TotalPaymentsAmount")
            .DataBindings.Add(PayAmtBinding)
        End With

        'Totals - Difference Amount
        With lblCurrDiffAmt
            .DataBindings.Clear()

            DiffAmtBinding = New Binding("Text", LedgerBO_.Transactions, "Difference")
            .DataBindings.Add(DiffAmtBinding)
        End With
    End Sub
    ''' <summary>
    ''' Any previous grid is removed and disposed before a new one is configured; docked Fill and
    ''' brought to front, it takes the space below the top-docked toolbar.
    ''' </summary>
    Private Sub InitTransactionsGrid()
        If pnlTransactions.Controls.Contains(grdTransactions_) Then pnlTransactions.Controls.Remove(grdTransactions_) : grdTransactions_.Dispose()

        grdTransactions_ = New UltraGrid
        InitGrid(grdTransactions_)

        pnlTransactions.Controls.Add(grdTransactions_)
        With grdTransactions_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub
    ''' <summary>
    ''' New rows may be added but not deleted from the grid itself; deletion goes through the Remove
    ''' menu. Header clicks sort on several columns, and rows alternate in light blue.
    ''' </summary>
    Private Sub InitGrid(ByRef grid_ As UltraGrid)
        With grid_.DisplayLayout
            With .Override
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
                .CellPadding = 3
                .ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .RowAlternateAppearance.BackColor = Color.LightBlue
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed

            End With

            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            .Appearance.BackColor = Color.White
        End With

    End Sub
    ''' <summary>
    ''' Add passes Guid.Empty and Edit passes the current row's ID; any other key returns without
    ''' opening the form. Results arrive through the form's save and cancel events, Finally disposes
    ''' the form even when Init throws, and exceptions go to the caller.
    ''' </summary>
    Private Sub AddEditTransaction(ByVal Key As String)
        Dim pID As Guid = Guid.Empty

        Select Case Key
            Case MenuAdd
            Case MenuEdit
                pID = GetCurrentRecID()
            Case Else
                Exit Sub
        End Select

        Try
            frmTransDetail = New TransDetail
            frmTransDetail.Init(LedgerBO_.Transactions, pID, TransDetail.EditType.Normal)
        Catch
            Throw
        Finally
            If Not frmTransDetail Is Nothing Then
                frmTransDetail.Dispose()
                frmTransDetail = Nothing
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Stops at once when the ledger module is unlicensed. Otherwise it validates and collects the
    ''' IDs of the ticked rows, asks for print settings, prints and then saves. A validation
    ''' exception on any row cancels the whole print and is shown as a message; Finally always
    ''' clears the ticks.
    ''' </summary>
    Private Sub PrintCheck()
        Dim id() As Guid
        Dim i As Integer
        Dim row_ As UltraGridRow
        Dim dlgPrintChk As PrintCheckDialog
        Dim checkPrinter As PrintCheck

        Try
            ' id starts with one slot: the first ticked row fills index 0 and each later one
            ' extends the array, so three ticked rows give indexes 0 to 2.
            ReDim id(0)

            If mLedgerLicStatus = HUDKey.clsMain.HUDModStatus.NotLicensed Then
                MessageBox.Show(LEDGER_DEMO_MSG, "License Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'Get the selected checks to print and validate the data.
            For Each row_ In grdTransactions_.Rows
                If CBool(row_.Cells(colSelect).Value) Then
                    ' Each row is validated before its ID is added, so nothing prints when any
                    ' selected row fails.
                    Me.LedgerBO_.Transactions.ValidateData(CType(row_.Cells("transId").Value, Guid))

                    If i > 0 Then
                        ReDim Preserve id(UBound(id) + 1)
                    End If
                    id(UBound(id)) = CType(row_.Cells("transId").Value, Guid)
                    i += 1
                End If
            Next

            ' With no ticked rows, no dialog is shown and the method only clears the selection.
            If i > 0 Then
                dlgPrintChk = New PrintCheckDialog
                'Check type could be "PRE-Printed Checks" or "Blank Check Paper". 
                Try
                    With dlgPrintChk
                        .ShowDialog()

                        If .DoPrint Then
                            checkPrinter = New PrintCheck
                            checkPrinter.PrintReport(ParentBO_, id, .PrintChkType, .StartingCheckNumber, .PrinterName, .DocumentPaperSource)
                            ' Nothing is passed here where DeleteTransaction passes the current
                            ' row's ID.
                            LedgerBO_.Transactions.SaveToCache(Nothing)
                        End If
                    End With
                Catch
                    Throw
                Finally
                    dlgPrintChk.Dispose()
                End Try
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ClearSelection()
        End Try
    End Sub
    ''' <summary>
    ''' For each ticked row, it disposes any previous split form and opens a new one for that
    ''' transaction ID; the toolbar enables this only when exactly one row is ticked. Errors are
    ''' shown, and the ticks are always cleared.
    ''' </summary>
    Private Sub SplitCheck()
        Dim row_ As UltraGridRow

        Try
            For Each row_ In grdTransactions_.Rows
                If CBool(row_.Cells(colSelect).Value) Then
                    If Not frmSplitCheck Is Nothing Then
                        frmSplitCheck.Dispose()
                        frmSplitCheck = Nothing
                    End If

                    frmSplitCheck = New SplitCheck
                    frmSplitCheck.Init(ParentBO_, CType(row_.Cells("transId").Value, Guid))
                End If
            Next
            ' The split checks replace the original in the ledger: the summary is read again.
            RefreshMe()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ClearSelection()
        End Try
    End Sub
    ''' <summary>
    ''' The first ticked row seeds the check's payee, date, amount and address; each further row
    ''' adds its amount and collects its ID. The detail form opens only when at least two rows were
    ''' ticked. Example: 100.25 for payee A plus 50.50 for payee B gives 150.75 with payee and
    ''' address blanked.
    ''' </summary>
    Private Sub CombineCheck()
        Dim frmACH As CheckDetail
        Dim drTrans As DataRow
        Dim tID As Guid
        Dim row_ As UltraGridRow

        Try
            Dim first As Boolean = True
            Dim trasID() As Guid
            Dim bRefresh As Boolean = False

            ' trasID grows only from the second row on, so the first ID stays at index 0 and each
            ' later one goes in the new last slot.
            ReDim trasID(0)

            For Each row_ In grdTransactions_.Rows
                If CBool(row_.Cells(colSelect).Value) Then
                    tID = CType(row_.Cells("transId").Value, Guid)
                    ' Rows.Find looks the row up by transId, the table's primary key value taken
                    ' from the grid row.
                    drTrans = LedgerBO_.Transactions.DataTable.Rows.Find(tID)

                    If first Then
                        first = False
                        If Not drTrans.IsNull("payee") Then frmACH.PayeeName = CStr(drTrans("payee"))
                        frmACH.CheckDate = CDate(drTrans("transDate"))
                        frmACH.Amount = CDbl(drTrans("amount"))
                        If Not drTrans.IsNull("address1") Then frmACH.PayeeAddress.Address1 = CStr(drTrans("address1"))
                        If Not drTrans.IsNull("address2") Then frmACH.PayeeAddress.Address2 = CStr(drTrans("address2"))
                        If Not drTrans.IsNull("city") Then frmACH.PayeeAddress.City = CStr(drTrans("city"))
                        If Not drTrans.IsNull("stateID") Then frmACH.PayeeAddress.StateID = CStr(drTrans("stateID"))
                        If Not drTrans.IsNull("zip") Then frmACH.PayeeAddress.Zip = CStr(drTrans("zip"))
                    Else
                        ReDim Preserve trasID(UBound(trasID) + 1)
                        bRefresh = True

                        ' Appending "" turns a DBNull payee into an empty string. The comparison
                        ' is case-sensitive, so "Smith" and "SMITH" also clear the payee and
                        ' address.
                        If String.Compare(frmACH.PayeeName, CType(drTrans("payee") & "", String)) <> 0 Then
                            frmACH.PayeeName = ""
                            frmACH.PayeeAddress.Address1 = ""
                            frmACH.PayeeAddress.Address2 = ""
                            frmACH.PayeeAddress.City = ""
                            frmACH.PayeeAddress.StateID = ""
                            frmACH.PayeeAddress.Zip = ""
                        End If

                        'change to round
                        frmACH.Amount = CDbl(Format(frmACH.Amount + drTrans("amount"), "0.00"))
                    End If

                    trasID(UBound(trasID)) = tID
                End If
            Next

            ' bRefresh is set only by a second ticked row, so a single tick never opens the
            ' combine form.
            If bRefresh Then
                frmACH.TransID = trasID
                frmTransDetail = New TransDetail
                frmTransDetail.Init(LedgerBO_.Transactions, frmACH)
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
    ''' <summary>
    ''' Unlike PrintCheck, an unlicensed status only warns and the preview still opens; the status
    ''' is passed to the statement control. Using disposes the form, and exceptions go up to
    ''' ItemClicked, which shows them.
    ''' </summary>
    Private Sub PreviewLedgerSummary()
        If mLedgerLicStatus = HUDKey.clsMain.HUDModStatus.NotLicensed Then
            MessageBox.Show(LEDGER_DEMO_MSG, "License Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim userCtrl As Print.IucTxControl = New Print.ucLedgerStatement(ParentBO_, mLedgerLicStatus)
            Using frm = New Print.frmTemplateTextControl(userCtrl)
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Unticks every row, then sets the counter to 0 directly, so the toolbar is reset even if the
    ''' counter had drifted from the ticks.
    ''' </summary>
    Private Sub ClearSelection()
        Dim row_ As UltraGridRow

        For Each row_ In grdTransactions_.Rows
            If CBool(row_.Cells(colSelect).Value) Then
                row_.Cells(colSelect).Value = False
            End If
        Next
        SelectedRecordCount = 0
    End Sub
    ''' <summary>
    ''' Reads transId from the binding source's current row and returns Guid.Empty when there is no
    ''' current row, for example on an empty table.
    ''' </summary>
    Private Function GetCurrentRecID() As Guid
        Dim row_ As DataRow

        If Not TransBinderSource.Current Is Nothing Then
            row_ = CType(TransBinderSource.Current, DataRowView).Row
            Return CType(row_("transId"), Guid)
        Else
            Return Guid.Empty
        End If
    End Function
    ''' <summary>
    ''' Passes a one-element array holding the current row's ID to SaveToCache, the same call the
    ''' detail form's save event makes with the IDs to remove, then rebuilds the screen. With no
    ''' current row, that ID is Guid.Empty.
    ''' </summary>
    Private Sub DeleteTransaction()
        Dim id() As Guid

        Try
            ReDim id(0)
            id(0) = GetCurrentRecID()
            LedgerBO_.Transactions.SaveToCache(id)
            RefreshMe()
        Catch
            Throw
        Finally
            ClearSelection()
        End Try
    End Sub
    ''' <summary>
    ''' CreateLedger rebuilds the ledger from the parent; RefreshMe must follow so LedgerBO_ and
    ''' every binding point at the new ledger. ItemClicked asks for confirmation first and raises
    ''' OnHardError if this throws.
    ''' </summary>
    Private Sub InitRetrieve()
        ParentBO_.CreateLedger()
        RefreshMe()
    End Sub

#Region "Grid Events"

    Private Sub grdTransactions__AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransactions_.AfterRowActivate
        ' Activating a row also highlights it as selected.
        grdTransactions_.ActiveRow.Selected = True
    End Sub
    ''' <summary>
    ''' Each checkbox toggle adjusts the counter using the cell's pending Text; ticking a third row
    ''' with the count at 2 makes it 3 and keeps Combine enabled.
    ''' </summary>
    Private Sub grdTransactions__CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdTransactions_.CellChange
        With grdTransactions_.ActiveCell
            If .Column.Key = colSelect Then
                If CBool(e.Cell.Text) Then
                    SelectedRecordCount = SelectedRecordCount + 1
                Else
                    SelectedRecordCount = SelectedRecordCount - 1
                End If

                e.Cell.Row.Selected = True
            End If
        End With
    End Sub
    Private Sub grdTransactions__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdTransactions_.DoubleClickRow
        Try
            ' A double-click on the checkbox cell only toggles the tick and does not open the
            ' editor.
            If Not e.Row.Cells(colSelect).IsActiveCell Then
                AddEditTransaction(MenuEdit)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Hides every bound column, then shows and configures only the ones listed and inserts the
    ''' unbound Select, Reference, Payment and Deposit columns. All shown cells except Select are
    ''' disabled and select the row on click, so the checkbox is the only editable cell.
    ''' </summary>
    Private Sub grdTransactions__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTransactions_.InitializeLayout
        Dim column As UltraGridColumn

        With e.Layout.Bands(0).Columns

            For Each column In e.Layout.Bands(0).Columns
                column.Hidden = True
            Next

            With .Insert(0, colSelect)
                .Header.Caption = colSelect
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
                .Header.VisiblePosition = 0
                .Hidden = False
                .Width = 60
            End With

            ' The initial sort is by date ascending; with multi-column header sorting, users can
            ' add other sort keys.
            With .Item("transDate")
                .Header.Caption = "Date"
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Date
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .Width = 80
                .Header.VisiblePosition = 1
                .Hidden = False
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
            End With

            With .Item("wireFlag")
                .Header.Caption = "Wire"
                .Header.VisiblePosition = 2
                .Hidden = False
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
            End With

            With .Insert(3, colReference)
                .Header.Caption = "Ref #"
                .Header.VisiblePosition = 3
                .Width = 80
                .Hidden = False
                .CellActivation = Activation.Disabled

                .CellClickAction = CellClickAction.RowSelect
            End With

            With .Item("payee")
                .Header.Caption = "Payee/Payor"
                .Header.VisiblePosition = 4
                .Width = 180
                .Hidden = False
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
            End With

            With .Insert(5, colDebit)
                .Header.Caption = colDebit
                .DataType = GetType(Double)
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DoubleNonNegative
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .Format = "#,##0.00;(#,##0.00)"
                .Header.VisiblePosition = 5
                .Hidden = False
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
            End With

            With .Insert(6, colCredit)
                .Header.Caption = colCredit
                .DataType = GetType(Double)
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DoubleNonNegative
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .Format = "#,##0.00;(#,##0.00)"
                .Header.VisiblePosition = 6
                .Hidden = False
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Descending
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
            End With

            With .Item("memo")
                .Header.Caption = "Memo"
                .Header.VisiblePosition = 7
                .Hidden = False
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
            End With
        End With
    End Sub

    ''' <summary>
    ''' Runs for each row as it is bound or re-initialized. New rows start unticked, deposits and
    ''' wire rows get a hidden checkbox, and the Reference, Payment and Deposit cells are derived
    ''' from the bound columns.
    ''' </summary>
    Private Sub grdTransactions__InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdTransactions_.InitializeRow
        Dim band As UltraGridBand = grdTransactions_.DisplayLayout.Bands(0)

        If Not e.ReInitialize AndAlso e.Row.Band Is band Then
            e.Row.Cells(colSelect).Value = False
        End If

        If e.Row.Band Is band Then
            e.Row.Cells(colSelect).Hidden = HideSelectColumn(e)

            ' A row that becomes hidden while ticked is unticked and the counter is lowered, so
            ' the toolbar does not count it.
            If e.Row.Cells(colSelect).Hidden AndAlso CBool(e.Row.Cells(colSelect).Value) Then
                e.Row.Cells(colSelect).Value = False
                SelectedRecordCount = SelectedRecordCount - 1
            End If

            ' A non-wire payment with a null or blank refNum shows "To Print"; every other row
            ' shows its refNum, which may be null.
            If e.Row.Cells("transType").Value = Constants.TransType.Debit _
                And (e.Row.Cells("refNum").Value Is DBNull.Value Or e.Row.Cells("refNum").Value.ToString.Trim.Length = 0) _
                        And Not e.Row.Cells("wireFlag").Value Then
                e.Row.Cells(colReference).Value = "To Print"
            Else
                e.Row.Cells(colReference).Value = e.Row.Cells("refNum").Value
            End If

            ' The absolute amount goes into Payment for a debit and into Deposit otherwise, and
            ' the other column is cleared; a debit of -1234.5 shows Payment "1,234.50" and an
            ' empty Deposit. Rows with a null amount keep their previous cells.
            If e.Row.Cells("amount").Value IsNot DBNull.Value Then
                If e.Row.Cells("transType").Value = Constants.TransType.Debit Then
                    e.Row.Cells(colCredit).Value = DBNull.Value
                    e.Row.Cells(colDebit).Value = Format(Math.Abs(Val(e.Row.Cells("amount").Value)), "#,##0.00;(#,##0.00)")
                Else
                    e.Row.Cells(colDebit).Value = DBNull.Value
                    e.Row.Cells(colCredit).Value = Format(Math.Abs(Val(e.Row.Cells("amount").Value)), "#,##0.00;(#,##0.00)")
                End If
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' It uses the same test that InitializeRow uses for "To Print", so it ticks exactly the rows
    ''' showing that label. It does not check whether a row is already ticked.
    ''' </summary>
    Private Sub SelectAllChecksToPrint()
        Dim row_ As UltraGridRow
        For Each row_ In grdTransactions_.Rows
            ' This ticks every non-wire payment whose refNum is null or blank and adds one to the
            ' count per row.
            If row_.Cells("transType").Value = Constants.TransType.Debit _
                     And (row_.Cells("refNum").Value Is DBNull.Value Or row_.Cells("refNum").Value.ToString.Trim.Length = 0) _
                     And Not row_.Cells("wireFlag").Value Then
                row_.Cells(colSelect).Value = True
                SelectedRecordCount = SelectedRecordCount + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lowers the counter once for each ticked row, so it returns to 0 when the counter matched the
    ''' ticks.
    ''' </summary>
    Private Sub UnselectAllChecksToPrint()
        Dim row_ As UltraGridRow
        For Each row_ In grdTransactions_.Rows
            If CBool(row_.Cells(colSelect).Value) Then
                row_.Cells(colSelect).Value = False
                SelectedRecordCount = SelectedRecordCount - 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' True for deposits (Credit) and for wire-flagged rows, so only non-wire payments can be
    ''' ticked for combining, splitting or printing.
    ''' </summary>
    Private Function HideSelectColumn(ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) As Boolean
        Dim bRtn As Boolean = False

        bRtn = e.Row.Cells("transType").Value = Constants.TransType.Credit _
                        Or e.Row.Cells("wireFlag").Value

        Return bRtn

    End Function

    ''' <summary>
    ''' Dispatches on the clicked item's Name. Remove and Re-Import ask first with No as the default
    ''' button. Combine, Split and Print handle their own errors, while the other actions are
    ''' wrapped here. SetMenuItems runs after every click so Edit and Remove follow the row count.
    ''' </summary>
    Private Sub toolStripTrans_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStripTrans.ItemClicked
        Select Case e.ClickedItem.Name
            Case MenuAdd, MenuEdit
                Try
                    AddEditTransaction(e.ClickedItem.Name)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case MenuRemove
                If MessageBox.Show("Are you sure you want to delete selected transaction?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Dim TransID As Guid
                    Try
                        TransID = CType(CType(TransBinderSource.Current, DataRowView).Row("transId"), Guid)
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
                Try
                    PreviewLedgerSummary()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case MenuInitRetrieve
                If MessageBox.Show("Any changes made in the ledger will be lost and original HUD file data will be imported. Continue?", MenuInitRetrieve, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Try
                        InitRetrieve()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' After a failed re-import the ledger may be partly rebuilt, so the host
                        ' is told through OnHardError.
                        RaiseEvent OnHardError()
                    End Try
                End If
        End Select

        SetMenuItems()
    End Sub

    Private Sub frmTransDetail_OnCancelTransaction() Handles frmTransDetail.OnCancelTransaction
        ' The user abandoned the detail form, so pending changes in the transaction collection are
        ' discarded.
        LedgerBO_.Transactions.CancelChanges()
    End Sub

    Private Sub frmTransDetail_OnSaveTransaction(ByVal TransactionToBeRemoved() As System.Guid) Handles frmTransDetail.OnSaveTransaction
        ' Receives the IDs of transactions the save replaces, such as the rows merged by
        ' CombineCheck, hands them to SaveToCache and then rebuilds the screen so the grid and
        ' totals show the result.
        LedgerBO_.Transactions.SaveToCache(TransactionToBeRemoved)
        RefreshMe()
    End Sub

    'Data Conversion
    Private Sub DiffAmtBinding_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles DiffAmtBinding.Format
        ' Each total is shown with thousands separators and two decimals, with negatives in
        ' parentheses: 1234.5 gives "1,234.50" and -250 gives "(250.00)".
        e.Value = Format(e.Value, "#,##0.00;(#,##0.00)")
    End Sub

    Private Sub DepAmtBinding_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles DepAmtBinding.Format
        e.Value = Format(e.Value, "#,##0.00;(#,##0.00)")
    End Sub

    Private Sub PayAmtBinding_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles PayAmtBinding.Format
        e.Value = Format(e.Value, "#,##0.00;(#,##0.00)")
    End Sub


    ''' <summary>
    ''' Unticking first stops rows that are already ticked from being counted twice when
    ''' SelectAllChecksToPrint ticks them again.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Try
            UnselectAllChecksToPrint()
            SelectAllChecksToPrint()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnUnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnselect.Click
        Try
            UnselectAllChecksToPrint()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExportToTrustToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToTrustToolStripMenuItem.Click
        Dim ln As String = "", cn As String = "", ko As Boolean = False

        Try
            ' The trust module license is checked on each click, using the license object created
            ' in Ledger_Load.
            If HUDLic_.GetModuleStatus(HUDKey.clsMain.enumHudModule.HUD_Trust, ln, cn, ko) = HUDKey.clsMain.HUDModStatus.NotLicensed Then
                MessageBox.Show(EXPORT_DEMO_MSG, "License Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ExportToTrust()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExpToQBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpToQBToolStripMenuItem.Click
        Try
            ExportToQB()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the sub-account number editor on the current ledger and rebuilds the screen only when
    ''' the editor reports CallerNeedRefresh; Finally disposes the editor even after an error.
    ''' </summary>
    Private Sub btnSubAcctNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubAcctNo.Click
        Dim sanEditor As SubAcctNumEditor = Nothing

        Try
            sanEditor = New SubAcctNumEditor
            With sanEditor
                .Init(LedgerBO_)
                If .CallerNeedRefresh Then RefreshMe()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not sanEditor Is Nothing Then
                sanEditor.Dispose()
                sanEditor = Nothing
            End If
        End Try
    End Sub
End Class
End Namespace
