''' <summary>Life Style Analysis: accounts, statements, transactions, their summary and reports.</summary>
Public Class LifeStyleTests

    <Fact>
    Public Sub Accounts_AddEditRemove_EmptyOrDuplicateNameRefused()
        Dim Lsa As LifeStyleAnalyzer = NewCase().LifeStyleAnalyzerBO
        ' Account types are passed as the enum member's name, not as its number.
        Dim Bank As String = LifeStyleAnalyzer.AccountTypeID.BankAccount.ToString
        Lsa.AddAccountName(Bank, "First Bank")
        ' Assert.Throws needs the exact Exception type: a second account with the same name and
        ' type is refused.
        Assert.Throws(Of Exception)(Sub() Lsa.AddAccountName(Bank, "First Bank"))
        ' A name made only of spaces is refused the same way as an empty one.
        Assert.Throws(Of Exception)(Sub() Lsa.AddAccountName(Bank, "  "))
        ' The new account's ID is read from the first row of the account table by its column
        ' constant.
        Dim ID As Guid = CType(Lsa.AccountName.Rows(0)(LifeStyleAnalyzer.colAcNameID), Guid)
        Lsa.EditAccountName(ID, "Second Bank")
        ' Editing renames the existing row in place. The view still holds one account, not two.
        Assert.Equal(1, Lsa.GetAccountView(Bank).Count)
        Assert.Equal("Second Bank", Lsa.GetAccountView(Bank)(0)(LifeStyleAnalyzer.colDescription))
        ' Deleting by ID empties the bank-account view.
        Lsa.DeleteAccountName(ID)
        Assert.Equal(0, Lsa.GetAccountView(Bank).Count)
    End Sub

    <Fact>
    Public Sub StatementsAndTransactions_SummaryAndReports()
        Dim Lsa As LifeStyleAnalyzer = NewCase().LifeStyleAnalyzerBO
        Dim Bank As String = LifeStyleAnalyzer.AccountTypeID.BankAccount.ToString
        Lsa.AddAccountName(Bank, "First Bank")
        Dim Account As Guid = CType(Lsa.AccountName.Rows(0)(LifeStyleAnalyzer.colAcNameID), Guid)
        Lsa.AddStatement(Account, #1/31/2010#, 1000, 500)
        ' A second statement on the same account with the same date is refused, whatever its
        ' amounts.
        Assert.Throws(Of Exception)(Sub() Lsa.AddStatement(Account, #1/31/2010#, 0, 0))
        ' The statement ID is used both to add transactions and, as a string, to filter the
        ' transaction view.
        Dim Statement As Guid = CType(Lsa.Statement.Rows(0)(LifeStyleAnalyzer.colStatementID), Guid)
        Lsa.AddTransaction(Statement, #1/5/2010#, "Grocer", 300, "1", CDFEnum.TransType.Expense, False, "")
        Lsa.AddTransaction(Statement, #1/9/2010#, "Grocer", 200, "1", CDFEnum.TransType.Expense, False, "")
        ' Both transactions come back under their statement.
        Assert.Equal(2, Lsa.GetTransactionView(Statement.ToString).Count)
        ' The summary's second row holds the expenses of the bank accounts.
        Dim Expenses As Func(Of Double) = Function() CDbl(Lsa.GetSummaryView().Cast(Of DataRowView).Single(Function(r) CInt(r(LifeStyleAnalyzer.colSummaryID)) = 2)(LifeStyleAnalyzer.colSIBankTotal))
        ' The expected 500 is the two expenses added together: 300 + 200.
        Assert.Equal(500.0, Expenses())
        ' Row 1 of the transaction table is the second transaction added, the one for 200.
        ' Deleting it should leave 300.
        Dim Second As Guid = CType(Lsa.Transaction.Rows(1)(LifeStyleAnalyzer.colTransID), Guid)
        Lsa.DeleteTransaction(Second)
        Assert.Equal(1, Lsa.GetTransactionView(Statement.ToString).Count)
        Assert.Equal(300.0, Expenses())

        Dim Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
        ' The statement print report must carry the transaction's payee in one of its data tables.
        Viewer.LoadLSPrintStatReport(Account, Statement, "First Bank", Bank)
        Assert.Contains(ReportTables(Viewer).SelectMany(Function(t) t.Rows.Cast(Of DataRow)), Function(r) r.ItemArray.Contains("Grocer"))
        ' The analysis report over the year that holds the statement must give at least one row.
        Viewer.LoadLSAnalysisReport(#1/1/2010#, #12/31/2010#)
        Assert.NotEmpty(ReportTables(Viewer)(0).Rows)
    End Sub

    <Fact>
    Public Sub Tab_ClickedDirectly_ShowsTheScreenWithoutError()
        Provider()
        Dim Information As ElbeZa.Plugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Information")
        ' The Information plugin's tab control is read from its private container_ field, so the
        ' test can select tabs without a real mouse click.
        Dim Tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl = CType(Information.GetType.GetField("container_", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Information), Infragistics.Win.UltraWinTabControl.UltraTabControl)
        ' With no answers given, any message box the tab change raises is recorded and can be
        ' checked.
        Using Boxes As New MessageAnswers()
            ' As the click on the tab does (the tab control's own selection).
            Tabs.SelectedIndex = Tabs.TabPages.IndexOf(Tabs.Tabs("ElbeZa.CDF.LifeStyleAnalysis").TabPage)
            ' The test then goes back to the first tab. Leaving the life-style tab must not raise
            ' a message either.
            Tabs.SelectedIndex = 0
            Assert.Empty(Boxes.Shown)
        End Using
    End Sub

    ''' <summary>A statement's transactions shown again: a click on its one transaction (the row the binding is on)
    ''' turns Edit and Delete on.</summary>
    <Fact>
    Public Sub Transactions_ClickOnTheOnlyOne_TurnsEditAndDeleteOn()
        Dim Lsa As LifeStyleAnalyzer = NewCase().LifeStyleAnalyzerBO
        ' The helper gives one bank account with one statement. The transaction dialog test later
        ' reads that statement's date back.
        Dim Statement As Guid = FirstBankStatement(Lsa)
        Lsa.AddTransaction(Statement, #1/5/2010#, "Grocer", 300, "1", CDFEnum.TransType.Expense, False, "")
        ' The control is hosted on a shown form so that it gets a handle and its grid lays out
        ' rows.
        Using Host As New Form, Screen As New ElbeZa.CDF.GUI.ucLifeStyleAnalysis(Lsa)
            Host.Controls.Add(Screen)
            Host.Show()
            ' Transaction level, with the statement as parent, lists only that statement's
            ' transactions.
            Screen.DataLoadType = CDFEnum.LifeStyleTreeLevel.Transaction
            Screen.ParentID = Statement.ToString
            Screen.RefreshControl()
            System.Windows.Forms.Application.DoEvents() ' the grid shows its lines
            Dim Grid As DataGridView = Screen.grdDetails_
            ' Setting the current cell in the Payee column stands in for the user's click. It
            ' moves the binding onto the only row.
            Grid.CurrentCell = Grid.Rows(0).Cells(Grid.Columns("Payee").Index) ' the click on its payee
            ' The tool strip is found by the item it holds, not by its name or position.
            Dim Items As ToolStripItemCollection = Screen.Controls.OfType(Of ToolStrip)().First(Function(t) t.Items.ContainsKey("EditT")).Items
            Assert.True(Items("EditT").Enabled)
            Assert.True(Items("DeleteT").Enabled)
        End Using
    End Sub

    ''' <summary>At Account level a transaction row under its account and statement, clicked and deleted.</summary>
    <Fact>
    Public Sub Transactions_DeleteAtAccountLevel_RemovesTheClickedTransaction()
        Dim Lsa As LifeStyleAnalyzer = NewCase().LifeStyleAnalyzerBO
        Lsa.AddTransaction(FirstBankStatement(Lsa), #1/5/2010#, "Grocer", 300, "1", CDFEnum.TransType.Expense, False, "")
        ' The Yes answer confirms the delete prompt. Without it, the delete would not go through.
        Using Host As New Form, Screen As New ElbeZa.CDF.GUI.ucLifeStyleAnalysis(Lsa), Boxes As New MessageAnswers(DialogResult.Yes)
            Host.Controls.Add(Screen)
            Host.Show()
            ' At account level the grid shows the account, then its statement, then the
            ' transaction beneath them.
            Screen.DataLoadType = CDFEnum.LifeStyleTreeLevel.Account
            Screen.RefreshControl()
            ' The rows are expanded so the transaction row exists at index 2 before the grid is
            ' clicked.
            Screen.grdDetails_.Rows.ExpandAll(True)
            System.Windows.Forms.Application.DoEvents()
            Dim Grid As DataGridView = Screen.grdDetails_
            Grid.CurrentCell = Grid.Rows(2).Cells(3) ' the click on the transaction's payee
            ' Mono's PerformClick raises no ItemClicked: the tool strip is told of the click.
            Dim Strip As ToolStrip = Screen.Controls.OfType(Of ToolStrip)().First(Function(t) t.Items.ContainsKey("DeleteT"))
            ' OnItemClicked is protected, so it is called through reflection with the Delete item
            ' as the clicked one.
            GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Strip, {New ToolStripItemClickedEventArgs(Strip.Items("DeleteT"))})
            ' The only transaction is gone, which shows the clicked row, and no other, was the one
            ' removed.
            Assert.Equal(0, Lsa.Transaction.Rows.Count)
        End Using
    End Sub
End Class
