Imports System.IO
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' The Ledger tab of the purchase page: its tool strip, the transaction, split and sub-account
''' dialogs, and the ledger rules they rest on.
''' </summary>
Public Class LedgerTabTests

    ''' <summary>A new purchase with the ledger tab shown (the ledger prompt and the demo warning answered).</summary>
    Friend Shared Function OpenLedger(ByVal Bo As Purchase) As GUI.Controls.Ledger
        ' The Dialogs scope opens with no queued answers and is closed before the control is
        ' looked up, so both menu clicks run inside it, mnuPage1 before mnuLedger.
        Using Answers As New Dialogs()
            ClickMenu("mnuPage1")
            ClickMenu("mnuLedger")
        End Using
        ' Single throws unless the page holds exactly one Ledger control, so none or a second one
        ' fails here rather than in a later step.
        Return Dialogs.AllControls(Page()).OfType(Of GUI.Controls.Ledger)().Single()
    End Function

    ''' <summary>
    ''' Of all ToolStrips under the control, the first one holding a "Split Check" item is taken; it
    ''' is the strip whose New, Edit, Remove and other items the tests click.
    ''' </summary>
    Friend Shared Function Strip(ByVal Ledger As Control) As ToolStrip
        Return Dialogs.AllControls(Ledger).OfType(Of ToolStrip)().First(Function(s) s.Items.ContainsKey("Split Check"))
    End Function

    ''' <summary>Fills the transaction dialog as a user types it, then Save &amp; Close.</summary>
    Private Shared Function Fill(ByVal Payee As String, ByVal Amount As String) As Action(Of Form)
        ' A Payee of Nothing leaves the payee as the dialog opened it, which the edit cases rely
        ' on; the amount is always written, so an empty string reaches the row as a blank amount.
        Return Sub(f)
                   If Payee IsNot Nothing Then
                       Dialogs.Find(Of TextBox)(f, "txtPayee").Text = Payee
                       ' WriteValue pushes the text into the bound data at once, so the value is
                       ' in the row before Save & Close runs rather than waiting for the box to
                       ' validate.
                       Dialogs.Find(Of TextBox)(f, "txtPayee").DataBindings("Text").WriteValue()
                   End If
                   Dialogs.Find(Of Control)(f, "mskAmt").Text = Amount
                   Dialogs.Find(Of Control)(f, "mskAmt").DataBindings("Text").WriteValue()
                   Dialogs.Find(Of Button)(f, "btnSaveClose").PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub LedgerTabAddsEditsRemovesReImportsAndRefusesChecksAndTrustExportInDemo()
        Dim Bo As Purchase = NewPurchase()
        Dim Ledger As GUI.Controls.Ledger = OpenLedger(Bo)
        Dim Trans As Transactions = Bo.LedgerBO.Transactions
        ' Imported is the number of rows the ledger already holds from the case; every later row
        ' count is measured against it.
        Dim Imported As Integer = Trans.DataTable.Rows.Count
        ' The two answers fill the two transaction dialogs in the order they open: 250.50 and
        ' 1,200.75, which add to 1,451.25.
        Using Answers As New Dialogs(Fill("Title Co", "250.50"), Fill("Tax Office", "1,200.75"))
            Dialogs.ClickItem(Strip(Ledger).Items("New"))
            Dialogs.ClickItem(Strip(Ledger).Items("New"))
        End Using
        Assert.Equal(Imported + 2, Trans.DataTable.Rows.Count)
        Assert.Equal(2, Trans.NumOfPayments)
        Assert.Equal(1451.25, Trans.TotalPaymentsAmount)
        ' The difference label shows the 1,451.25 payments total in parentheses, so nothing on the
        ' deposit side offsets it here.
        Assert.Equal("(1,451.25)", Dialogs.Find(Of Label)(Ledger, "lblCurrDiffAmt").Text)

        ' Edit the row chosen in the grid, then remove it.
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = Dialogs.AllControls(Ledger).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().Single()
        ' The second grid row is made active so Edit opens it; its transId finds the same DataRow,
        ' and Rows.Find works only when the table has a primary key.
        Grid.ActiveRow = Grid.Rows(1)
        Dim First As DataRow = Trans.DataTable.Rows.Find(Grid.Rows(1).Cells("transId").Value)
        Using Answers As New Dialogs(Fill(Nothing, "99.10"))
            Dialogs.ClickItem(Strip(Ledger).Items("Edit"))
        End Using
        ' The amount is read from the row found before the edit, which proves the change landed on
        ' that row and not on a new one.
        Assert.Equal(99.1, CDbl(First("amount")))
        ' "Yes" answers the confirmation that Remove asks for; the count then drops back to
        ' Imported + 1.
        Using Answers As New Dialogs("Yes")
            Dialogs.ClickItem(Strip(Ledger).Items("Remove"))
        End Using
        Assert.Equal(Imported + 1, Trans.DataTable.Rows.Count)

        ' Checks to print are picked, but the demo install prints none and exports nothing.
        Dialogs.Find(Of Button)(Ledger, "btnSelectAll").PerformClick()
        Assert.True(Strip(Ledger).Items("Print Check").Enabled)
        ' One OK answer is queued for each not-licensed message, and Seen records the messages in
        ' the order they were shown.
        Using Answers As New Dialogs("OK", "OK")
            Dialogs.ClickItem(Strip(Ledger).Items("Print Check"))
            ' Export to trust sits in the drop-down of the first item of the ledger's only
            ' MenuStrip and is clicked by its item key.
            CType(Dialogs.AllControls(Ledger).OfType(Of MenuStrip)().Single().Items(0), ToolStripMenuItem).DropDownItems("ExportToTrustToolStripMenuItem").PerformClick()
            Assert.Equal(2, Answers.Seen.Count)
            Assert.Contains("Ledger module is not licensed", Answers.Seen(0))
            Assert.Contains("Export to trust module is not licensed", Answers.Seen(1))
        End Using

        ' Re-import: the ledger made again from the case.
        Using Answers As New Dialogs("Yes")
            Dialogs.ClickItem(Strip(Ledger).Items("Re-Import Ledger"))
        End Using
        ' The rows are read again through Bo.LedgerBO rather than Trans, so the check holds even
        ' if re-import gives the ledger a new Transactions object; the count returns to Imported.
        Assert.Equal(Imported, Bo.LedgerBO.Transactions.DataTable.Rows.Count)
    End Sub

    ''' <summary>
    ''' Add Transaction, then Save &amp; Close with nothing typed: the blank row is dropped and the
    ''' dialog closes; typing after it edits no saved entry (the loan proceeds deposit stays).
    ''' </summary>
    <Fact>
    Public Sub BlankNewTransactionSavedAndClosedIsDroppedAndEditsNoSavedEntry()
        Dim Bo As Purchase = NewPurchase()
        ' A Line2Amount in section 200 gives the ledger a saved deposit, so there is an entry that
        ' a stray edit could change.
        Bo.Group200.Line2Amount = 240000
        Dim Ledger As GUI.Controls.Ledger = OpenLedger(Bo)
        ' Each row is listed as its payee and amount, so comparing the lists taken before and
        ' after shows any added or altered row.
        Dim Entries As Func(Of String()) = Function() Bo.LedgerBO.Transactions.DataTable.Rows.Cast(Of DataRow)().Select(Function(r) r("payee").ToString() & " " & r("amount").ToString()).ToArray()
        Dim Saved As String() = Entries()
        Dim StayedOpen As Boolean
        ' Save & Close is clicked before anything is typed; City Water 125 is typed only if the
        ' dialog stays visible, and it would then alter the entries.
        Using Answers As New Dialogs(New Action(Of Form)(Sub(f)
                                                             Dialogs.Find(Of Button)(f, "btnSaveClose").PerformClick()
                                                             StayedOpen = f.Visible
                                                             If StayedOpen Then Fill("City Water", "125")(f)
                                                         End Sub))
            Dialogs.ClickItem(Strip(Ledger).Items("New"))
        End Using
        Assert.False(StayedOpen)
        Assert.Equal(Saved, Entries())
    End Sub

    ''' <summary>
    ''' A deposit saved without an amount is refused; the Amount box then clicked takes the keys
    ''' typed (they go to the box that has the focus), and Save &amp; Close keeps the amount.
    ''' </summary>
    <Fact>
    Public Sub AmountClickedAndTypedAfterTheBlankAmountMessageIsKept()
        Dim Bo As Purchase = NewPurchase()
        Dim Ledger As GUI.Controls.Ledger = OpenLedger(Bo)
        Using Answers As New Dialogs(New Action(Of Form)(Sub(f)
                                                             ' Deposit is chosen so that the kept amount shows up
                                                             ' in TotalDepositsAmount; Fill writes the payee and
                                                             ' an empty amount, then clicks Save & Close, which
                                                             ' raises the blank-amount message.
                                                             Dialogs.Find(Of RadioButton)(f, "optDeposit").Checked = True
                                                             Fill("City Water", "")(f)
                                                             ' mskAmt receives two messages before any key; the
                                                             ' keys below go only to controls reporting Focused,
                                                             ' so they reach the Amount box only if these
                                                             ' messages moved the focus there.
                                                             TypedEntryTests.Send(Dialogs.Find(Of Control)(f, "mskAmt"), &H201, 1)
                                                             TypedEntryTests.Send(Dialogs.Find(Of Control)(f, "mskAmt"), &H202, 0)
                                                             For Each Key As Char In "125"
                                                                 For Each Focused As Control In Dialogs.AllControls(f).Where(Function(c) c.Focused)
                                                                     ' Each character's code is sent as its own message
                                                                     ' to the focused control, so the text arrives as
                                                                     ' typed input rather than as a Text assignment.
                                                                     TypedEntryTests.Send(Focused, &H102, AscW(Key))
                                                                 Next
                                                             Next
                                                             Dialogs.Find(Of Button)(f, "btnSaveClose").PerformClick()
                                                             ' A dialog still open is cancelled so the test
                                                             ' cannot hang; the total check below then fails
                                                             ' instead.
                                                             If f.Visible Then Dialogs.Find(Of Button)(f, "btnCancel").PerformClick()
                                                         End Sub))
            Dialogs.ClickItem(Strip(Ledger).Items("New"))
            ' The blank-amount text must be the second entry that Seen records, and it is checked
            ' while the Dialogs scope is still open.
            Assert.Equal("Invalid: Transaction amount can not be blank.", Answers.Seen(1))
        End Using
        ' Typing 125 on a deposit gives a deposits total of 125.
        Assert.Equal(125.0, Bo.LedgerBO.Transactions.TotalDepositsAmount)
    End Sub

    ''' <summary>
    ''' Select All runs first, so the Combine and Split Check items are enabled according to what it
    ''' picked; the strip is returned so the caller can click the item.
    ''' </summary>
    Private Shared Function Pick(ByVal Ledger As Control) As ToolStrip
        Dialogs.Find(Of Button)(Ledger, "btnSelectAll").PerformClick()
        Return Strip(Ledger)
    End Function

    <Fact>
    Public Sub CombineMakesOneCheckOfTheSumToTheirPayee()
        Dim Bo As Purchase = NewPurchase()
        Dim Ledger As GUI.Controls.Ledger = OpenLedger(Bo)
        ' Two payments to the same payee, 100.00 and 50.25.
        Using Answers As New Dialogs(Fill("Title Co", "100.00"), Fill("Title Co", "50.25"))
            Dialogs.ClickItem(Strip(Ledger).Items("New"))
            Dialogs.ClickItem(Strip(Ledger).Items("New"))
        End Using
        ' Combine: the two checks to print become one check to their payee.
        Using Answers As New Dialogs(New Action(Of Form)(Sub(f) Dialogs.Find(Of Button)(f, "btnSaveClose").PerformClick()))
            Dialogs.ClickItem(Pick(Ledger).Items("Combine"))
        End Using
        Dim Rows As DataRowCollection = Bo.LedgerBO.Transactions.DataTable.Rows
        ' The two rows become one, 100.00 + 50.25 = 150.25; a count of 1 also means no imported
        ' rows sit beside it in this case.
        Assert.Equal(1, Rows.Count)
        Assert.Equal({"Title Co", "150.25"}, {CStr(Rows(0)("payee")), CDbl(Rows(0)("amount")).ToString("0.00")})
        Assert.Equal(150.25, Bo.LedgerBO.Transactions.TotalPaymentsAmount)
    End Sub

    ''' <summary>Select All leaves out a wire payment (it has no Select box): one check picked, so Split and not Combine.</summary>
    <Fact>
    Public Sub SelectAllLeavesOutWirePayments()
        Dim Bo As Purchase = NewPurchase()
        Dim Ledger As GUI.Controls.Ledger = OpenLedger(Bo)
        ' Wire is ticked and written to its binding before Fill, so the second payment is saved as
        ' a wire of 75.00.
        Dim Wire As Action(Of Form) = Sub(f)
                                          Dialogs.Find(Of CheckBox)(f, "chkWire").Checked = True
                                          Dialogs.Find(Of CheckBox)(f, "chkWire").DataBindings("Checked").WriteValue()
                                          Fill("First Bank", "75.00")(f)
                                      End Sub
        Using Answers As New Dialogs(Fill("Title Co", "100.00"), Wire)
            Dialogs.ClickItem(Strip(Ledger).Items("New"))
            Dialogs.ClickItem(Strip(Ledger).Items("New"))
        End Using
        ' Select All picks only the 100.00 check, and with one check picked Combine is disabled
        ' while Split Check is enabled.
        Assert.False(Pick(Ledger).Items("Combine").Enabled)
        Assert.True(Strip(Ledger).Items("Split Check").Enabled)
    End Sub

    <Fact>
    Public Sub SplitCheckSavesTheChecksWhenTheyAddUpToTheOriginal()
        Dim Bo As Purchase = NewPurchase()
        Dim Ledger As GUI.Controls.Ledger = OpenLedger(Bo)
        Using Answers As New Dialogs(Fill("Title Co", "300.00"))
            Dialogs.ClickItem(Strip(Ledger).Items("New"))
        End Using
        ' The copy of the check made 100.00, a new check of 200.00: OK only once they add up.
        Dim OkAfter As New List(Of Boolean)
        ' Edit opens the copy of the 300.00 check, which the next answer sets to 100.00, and OK
        ' stays disabled because 100.00 falls short; New adds Bank 200.00, and 100.00 + 200.00 =
        ' 300.00 enables OK.
        Dim Split As Action(Of Form) =
            Sub(f)
                Dim Ok As Button = Dialogs.Find(Of Button)(f, "btnOK")
                Dim Items As ToolStripItemCollection = Dialogs.AllControls(f).OfType(Of ToolStrip)().Single().Items
                Dialogs.ClickItem(Items("Edit"))
                OkAfter.Add(Ok.Enabled)
                Dialogs.ClickItem(Items("New"))
                OkAfter.Add(Ok.Enabled)
                Ok.PerformClick()
            End Sub
        ' The answers are queued in the order the forms open: first the split dialog, then the
        ' Edit and New dialogs opened from inside it.
        Using Answers As New Dialogs(Split, Fill(Nothing, "100.00"), Fill("Bank", "200.00"))
            Dialogs.ClickItem(Pick(Ledger).Items("Split Check"))
        End Using
        Assert.Equal({False, True}, OkAfter)
        ' The rows are sorted by amount, so 100.00 comes before 200.00.
        Dim Rows As DataRow() = Bo.LedgerBO.Transactions.DataTable.Select("", "amount")
        Assert.Equal({"Title Co 100.00", "Bank 200.00"}, Rows.Select(Function(r) r("payee").ToString() & " " & CDbl(r("amount")).ToString("0.00")))
        ' The payment count label shows the two checks that replaced the one original.
        Assert.Equal("2", Dialogs.Find(Of Label)(Ledger, "lblCurrPayCnt").Text)
    End Sub

    <Fact>
    Public Sub SubAccountNumberIsSavedWithTheFile()
        Dim Bo As Purchase = NewPurchase()
        Dim Ledger As GUI.Controls.Ledger = OpenLedger(Bo)
        Using Answers As New Dialogs(New Action(Of Form)(Sub(f)
                                                             Dialogs.Find(Of TextBox)(f, "txtSubAcctNo").Text = "SA-1001"
                                                             Dialogs.Find(Of Button)(f, "btnSave").PerformClick()
                                                         End Sub))
            Dialogs.Find(Of Button)(Ledger, "btnSubAcctNo").PerformClick()
        End Using
        Assert.Equal("SA-1001", Dialogs.Find(Of Control)(Ledger, "lblCurrSubAcct").Text)
        ' Saved as the program saves behind the demo check, then opened again.
        Dim File As String = Path.Combine(Path.GetTempPath(), "ezledger" & Guid.NewGuid().ToString("N") & ".hud")
        Provider().CaseManager.SaveFile(File, False, False)
        ' A new purchase is opened between the save and the load, so the sub-account read
        ' afterwards can only come from the file.
        NewPurchase()
        Provider().CaseManager.LoadFile(File)
        Assert.Equal("SA-1001", Provider().CaseManager.PurchaseBO.LedgerBO.SubAccountNum)
    End Sub

End Class

''' <summary>
''' The ledger rules: a transaction is kept only with an amount above zero, a payee and, for a
''' check, a numeric check number; counts and totals follow the kept rows by type.
''' </summary>
Public Class LedgerRuleTests

    ''' <summary>
    ''' Add puts a row straight into the DataTable with no checks; the rules are applied when
    ''' SaveToCache runs.
    ''' </summary>
    Private Shared Sub Add(ByVal Trans As Transactions, ByVal Type As Constants.TransType, ByVal Amount As Object, ByVal Payee As Object, ByVal RefNum As Object)
        Dim Row As DataRow = Trans.DataTable.NewRow()
        Row("transType") = Type : Row("amount") = Amount : Row("payee") = Payee : Row("refNum") = RefNum
        Trans.DataTable.Rows.Add(Row)
    End Sub

    <Fact>
    Public Sub TransactionsAreCheckedBeforeTheyAreKeptAndTotalledByType()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            t.Manager.PurchaseBO.CreateLedger()
            Dim Trans As Transactions = t.Manager.PurchaseBO.LedgerBO.Transactions
            ' Each case breaks one rule (amount missing, amount zero, payee missing, or a check
            ' number containing a letter), and its fourth element is the message expected.
            For Each Wrong As Object() In {New Object() {DBNull.Value, "Bank", DBNull.Value, "Transaction amount can not be blank."},
                                            New Object() {0.0, "Bank", DBNull.Value, "Invalid transaction amount."},
                                            New Object() {10.0, DBNull.Value, DBNull.Value, "Payee/Payor can not be blank."},
                                            New Object() {10.0, "Bank", "12A", "Check # must be numeric."}}
                Add(Trans, Constants.TransType.Payment, Wrong(0), Wrong(1), Wrong(2))
                ' SaveToCache throws for the pending row, and the exception's message is the
                ' rule's text.
                Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() Trans.SaveToCache(Nothing))
                Assert.Equal(CStr(Wrong(3)), ex.Message)
                ' The refused row stays pending, the totals as they were.
                Assert.Equal(0, Trans.NumOfPayments)
                ' CancelChanges drops the refused row; if it stayed pending, it would fail the
                ' next save again, and the next case would see its message instead of its own.
                Trans.CancelChanges()
            Next
            Add(Trans, Constants.TransType.Deposit, 1500.0, "John Buyer", DBNull.Value)
            ' 10.006 + 250.00 = 260.006, and the expected total of 260.01 shows that payments are
            ' counted to two decimal places.
            Add(Trans, Constants.TransType.Payment, 10.006, "Bank", "1001")
            Add(Trans, Constants.TransType.Payment, 250.0, "Title Co", DBNull.Value)
            Trans.SaveToCache(Nothing)
            Assert.Equal({1, 2}, {Trans.NumOfDeposits, Trans.NumOfPayments})
            Assert.Equal(260.01, Trans.TotalPaymentsAmount)
            ' 1,500.00 − 260.01 = 1,239.99, compared to two decimal places.
            Assert.Equal(1239.99, Trans.Difference, 2)
        End Using
    End Sub

    ''' <summary>The ledger report's client row shows the case's settlement and funding dates.</summary>
    <Fact>
    Public Sub LedgerReportShowsTheSettlementAndFundingDates()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            With t.Manager.PurchaseBO
                .CreateLedger()
                ' The dates are set as text, and the client row is expected to hold each one in
                ' short date form.
                .SettlementAgent.SettlementDate = "03/15/2026"
                .SettlementAgent.FundingDate = "03/17/2026"
                Dim client As DataRow = .LedgerBO.ClientDataTable.Rows(0)
                Assert.Equal(CDate("03/15/2026").ToShortDateString, client("SettlementDate"))
                Assert.Equal(CDate("03/17/2026").ToShortDateString, client("FundingDate"))
            End With
        End Using
    End Sub

End Class
