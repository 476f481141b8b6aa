''' <summary>
''' Opens a copy of the ETB database built from DBGen.sql, adds a few clients, matters, cards and
''' transactions, upgrades it from 300 to 310 and prints what the data library returns.
''' </summary>
Module Example

    ''' <summary>
    ''' Fixed firm identifier. Both DefaultSettings objects, the one that runs the upgrades and the
    ''' one printed later, are built with it, so they address the same firm's settings.
    ''' </summary>
    Private ReadOnly Firm As New Guid("6f1e0b2a-3c4d-4e5f-8a9b-000000000001")

    Sub Main()
        ' The folder is deleted and recreated on every run, so createDatabase always starts from
        ' an empty folder rather than reopening an earlier copy.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "ElbeZaETBExample")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        Dim server As IDataServer = New SqlCeServer()
        server.createDatabase(Nothing, folder, Constants.DBScriptName, "")
        ' Any nonzero result from startServer counts as failure and stops the run before any rows
        ' are written.
        If server.startServer(folder, Constants.DBScriptName, "", False) <> 0 Then Throw New Exception("The ETB database did not open.")
        ' Sample rows go in before the upgrade calls, so the upgrades run over a database that
        ' already holds data.
        AddSampleData(server)

        Dim settings As New DefaultSettings(server, Firm, DefaultSettings.AppTypeID.Billing, Nothing)
        ' The upgrade steps are called in ascending order, each with its own target number. The
        ' version query then prints only the first row of DatabaseVersion.
        settings.UpgradeTo301(301)
        settings.UpgradeTo302(302)
        settings.UpgradeTo303(303)
        settings.UpgradeTo304(304)
        settings.UpgradeTo310(310)
        Console.WriteLine("Database version: " & DataUtils.ExecuteQuery(server, "Select Version from DatabaseVersion").Rows(0)(0))

        For Each name As String In New String() {"Smith & Lee", "Main Street Law"}
            ' Each firm gets its own ETBFirmList with a new Guid. Its single new row is written by
            ' Update.
            Dim firmList As New ETBFirmList(server, Guid.NewGuid())
            Dim row As DataRow = firmList.DataTable.NewRow()
            row("FirmName") = name
            row("Location") = "C:\Firms\" & name
            firmList.DataTable.Rows.Add(row)
            firmList.Update()
        Next
        ' Print indexes rows by column name, so a misspelt column throws ArgumentException instead
        ' of printing blanks.
        Print("Firms", New ETBFirmsVw(server).DataTable, "FirmName", "DataProvider", "LastAccessed")
        ' A second DefaultSettings is built here so its table is read after the upgrades have run.
        Print("Billing defaults", New DefaultSettings(server, Firm, DefaultSettings.AppTypeID.Billing, Nothing).DataTable, "SortOrder", "KeyID", "KeyValue")
        Dim status As New StatusView(server, True)
        Print("Status list", status.DataTable, "StatusID", "Code", "Description")
        Dim methods As New BillingMethodView(server, "BillingMethod")
        ' This view's table is filled explicitly before Print reads it.
        methods.Fill()
        Print("Billing methods", methods.DataTable, "BillingMethodID", "BillingMethodName")
        Print("Client balances", New ClientVw(server, ActiveFilterOptions.All).DataTable, "ClientUIName", "UnPaidAmount", "UnBilledAmount", "ClientOPBal", "ClientEscBal")
        ' Wednesday 12/9/2026 falls in the week of the 12/7 and 12/8 cards. The 12/3 cards fall in
        ' the week before.
        Print("Timekeeper week of 12/9/2026 (billable)", New TimekeeperWeeklyRptVw(server, #12/9/2026#, DataUtils.TimeKeeperWeeklyIncludeType.OnlyBillable).DataTable, "TimeKeeper", "MonHrs", "MonMins", "TueHrs", "TueMins", "WedHrs", "WedMins")
    End Sub

    Private Sub Print(ByVal title As String, ByVal table As DataTable, ByVal ParamArray columns() As String)
        Console.WriteLine()
        Console.WriteLine(title & ":")
        For Each row As DataRow In table.Rows
            ' A DBNull cell's ToString is an empty string, so null values print as nothing between
            ' the separators.
            Console.WriteLine("  " & String.Join(" | ", Array.ConvertAll(columns, Function(c) row(c).ToString())))
        Next
    End Sub

    ''' <summary>
    ''' Two banks, two clients (one with an address and phone) with a matter each, a timekeeper
    ''' with a default rate, an invoice part paid from the operating bank, a trust deposit, three
    ''' billable time cards in one week and one the week before for each client (Baker's, whole,
    ''' sums first: the client IDs are fixed so).
    ''' </summary>
    Private Sub AddSampleData(ByVal server As IDataServer)
        Dim operating As Guid = Guid.NewGuid(), trust As Guid = Guid.NewGuid(), tk As Guid = Guid.NewGuid()
        Dim acme As New Guid("6f1e0b2a-3c4d-4e5f-8a9b-0000000000a2"), baker As New Guid("6f1e0b2a-3c4d-4e5f-8a9b-0000000000a1"), m1 As Guid = Guid.NewGuid(), m2 As Guid = Guid.NewGuid()
        Dim inv As Guid = Guid.NewGuid(), pay As Guid = Guid.NewGuid()
        AddRow(server, "Bank", "BankID", operating, "BankName", "First Bank", "AccountName", "Operating", "TrustAcctFlag", False)
        AddRow(server, "Bank", "BankID", trust, "BankName", "First Bank", "AccountName", "Trust", "TrustAcctFlag", True)
        AddRow(server, "Client", "ClientID", acme, "ClientName", "Acme Corp", "Address1", "1 Main St", "City", "Albany", "StateID", "NY", "Phone", "518-555-0100")
        AddRow(server, "Client", "ClientID", baker, "ClientName", "Baker, Ann")
        AddRow(server, "Matter", "MatterID", m1, "ClientID", acme, "MatterName", "Acme lease", "TrustBankID", trust, "DateOpened", #12/1/2026#)
        AddRow(server, "Matter", "MatterID", m2, "ClientID", baker, "MatterName", "Baker estate", "TrustBankID", trust, "DateOpened", #12/2/2026#)
        AddRow(server, "TimeKeeper", "TimeKeeperID", tk, "TimeKeeperName", "Jane Roe", "Initials", "JR")
        AddRow(server, "TimeKeeperRate", "TimeKeeperRateID", Guid.NewGuid(), "TimeKeeperID", tk, "RateLevelID", 1, "Rate", 200, "DefaultRateFlag", True)
        ' The stored PaidAmount of 400 equals the single Payment_Invoice link below, which leaves
        ' 600 of the 1000 invoice unpaid.
        AddRow(server, "Invoice", "InvoiceID", inv, "ClientID", acme, "MatterID", m1, "InvoiceNum", "1001", "InvoiceTypeID", 1, "InvoiceDate", #12/5/2026#, "InvoiceAmount", 1000, "PaidAmount", 400)
        AddRow(server, "Transactions", "TransactionsID", pay, "BankID", operating, "MatterID", m1, "TransactionTypeID", 1, "StatusID", 2, "TransDate", #12/6/2026#, "Amount", 400, "Payee", "Acme Corp")
        AddRow(server, "Payment_Invoice", "Payment_InvoiceID", Guid.NewGuid(), "TransactionsID", pay, "InvoiceID", inv, "Amt", 400)
        ' A 2500 deposit into the trust bank on Baker's matter. No invoice is linked to it.
        AddRow(server, "Transactions", "TransactionsID", Guid.NewGuid(), "BankID", trust, "MatterID", m2, "TransactionTypeID", 1, "StatusID", 2, "TransDate", #12/7/2026#, "Amount", 2500, "Payee", "Ann Baker")
        Dim day As Integer = 7
        ' Every card bills one hour plus these minutes at a rate of 200. For example, 50 minutes
        ' gives 200 × 110 / 60 = 366.67, and 25 gives 283.33.
        For Each minutes As Integer In New Integer() {50, 25, 40}
            AddRow(server, "TimeExpenseCard", "TimeExpenseCardID", Guid.NewGuid(), "ClientID", acme, "MatterID", m1, "TimeKeeperID", tk, "TimeExpenseDate", New Date(2026, 12, day), _
                   "TaskExpDesc", "Review", "CardTypeID", 1, "BillingStatusID", 1, "CardStatusID", 1, "Rate_Price", 200, "BilledHrs", 1, "BilledMins", minutes, "Total", Math.Round(200 * (60 + minutes) / 60, 2))
            ' The day is not advanced after the 25-minute card. The cards therefore land on 12/7,
            ' 12/8 and 12/8, and the 40-minute card sets day to 9, which is unused afterwards.
            If minutes <> 25 Then day += 1
        Next
        ' Each array holds client, matter, extra minutes and total on top of two billed hours. For
        ' example, 200 × 129 / 60 = 430 for Acme, and 200 × 120 / 60 = 400 for Baker.
        For Each card As Object() In New Object()() {New Object() {acme, m1, 9, 430}, New Object() {baker, m2, 0, 400}}
            AddRow(server, "TimeExpenseCard", "TimeExpenseCardID", Guid.NewGuid(), "ClientID", card(0), "MatterID", card(1), "TimeKeeperID", tk, "TimeExpenseDate", #12/3/2026#, _
                   "TaskExpDesc", "Review", "CardTypeID", 1, "BillingStatusID", 1, "CardStatusID", 1, "Rate_Price", 200, "BilledHrs", 2, "BilledMins", card(2), "Total", card(3))
        Next
    End Sub

    ''' <summary>
    ''' Inserts one row given as name, value pairs, through a DataSet of the table; flags and
    ''' amounts left out are 0.
    ''' </summary>
    Private Sub AddRow(ByVal server As IDataServer, ByVal table As String, ByVal ParamArray values() As Object)
        ' "Where 1 = 0" matches no rows, so the fill brings only the table's columns. The same sql
        ' is passed to UpdateData so the insert targets that table.
        Dim ds As New DataSet(table), sql As String = "Select * from " & table & " Where 1 = 0"
        server.FillDataSet(sql, ds, True)
        Dim row As DataRow = ds.Tables(0).NewRow()
        ' Values come in name, value pairs. An odd count throws IndexOutOfRangeException at the
        ' last name, and an unknown column name throws ArgumentException.
        For i As Integer = 0 To values.Length - 1 Step 2
            row(CStr(values(i))) = values(i + 1)
        Next
        For Each c As DataColumn In ds.Tables(0).Columns
            ' This runs after the pairs are copied, so supplied values are never overwritten. Only
            ' non-nullable columns still null are set.
            If row.IsNull(c) AndAlso Not c.AllowDBNull Then row(c) = 0
        Next
        ds.Tables(0).Rows.Add(row)
        server.UpdateData(sql, ds)
    End Sub

End Module
