''' <summary>
''' Test databases: a copy of bin/DBGen (version 300), the same with several rows of each kind,
''' and that one upgraded to 310 by the library's own steps.
''' </summary>
Friend Module EtbDb

    ''' <summary>
    ''' Fixed keys let the tests find rows by ID; Firm is the firm key that DefaultSettings is built
    ''' with.
    ''' </summary>
    Friend ReadOnly Firm As New Guid("6f1e0b2a-3c4d-4e5f-8a9b-000000000001")
    Friend ReadOnly OpBank As New Guid("e7b00000-0000-4000-8000-000000000001"), TrustBank As New Guid("e7b00000-0000-4000-8000-000000000002")
    Friend ReadOnly Acme As New Guid("e7c00000-0000-4000-8000-000000000001"), Baker As New Guid("e7c00000-0000-4000-8000-000000000002"), OldClient As New Guid("e7c00000-0000-4000-8000-000000000003")
    Friend ReadOnly AcmeLease As New Guid("e7d00000-0000-4000-8000-000000000001"), BakerEstate As New Guid("e7d00000-0000-4000-8000-000000000002"), OldMatter As New Guid("e7d00000-0000-4000-8000-000000000003")
    Friend ReadOnly Jane As New Guid("e7e00000-0000-4000-8000-000000000001"), Tom As New Guid("e7e00000-0000-4000-8000-000000000002")
    Friend ReadOnly Slip As New Guid("e7f00000-0000-4000-8000-000000000001"), Alice As New Guid("e7a00000-0000-4000-8000-000000000001")
    Friend ReadOnly Check As New Guid("e7900000-0000-4000-8000-000000000001"), Deposit2 As New Guid("e7900000-0000-4000-8000-000000000002")

    ''' <summary>
    ''' Each call makes a GUID-named folder under the temp path, builds the database from the ETB
    ''' script there and opens it; both steps must return 0.
    ''' </summary>
    Friend Function Fresh() As IDataServer
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "ElbeZaETBTests", Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(folder)
        Dim server As New SqlCeServer()
        Assert.Equal(0, server.createDatabase(Nothing, folder, ElbeZa.ETB.Constants.DBScriptName, ""))
        Assert.Equal(0, server.startServer(folder, ElbeZa.ETB.Constants.DBScriptName, "", False))
        Return server
    End Function

    Friend Function WithData() As IDataServer
        Dim server As IDataServer = Fresh()
        AddRow(server, "Attorney", "AttorneyID", Alice, "AttorneyName", "Alice Law")
        AddRow(server, "Bank", "BankID", OpBank, "BankName", "First Bank", "AccountName", "Operating", "AccountNo", "111")
        AddRow(server, "Bank", "BankID", TrustBank, "BankName", "First Bank", "AccountName", "Trust", "TrustAcctFlag", True)
        ' Acme is the only client with address and phone fields; the 310 upgrade moves them into
        ' Address and two PhoneNumber rows, from Phone and Fax.
        AddRow(server, "Client", "ClientID", Acme, "ClientName", "Acme Corp", "ClientCode", "AC", "Address1", "1 Main St", "City", "Albany", "StateID", "NY", "Zip", "12207", "Phone", "518-555-0100", "Fax", "518-555-0101")
        ' Leading and trailing spaces around a name with a comma; the upgrade is expected to store
        ' it trimmed as the display name.
        AddRow(server, "Client", "ClientID", Baker, "ClientName", " Baker, Ann ", "ClientCode", "BA")
        ' Inactive rows (this client, its matter and the Tom time keeper) sit beside active ones
        ' so that filters have something to leave out.
        AddRow(server, "Client", "ClientID", OldClient, "ClientName", "Old Client", "InactiveFlag", True)
        AddRow(server, "Matter", "MatterID", AcmeLease, "ClientID", Acme, "MatterName", "Acme lease", "TrustBankID", TrustBank, "AttorneyID", Alice, "DateOpened", #12/1/2026#, "BillingMethodID", 1, "RateSourceID", 1, "RateLevelID", 2)
        AddRow(server, "Matter", "MatterID", BakerEstate, "ClientID", Baker, "MatterName", "Baker estate", "TrustBankID", TrustBank, "AttorneyID", Alice, "DateOpened", #12/2/2026#, "BillingMethodID", 1, "RateSourceID", 1)
        AddRow(server, "Matter", "MatterID", OldMatter, "ClientID", OldClient, "MatterName", "Old matter", "TrustBankID", TrustBank, "InactiveFlag", True, "BillingMethodID", 2, "RateSourceID", 1)
        AddRow(server, "TimeKeeper", "TimeKeeperID", Jane, "TimeKeeperName", "Jane Roe", "Initials", "JR")
        AddRow(server, "TimeKeeper", "TimeKeeperID", Tom, "TimeKeeperName", "Tom Old", "InactiveFlag", True)
        ' The Jane time keeper gets two rates: level 1 at 150, flagged default, and level 2 at
        ' 200.
        AddRow(server, "TimeKeeperRate", "TimeKeeperRateID", Guid.NewGuid(), "TimeKeeperID", Jane, "RateLevelID", 1, "Rate", 150, "DefaultRateFlag", True)
        AddRow(server, "TimeKeeperRate", "TimeKeeperRateID", Guid.NewGuid(), "TimeKeeperID", Jane, "RateLevelID", 2, "Rate", 200)
        Dim acmeInvoice As Guid = Guid.NewGuid(), bakerInvoice As Guid = Guid.NewGuid(), acmePayment As Guid = Guid.NewGuid(), bakerPayment As Guid = Guid.NewGuid()
        ' Acme's invoice is 1000 with 400 paid; the Payment_Invoice row below links the 400
        ' payment to it.
        AddRow(server, "Invoice", "InvoiceID", acmeInvoice, "ClientID", Acme, "MatterID", AcmeLease, "InvoiceNum", "1001", "InvoiceTypeID", 1, "InvoiceDate", #12/5/2026#, "InvoiceAmount", 1000, "PaidAmount", 400, "TotalTaxAmount", 50)
        AddRow(server, "Invoice", "InvoiceID", bakerInvoice, "ClientID", Baker, "MatterID", BakerEstate, "InvoiceNum", "1002", "InvoiceTypeID", 1, "InvoiceDate", #12/10/2026#, "InvoiceAmount", 300, "PaidAmount", 300)
        ' Jane's week of 12/6-12/12: Mon 1h50, Tue 1h25 + 1h40, a held card Wed, a billed one.
        Card(server, AcmeLease, Acme, #12/7/2026#, 1, 50, 1, 1, 1, 366.67, Nothing)
        ' Totals equal hours times 200, the level-2 rate: 1h25 is 85/60 × 200 = 283.33, and 1h40
        ' is 100/60 × 200 = 333.33.
        Card(server, AcmeLease, Acme, #12/8/2026#, 1, 25, 1, 1, 1, 283.33, Nothing)
        Card(server, AcmeLease, Acme, #12/8/2026#, 1, 40, 1, 1, 1, 333.33, Nothing)
        ' Card type 2, so Card stores Qty 3 instead of 0.
        Card(server, AcmeLease, Acme, #12/9/2026#, 2, 0, 1, 2, 1, 400, Nothing)
        ' The billed card carries the Baker invoice's ID; every other card has a null InvoiceID.
        Card(server, BakerEstate, Baker, #12/3/2026#, 1, 30, 1, 3, 1, 300, bakerInvoice)
        Card(server, BakerEstate, Baker, #12/9/2026#, 0, 0, 2, 1, 1, 45, Nothing)
        ' Operating-account payments, each linked to its invoice for the full PaidAmount: 400 and
        ' 300.
        Trans(server, acmePayment, OpBank, AcmeLease, 1, #12/6/2026#, 400, "R-1", Nothing, Nothing)
        AddRow(server, "Payment_Invoice", "Payment_InvoiceID", Guid.NewGuid(), "TransactionsID", acmePayment, "InvoiceID", acmeInvoice, "Amt", 400)
        Trans(server, bakerPayment, OpBank, BakerEstate, 1, #12/10/2026#, 300, "R-2", Nothing, Nothing)
        AddRow(server, "Payment_Invoice", "Payment_InvoiceID", Guid.NewGuid(), "TransactionsID", bakerPayment, "InvoiceID", bakerInvoice, "Amt", 300)
        AddRow(server, "DepositSlip", "DepositSlipID", Slip, "BankID", TrustBank, "RefNo", "DS-1")
        ' D-1 and D-2 are grouped on deposit slip DS-1, while D-3 is not on a slip.
        Trans(server, Guid.NewGuid(), TrustBank, BakerEstate, 1, #12/7/2026#, 2500, "D-1", Slip, Nothing)
        Trans(server, Deposit2, TrustBank, AcmeLease, 1, #12/8/2026#, 1000, "D-2", Slip, Nothing)
        Trans(server, Guid.NewGuid(), TrustBank, AcmeLease, 1, #12/9/2026#, 700, "D-3", Nothing, Nothing)
        Trans(server, Check, TrustBank, AcmeLease, 3, #12/10/2026#, -300, Nothing, Nothing, Nothing)
        ' Type 3 like the check, and linked to it through LinkedTransID.
        Trans(server, Guid.NewGuid(), TrustBank, AcmeLease, 3, #12/11/2026#, -50, "1001", Nothing, Check)
        AddRow(server, "MonthEndStatement", "MonthEndStatementID", Guid.NewGuid(), "BankID", TrustBank, "StatementDate", #11/30/2026#, "EndingBal", 0, "ClosedFlag", True)
        ' Trust activity sums to this ending balance: 2500 + 1000 + 700 − 300 − 50 = 3850; the
        ' November statement before it is closed at 0.
        AddRow(server, "MonthEndStatement", "MonthEndStatementID", Guid.NewGuid(), "BankID", TrustBank, "StatementDate", #12/31/2026#, "EndingBal", 3850)
        AddRow(server, "MonthEndStatement", "MonthEndStatementID", Guid.NewGuid(), "BankID", OpBank, "StatementDate", #11/30/2026#, "EndingBal", 0)
        Return server
    End Function

    Friend Function Upgraded() As IDataServer
        Dim server As IDataServer = WithData()
        Upgrade(server)
        Return server
    End Function

    Friend Sub Upgrade(ByVal server As IDataServer)
        ' The upgrade steps must run in this order, each given the version it moves to; there is
        ' no step between 304 and 310.
        Dim s As New DefaultSettings(server, Firm, DefaultSettings.AppTypeID.Billing, Nothing)
        s.UpgradeTo301(301)
        s.UpgradeTo302(302)
        s.UpgradeTo303(303)
        s.UpgradeTo304(304)
        s.UpgradeTo310(310)
    End Sub

    Private Sub Card(ByVal server As IDataServer, ByVal matter As Guid, ByVal client As Guid, ByVal day As Date, ByVal hrs As Integer, ByVal mins As Integer, ByVal type As Integer, ByVal status As Integer, ByVal billing As Integer, ByVal total As Double, ByVal invoice As Object)
        ' Every card belongs to the Jane time keeper, and a type 2 card gets Qty 3; a Nothing
        ' invoice becomes DBNull so the column is stored empty.
        AddRow(server, "TimeExpenseCard", "TimeExpenseCardID", Guid.NewGuid(), "ClientID", client, "MatterID", matter, "TimeKeeperID", Jane, "TimeExpenseDate", day, "TaskExpDesc", "Work",
               "CardTypeID", type, "CardStatusID", status, "BillingStatusID", billing, "BilledHrs", hrs, "BilledMins", mins, "Qty", If(type = 2, 3, 0), "Rate_Price", 150, "Total", total, "InvoiceID", If(invoice, DBNull.Value))
    End Sub

    Friend Sub Trans(ByVal server As IDataServer, ByVal id As Guid, ByVal bank As Guid, ByVal matter As Guid, ByVal type As Integer, ByVal day As Date, ByVal amount As Double, ByVal refNo As String, ByVal slipID As Object, ByVal linked As Object)
        ' StatusID is always 2 and the payee is built from the amount, for example "Payee -300";
        ' Nothing for the ref number, slip or linked transaction is stored as null.
        AddRow(server, "Transactions", "TransactionsID", id, "BankID", bank, "MatterID", matter, "TransactionTypeID", type, "StatusID", 2, "TransDate", day, "Amount", amount,
               "RefNo", If(refNo, DBNull.Value), "Payee", "Payee " & amount, "DepositSlipID", If(slipID, DBNull.Value), "LinkedTransID", If(linked, DBNull.Value))
    End Sub

    ''' <summary>
    ''' Inserts one row given as name, value pairs through a DataSet of the table; other required
    ''' flags and numbers are 0.
    ''' </summary>
    Friend Sub AddRow(ByVal server As IDataServer, ByVal table As String, ByVal ParamArray values() As Object)
        ' WHERE 1 = 0 returns no rows, so FillDataSet brings only the table's columns to build the
        ' new row on.
        Dim ds As New DataSet(table), sql As String = "Select * from " & table & " Where 1 = 0"
        server.FillDataSet(sql, ds, True)
        Dim row As DataRow = ds.Tables(0).NewRow()
        ' Values come as pairs: even slots name a column and odd slots hold its value, so an odd
        ' count would read past the end.
        For i As Integer = 0 To values.Length - 1 Step 2
            row(CStr(values(i))) = values(i + 1)
        Next
        For Each c As DataColumn In ds.Tables(0).Columns
            If row.IsNull(c) AndAlso Not c.AllowDBNull Then row(c) = 0
        Next
        ds.Tables(0).Rows.Add(row)
        ' The same select is passed again, so the update works on the same table the DataSet came
        ' from.
        server.UpdateData(sql, ds)
    End Sub

    Friend Function Scalar(ByVal server As IDataServer, ByVal sql As String) As Object
        ' First column of the first row; a query that returns no rows throws here.
        Return server.ExecuteQuery(sql).Tables(0).Rows(0)(0)
    End Function

    Friend Function Rows(ByVal table As DataTable, ByVal filter As String) As Integer
        Return table.Select(filter).Length
    End Function

End Module
