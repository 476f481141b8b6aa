''' <summary>
''' Lookup lists, editable lists and the client, matter, timekeeper and ledger lists with their
''' balances.
''' </summary>
Public Class ListTests

    ''' <summary>
    ''' Each lookup view is built on the upgraded database and filled explicitly, and each must hold
    ''' at least two rows. The views share the DataView base type, so one loop fills and checks them
    ''' all. Their order in the array matters, because the contact-type view is checked by position
    ''' below.
    ''' </summary>
    <Fact>
    Public Sub LookupViewsFillAllRows()
        Dim server As IDataServer = EtbDb.Upgraded()
        Dim views As ElbeZa.Data.ETB.BO.DataView() = {New AddressTypeView(server, "a"), New BillingCycleView(server, "b"), New BillingMethodView(server, "c"), New BillingStatusView(server, "d"),
            New ContactTypeView(server, "e"), New CurrencyView(server, "f"), New FlagTypeView(server, "g"), New InvoiceTitleView(server, "h"), New MarkupTitleView(server, "i"),
            New MatterTitleView(server, "j"), New PhoneTypeView(server, "k"), New RateLevelView(server, "l"), New RateSourceView(server, "m"), New RateTypeView(server, "n"),
            New RemindOptionView(server, "o"), New StateView(server, "p"), New TaxTitleView(server, "q"), New TaxStatusView(server, "r")}
        For Each v As ElbeZa.Data.ETB.BO.DataView In views
            v.Fill()
            ' The view's type name is the assertion message, so a failure names the view that came
            ' back short.
            Assert.True(v.DataTable.Rows.Count >= 2, v.GetType().Name)
        Next
        ' CalMonthView is read without an explicit Fill call, and it must still hold exactly 12
        ' rows.
        Assert.Equal(12, New CalMonthView(server).DataTable.Rows.Count)
        ' Index 4 is the ContactTypeView, the fifth entry in the array. It was filled in the loop
        ' and must hold exactly 11 rows.
        Assert.Equal(11, views(4).DataTable.Rows.Count)
        ' The integer overload loads one tax status by its ID. The first row for ID 2 must carry
        ' the description Exempt.
        Dim oneTax As New TaxStatusView(server, 2, "TaxStatus")
        oneTax.Fill()
        Assert.Equal("Exempt", oneTax.DataTable.Rows(0)("Description"))
    End Sub

    ''' <summary>
    ''' The plain constructor gives the 3 stored statuses. Passing True adds a fourth row, and
    ''' passing an integer loads that one status.
    ''' </summary>
    <Fact>
    Public Sub StatusViewAddsAllOrLoadsOne()
        Dim server As IDataServer = EtbDb.Fresh()
        Assert.Equal(3, New StatusView(server).DataTable.Rows.Count)
        Dim withAll As DataTable = New StatusView(server, True).DataTable
        Assert.Equal(4, withAll.Rows.Count)
        ' The added row is found by its StatusID of 0 rather than by position, so the test does
        ' not depend on where the view inserts it.
        Assert.Equal("All", withAll.Select("StatusID = 0")(0)("Description"))
        Assert.Equal("Committed", New StatusView(server, 2).DataTable.Rows(0)("Description"))
    End Sub

    <Fact>
    Public Sub TitlesAndRateLevelsGetKeysAndSave()
        Dim server As IDataServer = EtbDb.Fresh()
        Dim titles As New Title(server, CType(Nothing, DataTable))
        Dim row As DataRow = titles.DataTable.NewRow()
        ' The Guid key is filled in by NewRow, before the row is added, so a caller can use the
        ' key at once.
        Assert.NotEqual(Guid.Empty, CType(row("TitleID"), Guid))
        ' IsRowValid reports a blank description by throwing, not by returning a flag. The exact
        ' message text is asserted.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() titles.IsRowValid(row))
        Assert.Equal("Description can not be blank.", ex.Message)
        row("Description") = "Dr."
        titles.IsRowValid(row)
        titles.DataTable.Rows.Add(row)
        titles.Update()
        ' A new Title reads back 3 rows: the saved row plus the two already in the fresh database.
        Assert.Equal(3, New Title(server, CType(Nothing, DataTable)).DataTable.Rows.Count)

        Dim levels As New RateLevel(server, Nothing)
        Dim level As DataRow = levels.DataTable.NewRow()
        ' The next RateLevelID follows the three stored levels. The first new row gets 4.
        Assert.Equal(4, CInt(level("RateLevelID")))
        levels.DataTable.Rows.Add(level)
        ' The key generator counts rows already added to the DataTable, so the next NewRow gets 5
        ' even though nothing is saved. That row is never added, so Update saves only the 4.
        Assert.Equal(5, CInt(levels.DataTable.NewRow()("RateLevelID")))
        levels.Update()
        ' The stored count is 4: three existing levels plus the one added row.
        Assert.Equal(4, CInt(Scalar(server, "Select count(*) from RateLevel")))
    End Sub

    <Fact>
    Public Sub ClientListsCarryUnpaidUnbilledAndBankBalances()
        Dim server As IDataServer = EtbDb.Upgraded()
        ' ClientVw is read without Fill. With the All filter it returns the inactive client as
        ' well, 3 rows in total.
        Dim all As DataTable = New ClientVw(server, ActiveFilterOptions.All).DataTable
        Dim acme As DataRow = all.Select("ClientID = '" & EtbDb.Acme.ToString() & "'")(0)
        ' The trailing 2 makes the comparison exact to two decimal places, so a cents-level error
        ' in the balance sums fails.
        Assert.Equal(600, CDbl(acme("UnPaidAmount")), 2)
        Assert.Equal(983.33, CDbl(acme("UnBilledAmount")), 2)
        ' The operating and escrow balances are separate columns. This client has 0 in operating
        ' and 1350 in escrow.
        Assert.Equal(0, CDbl(acme("ClientOPBal")), 2)
        Assert.Equal(1350, CDbl(acme("ClientEscBal")), 2)
        Dim baker As DataRow = all.Select("ClientID = '" & EtbDb.Baker.ToString() & "'")(0)
        Assert.Equal(45, CDbl(baker("UnBilledAmount")), 2)
        Assert.Equal(2500, CDbl(baker("ClientEscBal")), 2)
        Assert.Equal(3, all.Rows.Count)
        ' The Active filter drops the single inactive client (3 becomes 2). The InActive filter
        ' returns that client alone.
        Assert.Equal(2, New ClientVw(server, ActiveFilterOptions.Active).DataTable.Rows.Count)
        Assert.Equal("Old Client", New ClientVw(server, ActiveFilterOptions.InActive).DataTable.Rows(0)("ClientUIName"))

        ' ClientView returns 2 rows for the same All filter where ClientVw returns 3, so the two
        ' views do not list the same set of clients.
        Dim view As DataTable = New ClientView(server, "ClientView", ActiveFilterOptions.All).DataTable
        Assert.Equal(2, view.Rows.Count)
        Assert.Equal(1, Rows(view, "ClientName = 'Acme Corp'"))

        ' ContactVw, like the lookup views, must be filled explicitly before its DataTable is
        ' read.
        Dim contacts As New ContactVw(server, ActiveFilterOptions.Active, 2)
        contacts.Fill()
        Assert.Equal(2, contacts.DataTable.Rows.Count)
        ' This overload is given a client key and returns 2 contacts. The first row's contact type
        ' is Client.
        Dim others As New ContactVw(server, ActiveFilterOptions.All, 0, EtbDb.Acme)
        others.Fill()
        Assert.Equal(2, others.DataTable.Rows.Count)
        Assert.Equal("Client", others.DataTable.Rows(0)("ContactType"))
    End Sub

    <Fact>
    Public Sub MatterListsCarryBalancesPerFilter()
        Dim server As IDataServer = EtbDb.Upgraded()
        Dim matters As DataTable = New MatterVw(server, ActiveFilterOptions.Active).DataTable
        Assert.Equal(2, matters.Rows.Count)
        Dim lease As DataRow = matters.Select("MatterName = 'Acme lease'")(0)
        Assert.Equal(600, CDbl(lease("UnPaidAmount")), 2)
        Assert.Equal(1350, CDbl(lease("MatterBal")), 2)
        Assert.Equal(1, New MatterVw(server, ActiveFilterOptions.InActive).DataTable.Rows.Count)
        Assert.Equal(3, New MatterView(server, "MatterView", ActiveFilterOptions.All).DataTable.Rows.Count)
        Assert.Equal("Baker estate", New MatterView(server, "MatterView", ActiveFilterOptions.Active).DataTable.Rows(1)("MatterName"))

        Dim ofAcme As DataTable = New ClientMatterVw(server, ActiveFilterOptions.All, EtbDb.Acme).DataTable
        Assert.Equal(1, ofAcme.Rows.Count)
        Assert.Equal(983.33, CDbl(ofAcme.Rows(0)("UnBilledAmount")), 2)
        Assert.Equal(1350, CDbl(ofAcme.Rows(0)("MatterEscBal")), 2)

        Dim keepers As DataTable = New TimeKeeperView(server, "TK", ActiveFilterOptions.All).DataTable
        Assert.Equal(2, keepers.Rows.Count)
        Assert.Equal(1028.33, CDbl(keepers.Select("TimeKeeperName = 'Jane Roe'")(0)("UnBilledAmount")), 2)
        Assert.Equal(0, CDbl(keepers.Select("TimeKeeperName = 'Tom Old'")(0)("UnBilledAmount")))
        Assert.Equal(1, New TimeKeeperView(server, "TK", ActiveFilterOptions.InActive).DataTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub LedgerCardsListMattersOfTheTrustBank()
        Dim server As IDataServer = EtbDb.Upgraded()
        Dim cards As DataTable = New LedgerCardView(server, ActiveFilterOptions.All).DataTable
        Assert.Equal(3, cards.Rows.Count)
        Dim lease As DataRow = cards.Select("Matter = 'Acme lease'")(0)
        Assert.Equal(1350, CDbl(lease("Amount")), 2)
        Assert.Equal("518-555-0100", lease("Phone"))
        Assert.Equal(2, New LedgerCardView(server, EtbDb.TrustBank, ActiveFilterOptions.Active).DataTable.Rows.Count)
        Assert.Equal(0, New LedgerCardView(server, EtbDb.OpBank, ActiveFilterOptions.All).DataTable.Rows.Count)
        Assert.Equal(2, New LedgerCardView(server, Guid.Empty, EtbDb.Alice, ActiveFilterOptions.All).DataTable.Rows.Count)
        Assert.Equal("Baker estate", New LedgerCardView(server, EtbDb.BakerEstate).DataTable.Rows(0)("Matter"))
    End Sub

End Class
