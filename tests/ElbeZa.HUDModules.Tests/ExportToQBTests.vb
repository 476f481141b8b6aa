Imports System.IO
Imports System.Reflection
Imports ElbeZa.HUD
Imports ElbeZa.HUD.ExportToQB
Imports Xunit

''' <summary>
''' Ledger > File > Export to QuickBooks (076): the account lists, the Export button and the IIF
''' file the export writes from the case's ledger.
''' </summary>
Public Class ExportToQBTests

    ''' <summary>
    ''' Calls a non-public instance method of the target by name through reflection and passes the
    ''' arguments in order. Public or shared methods are not matched by these flags; GetMethod then
    ''' returns Nothing, so a wrong name fails here with a NullReferenceException.
    ''' </summary>
    Private Shared Function Invoke(ByVal target As Object, ByVal method As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    <Fact>
    Public Sub ExportWritesOneBalancedBlockPerTransactionWithTheChosenMemo()
        ' The case is saved before the export so that it has the file name used in the memo
        ' column. The ledger must exist before its transaction table is read below.
        Using t As New HudTestCase
            With t.Manager
                .CreateNew(Constants.FileType.Purchase)
                ' A full path, as the file dialogs give it (the memo takes the file name alone).
                .SaveFile(Path.Combine(t.Folder, "Smith.hud"), False, False)
                .PurchaseBO.CreateLedger()
            End With
            Dim trans As DataTable = t.Manager.PurchaseBO.LedgerBO.Transactions.DataTable
            ' Values follow the table's column order: id, type, a flag, date, check number,
            ' amount, payee, five empty columns and the memo. The flag (False here, True on the
            ' payment) comes out as N and Y in the exported TRNS line.
            trans.Rows.Add(Guid.NewGuid(), Constants.TransType.Deposit, False, New Date(2026, 3, 2), "", 1500.0, "John Buyer", "", "", "", "", "", "Down payment")
            trans.Rows.Add(Guid.NewGuid(), Constants.TransType.Payment, True, New Date(2026, 3, 3), "1001", 250.5, "Title Co", "", "", "", "", "", "")

            Dim export As New ExportToQB(t.Manager.PurchaseBO)
            export.TrustAccount = "Trust Checking"
            export.LiabilityAccount = "Client Funds"
            ' With both memo options, a memo is joined to the case file name by " & ", giving
            ' "Down payment & Smith.hud". The payment's empty memo leaves the file name on its
            ' own.
            export.MemoOption = QB.ExportToQB.QBExportFormatLedger.MemoOption.options_both
            ' The name has no extension; the file read back is export.iif, so the writer adds .iif
            ' itself.
            export.ExportFileName = Path.Combine(t.Folder, "export")

            export.ExportDeposits = False
            ' With deposits left out, only the payment is written: three header lines and one
            ' TRNS, SPL, ENDTRNS block, six lines in all.
            Invoke(export, "WriteToFile")
            Dim lines As String() = File.ReadAllLines(Path.Combine(t.Folder, "export.iif"))
            Assert.Equal({"!TRNS", "!SPL", "!ENDTRNS", "TRNS", "SPL", "ENDTRNS"}, lines.Select(Function(l) l.Split(ControlChars.Tab)(0)))

            export.ExportDeposits = True
            Invoke(export, "WriteToFile")
            lines = File.ReadAllLines(Path.Combine(t.Folder, "export.iif"))
            Dim deposit As String() = lines(3).Split(ControlChars.Tab)
            Dim depositSplit As String() = lines(4).Split(ControlChars.Tab)
            ' The deposit goes into the trust account under the payee as a positive amount, with a
            ' thousands separator and two decimals.
            Assert.Equal({"TRNS", "DEPOSIT", "Trust Checking", "John Buyer", "1,500.00", "Down payment & Smith.hud", "N"},
                         {deposit(0), deposit(2), deposit(4), deposit(5), deposit(7), deposit(9), deposit(10)})
            ' The split carries the same 1,500.00 with the opposite sign into the liability
            ' account, so each block's TRNS and SPL amounts sum to zero.
            Assert.Equal({"SPL", "GENERAL JOURNAL", "Client Funds", "-1,500.00"}, {depositSplit(0), depositSplit(2), depositSplit(4), depositSplit(7)})
            Dim check As String() = lines(6).Split(ControlChars.Tab)
            Assert.Equal({"CHECK", "-250.50", "1001", "Smith.hud", "Y"}, {check(2), check(7), check(8), check(9), check(11)})
            Assert.Equal("250.50", lines(7).Split(ControlChars.Tab)(7))
            ' The closing ENDTRNS line has no tab-separated fields after it.
            Assert.Equal("ENDTRNS", lines(8))
        End Using
    End Sub

    <Fact>
    Public Sub ExportStaysOffUntilBothAccountsAreChosenFromTheChartOfAccountsAndClassesListed()
        ' The Dialogs instance collects the message boxes raised inside the Using block; its Text
        ' is read after the Help click.
        Using t As New HudTestCase, answers As New Dialogs
            t.Manager.CreateNew(Constants.FileType.Purchase)
            t.Manager.PurchaseBO.CreateLedger()
            Dim frm As New frmQBAccount(New ExportToQB(t.Manager.PurchaseBO))
            frm.Show()
            ' Lists as QuickBooks exports them: its file header, then the list's header and rows, CRLF.
            Dim header As String = "!HDR" & vbTab & "PROD" & vbTab & "VER" & vbCrLf & "HDR" & vbTab & "QuickBooks Pro" & vbTab & "Version 20.0D" & vbCrLf
            ' ParseFile takes the file text, the list's header tag and its row tag, and returns
            ' that list's names in file order. The !HDR and HDR lines before the list match
            ' neither tag and add nothing.
            Dim accounts As BindingSource = CType(Invoke(frm, "ParseFile", header & "!ACCNT" & vbTab & "NAME" & vbTab & "REFNUM" & vbTab & "ACCNTTYPE" & vbCrLf &
                "ACCNT" & vbTab & "Trust Checking" & vbTab & "1" & vbTab & "BANK" & vbCrLf & "ACCNT" & vbTab & "Client Funds" & vbTab & "2" & vbTab & "OCLIAB" & vbCrLf, "!ACCNT", "ACCNT"), BindingSource)
            Assert.Equal({"Trust Checking", "Client Funds"}, accounts.Cast(Of String)())
            Dim classes As BindingSource = CType(Invoke(frm, "ParseFile", header & "!CLASS" & vbTab & "NAME" & vbTab & "HIDDEN" & vbCrLf &
                "CLASS" & vbTab & "Closings" & vbTab & "N" & vbCrLf & "CLASS" & vbTab & "Refinance" & vbTab & "N" & vbCrLf, "!CLASS", "CLASS"), BindingSource)
            Assert.Equal({"Closings", "Refinance"}, classes.Cast(Of String)())
            Dim trust As ComboBox = Dialogs.Find(Of ComboBox)(frm, "cboTrustAssetAccount")
            Dim liability As ComboBox = Dialogs.Find(Of ComboBox)(frm, "cboLiabilityAccount")
            ' The same parsed names go into both combos. Trust then takes index 0 and liability
            ' takes index 1.
            trust.Items.AddRange(accounts.Cast(Of Object).ToArray())
            liability.Items.AddRange(accounts.Cast(Of Object).ToArray())
            Dim export As Button = Dialogs.Find(Of Button)(frm, "btnOK")
            ' Export stays disabled until both the trust account and the liability account have a
            ' selection; one alone is not enough.
            Assert.False(export.Enabled)
            trust.SelectedIndex = 0
            Assert.False(export.Enabled)
            liability.SelectedIndex = 1
            Assert.True(export.Enabled)

            ' The help file is not found in the test run, so Help reports it in a message box
            ' instead of opening it.
            Dialogs.Find(Of Button)(frm, "btnHelp").PerformClick()
            Assert.EndsWith("QModuleHelp.chm file not found.", answers.Text)
            frm.Close()
        End Using
    End Sub

    ''' <summary>A last account cut short after its name is listed, not a crash.</summary>
    <Fact>
    Public Sub AccountListWhoseLastRecordEndsAtTheNameIsRead()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim frm As New frmQBAccount(New ExportToQB(t.Manager.PurchaseBO))
            ' The last record has no type column and no trailing CRLF, yet its name is still
            ' listed.
            Dim accounts As BindingSource = CType(Invoke(frm, "ParseFile", "!ACCNT" & vbTab & "NAME" & vbTab & "ACCNTTYPE" & vbCrLf &
                "ACCNT" & vbTab & "Trust Checking" & vbTab & "BANK" & vbCrLf & "ACCNT" & vbTab & "Client Funds", "!ACCNT", "ACCNT"), BindingSource)
            Assert.Equal({"Trust Checking", "Client Funds"}, accounts.Cast(Of String)())
        End Using
    End Sub

    ''' <summary>The account list ends at the next list's header, whose columns also name ACCNT.</summary>
    <Fact>
    Public Sub AccountListStopsAtTheNextListInTheFile()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim frm As New frmQBAccount(New ExportToQB(t.Manager.PurchaseBO))
            ' The !INVITEM header ends the account list even though ACCNT is one of its columns.
            ' Its INVITEM row is therefore not read as an account.
            Dim accounts As BindingSource = CType(Invoke(frm, "ParseFile", "!ACCNT" & vbTab & "NAME" & vbTab & "ACCNTTYPE" & vbCrLf &
                "ACCNT" & vbTab & "Trust Checking" & vbTab & "BANK" & vbCrLf & "!INVITEM" & vbTab & "NAME" & vbTab & "INVITEMTYPE" & vbTab & "ACCNT" & vbCrLf &
                "INVITEM" & vbTab & "Title Search" & vbTab & "SERV" & vbTab & "Fees" & vbCrLf, "!ACCNT", "ACCNT"), BindingSource)
            Assert.Equal({"Trust Checking"}, accounts.Cast(Of String)())
        End Using
    End Sub

End Class
