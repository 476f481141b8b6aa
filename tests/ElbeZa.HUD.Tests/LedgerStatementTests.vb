Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Infragistics.Win.UltraWinGrid
Imports Xunit

''' <summary>
''' The Ledger tab's Ledger Statement (the Ledger template filled from the case's ledger) and the
''' transaction dialog's payee button (the contact list of the case database).
''' </summary>
Public Class LedgerStatementTests

    ''' <summary>
    ''' Reuses the Ledger tab tests' way of opening the ledger and finding its tool strip, so both
    ''' test classes drive the same control.
    ''' </summary>
    Private Shared Function OpenLedger() As GUI.Controls.Ledger
        Return LedgerTabTests.OpenLedger(Nothing)
    End Function

    ''' <summary>
    ''' The strip's item collection is indexed by the item's Name key; an unknown key gives Nothing,
    ''' and the later click then fails.
    ''' </summary>
    Private Shared Function Item(ByVal Ledger As Control, ByVal Name As String) As ToolStripItem
        Return LedgerTabTests.Strip(Ledger).Items(Name)
    End Function

    ''' <summary>The transaction dialog filled as a user types it (a deposit or a check), then Save &amp; Close.</summary>
    Private Shared Function Fill(ByVal Deposit As Boolean, ByVal Payee As String, ByVal Amount As String) As Action(Of Form)
        ' Returns a handler instead of acting directly, so a Dialogs queue can run it on the
        ' transaction dialog when that dialog opens; each call serves exactly one dialog.
        Return Sub(f)
                   ' Only a deposit is selected explicitly; a check relies on whatever type the
                   ' dialog selects by default.
                   If Deposit Then Dialogs.Find(Of RadioButton)(f, "optDeposit").Checked = True
                   Dialogs.Find(Of TextBox)(f, "txtPayee").Text = Payee
                   ' Setting Text in code does not pass through validation, so WriteValue pushes
                   ' the payee into the bound data source before saving.
                   Dialogs.Find(Of TextBox)(f, "txtPayee").DataBindings("Text").WriteValue()
                   ' Only Text is needed from the masked amount field, so it is found as a plain
                   ' Control; the amount is typed with separators, as a user would type it.
                   Dialogs.Find(Of Control)(f, "mskAmt").Text = Amount
                   Dialogs.Find(Of Button)(f, "btnSaveClose").PerformClick()
               End Sub
    End Function

    ''' <summary>Ledger Statement on the tab's tool strip: the demo warning, then the statement's text.</summary>
    Private Shared Function Statement(ByVal Ledger As Control, ByRef Warning As String) As String
        Dim Text As String = Nothing
        ' "OK" answers the first message, the demo warning; the action then reads the statement
        ' form's text and closes that form so the click returns.
        Using Answers As New Dialogs("OK", New Action(Of Form)(Sub(f)
                                                                   ' Single demands exactly one statement control; the
                                                                   ' cast to IucTxControl reaches its text control.
                                                                   Text = DirectCast(Dialogs.AllControls(f).OfType(Of Print.ucLedgerStatement)().Single(), Print.IucTxControl).TxControl.Text
                                                                   f.Close()
                                                               End Sub))
            Dialogs.ClickItem(Item(Ledger, "Ledger Statement"))
            ' Seen(0) is the first message shown, the licence warning.
            Warning = Answers.Seen(0)
        End Using
        Return Text
    End Function

    <Fact>
    Public Sub LedgerStatementListsDepositsAndChecksWithTheirTotals()
        Dim Bo As Purchase = NewPurchase()
        Bo.Borrower.Name1 = "Bea Buyer"
        Bo.Seller.Name1 = "Sam Seller"
        Dim Ledger As GUI.Controls.Ledger = OpenLedger()
        ' One handler per New click, used in order: a 5,000.00 deposit, then checks of 250.50 and
        ' 1,200.75.
        Using Answers As New Dialogs(Fill(True, "Bea Buyer", "5,000.00"), Fill(False, "Title Co", "250.50"), Fill(False, "Tax Office", "1,200.75"))
            For i As Integer = 1 To 3
                Dialogs.ClickItem(Item(Ledger, "New"))
            Next
        End Using
        Dim Warning As String = Nothing
        Dim Text As String = Statement(Ledger, Warning)
        Assert.Contains("Ledger module is not licensed", Warning)
        ' Cuts the text from "Deposits" up to "Payments", so the check rows are left out; if
        ' "Payments" came first the length would be negative and Substring would throw.
        Dim Deposits As String = Text.Substring(Text.IndexOf("Deposits"), Text.IndexOf("Payments") - Text.IndexOf("Deposits"))
        Assert.Contains("Bea Buyer" & vbTab & vbTab & vbTab & "5,000.00", Deposits)
        Assert.DoesNotContain("Title Co", Deposits)
        Assert.Contains("Title Co" & vbTab & vbTab & vbTab & "250.50", Text)
        Assert.Contains("Tax Office" & vbTab & vbTab & vbTab & "1,200.75", Text)
        Assert.Contains("Total of 1 deposits: 5,000.00", Text)
        ' 250.50 + 1,200.75 = 1,451.25 over two checks, and the difference is 5,000.00 − 1,451.25
        ' = 3,548.75.
        Assert.Contains("Total of 2 payments: 1,451.25", Text)
        Assert.Contains("Difference: 3,548.75", Text)
        ' The signature lines name the buyer and the seller.
        Assert.Contains("Buyer" & vbTab & "Bea Buyer" & vbTab & vbTab & "Seller" & vbTab & "Sam Seller", Text)
    End Sub

    ''' <summary>
    ''' The statement's rules: a list with no transactions keeps the template's empty row; the
    ''' signature table goes when Default Settings say no authorization section.
    ''' </summary>
    <Fact>
    Public Sub StatementWithoutTransactionsOrAuthorizationSection()
        NewPurchase()
        Dim Ledger As GUI.Controls.Ledger = OpenLedger()
        ' The setting is stored as the enum's name string; it is saved before the statement is
        ' built so that the statement reads it.
        Dim Settings As New DefaultSettings With {.LedgerAuthSection = Constants.YesNo.No.ToString}
        Settings.Save()
        Dim Text As String
        Try
            Text = Statement(Ledger, Nothing)
        Finally
            ' Put back in Finally, so that later tests get the signature table even if building
            ' the statement throws.
            Settings.LedgerAuthSection = Constants.YesNo.Yes.ToString
            Settings.Save()
        End Try
        Assert.Contains("Total of 0 deposits: 0.00", Text)
        Assert.Contains("Difference: 0.00", Text)
        Assert.DoesNotContain("<<", Text)
        ' Searching from "Signatures" onward means that heading must stay even when the table
        ' goes, because IndexOf would give −1 and Substring would throw.
        Assert.DoesNotContain("Seller" & vbTab, Text.Substring(Text.IndexOf("Signatures")))
    End Sub

    <Fact>
    Public Sub PayeeButtonFillsTheTransactionFromTheChosenContact()
        Dim Bo As Purchase = NewPurchase()
        ' The second contact has an empty contact name, so the chooser must show and copy the
        ' company name as the payee.
        PartyContactsTests.AddContacts(Provider(), "Title companies", {New String() {"Tina Title", "Title Co LLC", "9 Court St", "Albany", "NY", "12207"}, New String() {"", "Abstract Inc", "1 Elm St", "Troy", "NY", "12180"}})
        Dim Ledger As GUI.Controls.Ledger = OpenLedger()

        ' In the transaction dialog the payee button lists the contacts; the company without a
        ' contact name is chosen, then the amount typed and the check saved.
        Dim Choose As Action(Of Form) = Sub(f)
                                            Dim Grid As UltraGrid = Dialogs.AllControls(f).OfType(Of UltraGrid)().First()
                                            ' The row is picked by CompanyName because that
                                            ' contact has no contact name.
                                            Grid.ActiveRow = Grid.Rows.Cast(Of UltraGridRow)().First(Function(r) CStr(r.Cells("CompanyName").Value) = "Abstract Inc")
                                            ' The OK button is matched by its caption, which
                                            ' includes the mnemonic ampersand.
                                            Dialogs.AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "&OK").PerformClick()
                                        End Sub
        Dim Shown As String() = Nothing
        ' Runs on the transaction dialog; the payee click opens the chooser, which the second
        ' queued handler, Choose, answers.
        Dim AddCheck As Action(Of Form) = Sub(f)
                                              Dialogs.Find(Of Button)(f, "btnPayee").PerformClick()
                                              ' The fields are read right after the choice, so
                                              ' they show what the chooser filled in before
                                              ' anything is saved.
                                              Shown = {"txtPayee", "txtAdd1", "txtCity", "cboState", "txtZip"}.Select(Function(n) Dialogs.Find(Of Control)(f, n).Text).ToArray()
                                              Dialogs.Find(Of Control)(f, "mskAmt").Text = "75.00"
                                              ' ValidateChildren commits the bound values, as
                                              ' tabbing out of the fields would.
                                              f.ValidateChildren()
                                              Dialogs.Find(Of Button)(f, "btnSaveClose").PerformClick()
                                          End Sub
        Using Answers As New Dialogs(AddCheck, Choose)
            Dialogs.ClickItem(Item(Ledger, "New"))
            ' The second form seen is the contact chooser, which reports "Contacts: ".
            Assert.Equal("Contacts: ", Answers.Seen(1))
        End Using
        Dim Expected As String() = {"Abstract Inc", "1 Elm St", "Troy", "NY", "12180"}
        Assert.Equal(Expected, Shown)
        ' Single requires exactly one saved transaction with that payee.
        Dim Saved As DataRow = Bo.LedgerBO.Transactions.DataTable.Select("payee = 'Abstract Inc'").Single()
        ' The stored columns are read in the same order as the dialog fields were, so one expected
        ' array checks both.
        Assert.Equal(Expected, {"payee", "address1", "city", "stateID", "zip"}.Select(Function(c) CStr(Saved(c))).ToArray())
        ' The typed "75.00" is stored as a number, 75.
        Assert.Equal(75.0, CDbl(Saved("amount")))
    End Sub

End Class
