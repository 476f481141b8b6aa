''' <summary>
''' Balance, transaction and timekeeper reports and the rules they rest on.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' Returns the first row whose MatterName equals the given name. When nothing matches, Select
    ''' returns an empty array and the index throws, so the test fails at the lookup.
    ''' </summary>
    Private Shared Function Matter(ByVal table As DataTable, ByVal name As String) As DataRow
        Return table.Select("MatterName = '" & name & "'")(0)
    End Function

    <Fact>
    Public Sub BalanceReportsTotalPerMatter()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' Guid.Empty as the client key returns every matter, 3 rows. A client key narrows the
        ' result to that client's matters, here 1.
        Dim acct As DataTable = New AcctClientBalRptVw(server, Guid.Empty).DataTable
        Assert.Equal(3, acct.Rows.Count)
        Assert.Equal(1350, CDbl(Matter(acct, "Acme lease")("MatterBal")), 2)
        Assert.Equal(600, CDbl(Matter(acct, "Acme lease")("UnPaidAmount")), 2)
        Assert.Equal(1, New AcctClientBalRptVw(server, EtbDb.Baker).DataTable.Rows.Count)

        ' The billing balance is taken as of the given cutoff. At the month-end cutoff, the lease
        ' matter shows 600 unpaid and the estate matter nothing.
        Dim billing As DataTable = New BillingClientBalRptVw(server, Guid.Empty, #12/31/2026#).DataTable
        Assert.Equal(600, CDbl(Matter(billing, "Acme lease")("UnPaidAmount")), 2)
        Assert.Equal(0, CDbl(Matter(billing, "Baker estate")("UnPaidAmount")), 2)
        ' At an earlier cutoff, the estate matter has nothing unpaid yet but 45 unbilled. This is
        ' the same 45 the client list shows.
        Dim early As DataTable = New BillingClientBalRptVw(server, EtbDb.Baker, #12/9/2026#).DataTable
        Assert.Equal(0, CDbl(Matter(early, "Baker estate")("UnPaidAmount")), 2)
        Assert.Equal(45, CDbl(Matter(early, "Baker estate")("UnBilledAmount")), 2)

        ' At this earlier cutoff, the lease matter's trust balance is 1700, where the matter list
        ' shows 1350. Activity after the cutoff accounts for the 350 difference.
        Dim trust As DataTable = New TrustClientBalRptVw(server, DataUtils.TrustClientBalSortBy.ClientName, #12/9/2026#).DataTable
        Assert.Equal(2, trust.Rows.Count)
        Assert.Equal(1700, CDbl(Matter(trust, "Acme lease")("MatterEscBal")), 2)
        ' The client-filtered overload at the later cutoff gives the estate matter 2500, matching
        ' the client's escrow balance on the lists.
        Assert.Equal(2500, CDbl(New TrustClientBalRptVw(server, EtbDb.Baker, DataUtils.TrustClientBalSortBy.ClientName, #12/31/2026#).DataTable.Rows(0)("MatterEscBal")), 2)

        ' Only the lease matter has both an unpaid and a retained balance. The names are compared
        ' as an ordered array, so an extra row fails.
        Dim withBalance As DataTable = New MatterWithUnpaidAndRetBalRptVw(server).DataTable
        Assert.Equal(New String() {"Acme lease"}, withBalance.Select().Select(Function(r) r("MatterName").ToString()).ToArray())
    End Sub

    ''' <summary>A sum whose first matter is whole (Acme's 400) keeps the cents of the matters after it.</summary>
    <Fact>
    Public Sub OperatingBalanceKeepsItsCentsAfterAWholeFirstMatter()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' Adds 1413.33 on the operating bank to the estate matter, so the summed operating
        ' balances now include a non-whole amount.
        EtbDb.Trans(server, Guid.NewGuid(), EtbDb.OpBank, EtbDb.BakerEstate, 1, #12/12/2026#, 1413.33, "R-3", Nothing, Nothing)
        ' Comparing to two decimals means a sum cut to 1413 fails.
        Assert.Equal(1413.33, CDbl(Matter(New MatterVw(server, ActiveFilterOptions.All).DataTable, "Baker estate")("MatterOPBal")), 2)
    End Sub

    <Fact>
    Public Sub TransactionReportsKeepToTheDateRange()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' Four transactions fall in the range, one of them in the Invoice group. Filtering by
        ' client leaves 3, so the other client has one row in the range.
        Dim clientTrans As DataTable = New ClientTransactionsRptVw(server, #12/5/2026#, #12/8/2026#).DataTable
        Assert.Equal(4, clientTrans.Rows.Count)
        Assert.Equal(1, Rows(clientTrans, "GrpDesc = 'Invoice'"))
        Assert.Equal(3, New ClientTransactionsRptVw(server, #12/5/2026#, #12/8/2026#, EtbDb.Acme).DataTable.Rows.Count)
        Dim matterTrans As DataTable = New MatterTransactionsRptVw(server, #12/9/2026#, #12/31/2026#, EtbDb.AcmeLease, Guid.Empty).DataTable
        Assert.Equal(3, matterTrans.Rows.Count)

        ' The consolidated reports sum per matter inside the range. In the first range the lease
        ' matter has invoices of 1000 and transactions of 400. In the later range it has no
        ' invoices and transactions of 1350.
        Dim consolidated As DataTable = New ClientTransConsolidated(server, #12/1/2026#, #12/7/2026#).DataTable
        Assert.Equal(2, consolidated.Rows.Count)
        Assert.Equal(1000, CDbl(Matter(consolidated, "Acme lease")("TotalInvAmount")), 2)
        Assert.Equal(400, CDbl(Matter(consolidated, "Acme lease")("TotalTransAmount")), 2)
        Dim byMatter As DataTable = New MatterTransConsolidated(server, #12/8/2026#, #12/31/2026#, Guid.Empty, Guid.Empty).DataTable
        Assert.Equal(0, CDbl(Matter(byMatter, "Acme lease")("TotalInvAmount")), 2)
        Assert.Equal(1350, CDbl(Matter(byMatter, "Acme lease")("TotalTransAmount")), 2)

        ' The payee ledger is filtered once by bank with an empty payee, and once by payee text
        ' with Guid.Empty as the bank. Each call must give its own row count.
        Assert.Equal(2, New PayeeLedgerRptVw(server, EtbDb.TrustBank, "", #12/10/2026#, #12/11/2026#).DataTable.Rows.Count)
        Assert.Equal(1, New PayeeLedgerRptVw(server, Guid.Empty, "Payee 400", #12/1/2026#, #12/31/2026#).DataTable.Rows.Count)
        ' The sales tax report for the first days of the range returns a single row, with status
        ' Open.
        Dim tax As DataTable = New SalesTaxRptVw(server, #12/1/2026#, #12/5/2026#).DataTable
        Assert.Equal(1, tax.Rows.Count)
        Assert.Equal("Open", tax.Rows(0)("Status"))
    End Sub

    <Fact>
    Public Sub TimekeeperReportsListCardsByKindAndStatus()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' Five cards fall in the month. One is on hold, and one is paid with its invoice flagged
        ' fully paid.
        Dim time As DataTable = New TimekeeperRptVw(server, #12/1/2026#, #12/31/2026#).DataTable
        Assert.Equal(5, time.Rows.Count)
        Assert.Equal(1, Rows(time, "Status = 'Hold'"))
        Assert.Equal(1, Rows(time, "Status = 'Paid' AND InvoiceFullyPaidFlag = 1"))
        ' Filtering by the inactive timekeeper leaves no cards.
        Assert.Equal(0, New TimekeeperRptVw(server, #12/1/2026#, #12/31/2026#, EtbDb.Tom).DataTable.Rows.Count)
        Dim expense As DataTable = New TimekeeperExpenseRptVw(server, #12/9/2026#, #12/9/2026#).DataTable
        Assert.Equal(1, expense.Rows.Count)
        Assert.Equal("Unbilled", expense.Rows(0)("Status"))
        ' HoursQty is compared as text, and two forms appear in one result: an hours-and-minutes
        ' value and a bare hour count.
        Dim flagged As DataTable = New TimeExpFlagRptVw(server, #12/7/2026#, #12/9/2026#, Guid.Empty, 2).DataTable
        Assert.Equal(5, flagged.Rows.Count)
        Assert.Equal(1, Rows(flagged, "HoursQty = '01:50'"))
        Assert.Equal(1, Rows(flagged, "HoursQty = '3'"))
    End Sub

    <Fact>
    Public Sub WeeklySummaryCarriesMinutesIntoHoursPerIncludeType()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' With only billable cards, the week holding the requested day gives one row. Hours and
        ' minutes are separate integer columns: 1 and 50 on Monday, 3 and 5 on Tuesday, nothing on
        ' Wednesday.
        Dim week As DataTable = New TimekeeperWeeklyRptVw(server, #12/9/2026#, DataUtils.TimeKeeperWeeklyIncludeType.OnlyBillable).DataTable
        Assert.Equal(1, week.Rows.Count)
        Dim jane As DataRow = week.Rows(0)
        Assert.Equal(New Integer() {1, 50, 3, 5, 0, 0}, New Integer() {jane("MonHrs"), jane("MonMins"), jane("TueHrs"), jane("TueMins"), jane("WedHrs"), jane("WedMins")})
        ' With only held cards, a later week puts 2 hours on Wednesday and none on Monday.
        Dim held As DataRow = New TimekeeperWeeklyRptVw(server, #12/12/2026#, DataUtils.TimeKeeperWeeklyIncludeType.OnlyHold).DataTable.Rows(0)
        Assert.Equal(2, CInt(held("WedHrs")))
        Assert.Equal(0, CInt(held("MonHrs")))
        ' With only paid cards, an earlier week carries 30 minutes on Thursday.
        Dim billed As DataRow = New TimekeeperWeeklyRptVw(server, #12/3/2026#, DataUtils.TimeKeeperWeeklyIncludeType.OnlyPaid).DataTable.Rows(0)
        Assert.Equal(30, CInt(billed("ThuMins")))
        ' The no-charge filter still returns a row for the same week, with 0 Monday hours. So the
        ' billable Monday hours do not appear under another include type.
        Assert.Equal(0, CInt(New TimekeeperWeeklyRptVw(server, #12/9/2026#, DataUtils.TimeKeeperWeeklyIncludeType.OnlyNoCharge).DataTable.Rows(0)("MonHrs")))
    End Sub

    <Fact>
    Public Sub MatterRatesComeFixedLocalByLevelOrDefault()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' Without flags, the lease matter's rate comes from its level (200, Level2), and the
        ' estate matter gets the default of 150.
        Dim rates As DataTable = New MatterDefaultBillingRptVw(server, Guid.Empty).DataTable
        Assert.Equal(2, rates.Rows.Count)
        Assert.Equal(200, CDbl(Matter(rates, "Acme lease")("Rate")))
        Assert.Equal("Level2", Matter(rates, "Acme lease")("Level"))
        Assert.Equal(150, CDbl(Matter(rates, "Baker estate")("Rate")))
        Assert.Equal("Default", Matter(rates, "Baker estate")("Level"))

        ' The lease matter gets both the localized and the fixed flag. The report then shows Fixed
        ' with 99, so the fixed rate takes precedence.
        server.ExecuteDMLQuery("Update Matter Set LocalizedRateFlag = 1, FixedRateFlag = 1, FixedRate = 99 Where MatterName = 'Acme lease'")
        ' The estate matter is only localized. With a matter-timekeeper rate of 175 it shows Local
        ' and 175.
        server.ExecuteDMLQuery("Update Matter Set LocalizedRateFlag = 1 Where MatterName = 'Baker estate'")
        EtbDb.AddRow(server, "MatterTimeKeeperRate", "MatterTimeKeeperRateID", Guid.NewGuid(), "MatterID", EtbDb.BakerEstate, "TimeKeeperID", EtbDb.Jane, "Rate", 175)
        rates = New MatterDefaultBillingRptVw(server, EtbDb.Alice).DataTable
        Assert.Equal("Fixed", Matter(rates, "Acme lease")("Type"))
        Assert.Equal(99, CDbl(Matter(rates, "Acme lease")("Rate")))
        Assert.Equal("Local", Matter(rates, "Baker estate")("Type"))
        Assert.Equal(175, CDbl(Matter(rates, "Baker estate")("Rate")))
        ' Once every matter-timekeeper rate is deleted, the estate matter falls back to 150,
        ' although its LocalizedRateFlag is still 1.
        server.ExecuteDMLQuery("Delete from MatterTimeKeeperRate")
        Assert.Equal(150, CDbl(Matter(New MatterDefaultBillingRptVw(server, Guid.Empty).DataTable, "Baker estate")("Rate")))
    End Sub

    ''' <summary>Under a day-first culture 9 Dec is not read as 12 Sep (nor 7 Dec as 12 Jul).</summary>
    <Fact>
    Public Sub DatesHoldUnderADayFirstCulture()
        Dim server As IDataServer = EtbDb.Upgraded()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The thread culture is switched for the asserts and restored in Finally, so later tests
        ' on this thread see the original culture even if an assert fails.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            ' Both figures must match those under the original culture: 45 unbilled and 5 flagged
            ' cards.
            Assert.Equal(45, CDbl(Matter(New BillingClientBalRptVw(server, EtbDb.Baker, #12/9/2026#).DataTable, "Baker estate")("UnBilledAmount")), 2)
            Assert.Equal(5, New TimeExpFlagRptVw(server, #12/7/2026#, #12/9/2026#, Guid.Empty, 2).DataTable.Rows.Count)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ''' <summary>An inactive matter's invoice in the range stays out with its matter.</summary>
    <Fact>
    Public Sub ConsolidatedClientReportLeavesOutAnInactiveMattersInvoice()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' Adds an invoice of 90 inside the range for the inactive client's matter. The
        ' consolidated count must stay at 2.
        EtbDb.AddRow(server, "Invoice", "InvoiceID", Guid.NewGuid(), "ClientID", EtbDb.OldClient, "MatterID", EtbDb.OldMatter, "InvoiceNum", "1003", "InvoiceTypeID", 1, "InvoiceDate", #12/4/2026#, "InvoiceAmount", 90)
        Assert.Equal(2, New ClientTransConsolidated(server, #12/1/2026#, #12/7/2026#).DataTable.Rows.Count)
    End Sub

    ''' <summary>A timekeeper with no rate at the matter's level gets 0, not the rate of the one before.</summary>
    <Fact>
    Public Sub MatterRateOfATimekeeperWithoutARateAtTheLevelIsZero()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' The new timekeeper has no rate rows at all.
        EtbDb.AddRow(server, "TimeKeeper", "TimeKeeperID", Guid.NewGuid(), "TimeKeeperName", "Zoe Poe", "Initials", "ZP")
        Dim rates As DataTable = New MatterDefaultBillingRptVw(server, Guid.Empty).DataTable
        ' The rate is 0 for the lease matter, not the rate of the row before.
        Assert.Equal(0, CDbl(rates.Select("MatterName = 'Acme lease' AND TimeKeeper = 'Zoe Poe'")(0)("Rate")))
    End Sub

    ''' <summary>A date with a time of day still gives the week from Sunday midnight.</summary>
    <Fact>
    Public Sub WeekOfADateWithATimeOfDayStartsAtSundayMidnight()
        ' The card is added before EtbDb.Upgrade runs, so it goes through the upgrade along with
        ' the rest of the data.
        Dim server As IDataServer = EtbDb.WithData()
        EtbDb.AddRow(server, "TimeExpenseCard", "TimeExpenseCardID", Guid.NewGuid(), "ClientID", EtbDb.Acme, "MatterID", EtbDb.AcmeLease, "TimeKeeperID", EtbDb.Jane, "TimeExpenseDate", #12/6/2026#, "TaskExpDesc", "Work",
                     "CardTypeID", 1, "CardStatusID", 1, "BillingStatusID", 1, "BilledHrs", 2)
        EtbDb.Upgrade(server)
        ' The card falls on the Sunday that starts the requested day's week. Its 2 Sunday hours
        ' show that a mid-afternoon time does not move the week's start past that card.
        Dim jane As DataRow = New TimekeeperWeeklyRptVw(server, #12/9/2026 3:00:00 PM#, DataUtils.TimeKeeperWeeklyIncludeType.OnlyBillable).DataTable.Rows(0)
        Assert.Equal(2, CInt(jane("SunHrs")))
    End Sub

End Class
