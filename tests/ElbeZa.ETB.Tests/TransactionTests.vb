''' <summary>
''' Bank transactions, deposit slips and month-end statements.
''' </summary>
Public Class TransactionTests

    <Fact>
    Public Sub TransactionListsMarkChecksToPrintAndVoids()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' For the lease matter on the trust bank, an unprinted check shows To print as its RefNo.
        ' A voided check shows Void Check as its type.
        Dim ofMatter As DataTable = New MatterTransactionsView(server, EtbDb.AcmeLease, EtbDb.TrustBank).DataTable
        Assert.Equal(4, ofMatter.Rows.Count)
        Assert.Equal("To print", ofMatter.Select("TransactionsID = '" & EtbDb.Check.ToString() & "'")(0)("RefNo"))
        Assert.Equal("Void Check", ofMatter.Select("RefNo = '1001'")(0)("TransType"))
        Assert.Equal("Receipt", ofMatter.Select("RefNo = 'D-2'")(0)("TransType"))

        Dim ofClient As DataTable = New ClientTransactionsView(server, EtbDb.Acme, EtbDb.TrustBank).DataTable
        Assert.Equal(4, ofClient.Rows.Count)
        Assert.Equal(1, Rows(ofClient, "RefNo = 'To print' AND Status = 'Committed'"))
        Assert.Equal(1, Rows(ofClient, "TransType = 'Void Check'"))
        ' The constructor without arguments lists all 7 transactions.
        Assert.Equal(7, New ClientTransactionsView(server).DataTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub DepositSlipsListTheirReceiptsAndFreeOnes()
        Dim server As IDataServer = EtbDb.Upgraded()
        Dim slips As DataTable = New DepositSlipsView(server, EtbDb.TrustBank).DataTable
        Assert.Equal(2, slips.Rows.Count)
        ' The two trust slips add up to 3500. The operating bank has none.
        Assert.Equal(3500, slips.AsEnumerable().Sum(Function(r) CDbl(r("Amount"))), 2)
        Assert.Equal(0, New DepositSlipsView(server, EtbDb.OpBank).DataTable.Rows.Count)

        Dim onSlip As DataTable = New DepositSlipTransactions(server, EtbDb.Slip).DataTable
        ' The slip's receipts come in RefNo order. ClientName comes in surname-comma-given form.
        Assert.Equal(New String() {"D-1", "D-2"}, onSlip.AsEnumerable().Select(Function(r) r("RefNo").ToString()).ToArray())
        Assert.Equal("Baker, Ann", onSlip.Rows(0)("ClientName"))
        ' Passing the bank as well adds the one receipt not on any slip: 700, with Linked = 0.
        Dim withFree As DataTable = New DepositSlipTransactions(server, EtbDb.TrustBank, EtbDb.Slip).DataTable
        Assert.Equal(3, withFree.Rows.Count)
        Assert.Equal(1, Rows(withFree, "Linked = 0 AND Amount = 700"))

        Dim print As New DepositPrintView(server, EtbDb.Deposit2)
        Assert.Equal("First Bank - Trust", print.DataTable.Rows(0)("BankAccountName"))
        Assert.Equal("AC", print.DataTable.Rows(0)("ClientID"))
        ' ReportName appends the Reports folder and the report file to the folder it is given.
        Assert.Equal("C:\ETB\Reports\rptPrintDeposit.rpt", print.ReportName("C:\ETB"))

        Dim statements As DataTable = New MonthEndStatementsView(server, EtbDb.TrustBank).DataTable
        ' Statements come back in order, Open then Reconciled.
        Assert.Equal(New String() {"Open", "Reconciled"}, statements.AsEnumerable().Select(Function(r) r("Status").ToString()).ToArray())
    End Sub

End Class
