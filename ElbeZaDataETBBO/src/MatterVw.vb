' Builds a DataSet of matters with their client names and money totals. The matters come from one
' of three selections: all matters filtered by active state, one matter by ID, or one matter with
' bank balances limited to a cutoff date. Each constructor runs six queries in a fixed order: the
' matter list, then per-matter sums of unpaid statement invoices, unbilled billable cards,
' operating-bank transactions, payments applied to invoices and trust-bank transactions. Each
' result is copied into MatterDS_ and tied to the Matter table by a DataRelation on MatterID.
' Expression columns on the Matter table then read those child sums, and callers see the result
' through the DataTable property.
Imports ElbeZa.Data.ETB.Helper
Imports System.Globalization

Public Class MatterVw
    ''' <summary>
    ''' Owns the Matter table and its five child tables. The relations and expression columns built
    ''' by the constructors only work while all six tables stay in this one DataSet.
    ''' </summary>
    Private MatterDS_ As New DataSet
    Private iData_ As IDataServer

    ''' <summary>
    ''' Looks the table up by the name Matter, which each constructor gives to its first query
    ''' result. The table carries the computed UnPaidAmount, UnBilledAmount, MatterOPBal,
    ''' MatterEscBal and MatterBal columns.
    ''' </summary>
    Public ReadOnly Property DataTable() As DataTable
        Get
            Return MatterDS_.Tables("Matter")
        End Get
    End Property

    ''' <summary>
    ''' Loads every matter when filter is All. Otherwise every one of the six queries adds the same
    ''' InactiveFlag condition, so each child table covers the same set of matters as the Matter
    ''' table.
    ''' </summary>
    Public Sub New(ByVal server As IDataServer, ByVal filter As ActiveFilterOptions)
        iData_ = server
        Dim matter, unpaidDt, unbilledDt, opbank, invpaid, escbank As DataTable
        Dim query As String
        ' The ClientUIName expression is supplied by DataUtils.GetUIClientFieldName for this
        ' server. The inner join to Client leaves out any matter whose ClientID has no Client row.
        query = "Select " & DataUtils.GetUIClientFieldName(server) & " as ClientUIName, c.DisplayName, m.MatterName ," & _
                "m.MatterID, m.MatterFileNo, m.SubAccountNo, m.TrustBankID, c.ClientID, c.ClientName from Matter m " & _
                "Join Client c on m.ClientID = c.ClientID "
        If filter <> ActiveFilterOptions.All Then
            Dim filterTxt As Integer = 0
            ' InActive maps to InactiveFlag = 1, and any other option besides All maps to 0.
            If filter = ActiveFilterOptions.InActive Then filterTxt = 1
            query &= "Where m.InactiveFlag = " & filterTxt & " "
        End If
        ' This ordering by MatterName is the row order callers get from the DataTable property.
        query &= "Order By m.MatterName"
        ' Copy yields a table that belongs to no DataSet, which Tables.Add requires. The name
        ' Matter set next is what the DataTable property looks up.
        matter = DataUtils.ExecuteQuery(server, query).Copy
        matter.TableName = "Matter"
        MatterDS_.Tables.Add(matter)

        ' Produces one row per matter that has statement-type invoices; other invoice types are
        ' excluded by the join condition. UnPaidAmount totals InvoiceAmount minus PaidAmount. For
        ' example, invoices of 100 and 250 with 100 and 50 paid give 0 + 200 = 200.
        query = "Select i.matterID, SUM(i.InvoiceAmount) as InvAmt, " & _
                "SUM(i.InvoiceAmount - i.PaidAmount) as UnPaidAmount " & _
                "From Matter m Join Invoice i on m.matterID = i.matterID " & _
                "And i.InvoiceTypeID = " & CType(Invoice.InvoiceType.Statement, Integer) & " "
        If filter <> ActiveFilterOptions.All Then
            Dim filterTxt As Integer = 0
            If filter = ActiveFilterOptions.InActive Then filterTxt = 1
            query &= "Where m.InactiveFlag = " & filterTxt & " "
        End If
        ' GROUP BY has to come after the optional WHERE clause, which is why it is appended last.
        query &= "GROUP BY i.matterID"
        unpaidDt = DataUtils.ExecuteQuery(server, query).Copy
        unpaidDt.TableName = "UnpaidDt"
        MatterDS_.Tables.Add(unpaidDt)

        ' Sums Total over cards that are both Billable and still UnBilled. Cards in any other
        ' billing or card status are not counted, and a matter with no such cards gets no row
        ' here.
        query = "Select tc.matterID, SUM(tc.Total) as UnBilledAmount " & _
                "From Matter m Join TimeExpenseCard tc " & _
                "on m.matterID = tc.matterID AND tc.BillingStatusID =" & _
                CType(TimeExpenseCard.BillingStatus.Billable, Integer) & " " & _
                "AND tc.CardStatusID =" & _
                CType(TimeExpenseCard.CardStatus.UnBilled, Integer) & " "
        If filter <> ActiveFilterOptions.All Then
            Dim filterTxt As Integer = 0
            If filter = ActiveFilterOptions.InActive Then filterTxt = 1
            query &= "Where m.InactiveFlag = " & filterTxt & " "
        End If
        query &= "GROUP BY tc.matterID"
        unbilledDt = DataUtils.ExecuteQuery(server, query).Copy
        unbilledDt.TableName = "UnbilledDt"
        MatterDS_.Tables.Add(unbilledDt)


        '*Opeating Bank Balance
        query = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as TransAmt " & _
                "FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
                "JOIN Bank b on t.BankID = b.BankID "
        ' This is the operating balance, summing transaction amounts per matter over banks whose
        ' TrustAcctFlag is 0. The flag test is in the WHERE clause on both branches and is joined
        ' by AND only when a state filter precedes it.
        If filter <> ActiveFilterOptions.All Then
            Dim filterTxt As Integer = 0
            If filter = ActiveFilterOptions.InActive Then filterTxt = 1
            query &= "WHERE m.InactiveFlag = " & filterTxt
            query &= " AND b.TrustAcctFlag = 0 "
        Else
            query &= " WHERE b.TrustAcctFlag = 0 "
        End If
        query &= " GROUP BY m.MatterID"
        opbank = DataUtils.ExecuteQuery(server, query).Copy
        opbank.TableName = "OpBank"
        MatterDS_.Tables.Add(opbank)
        ' Totals the Payment_Invoice amounts linked to operating-bank transactions, adding each
        ' linked row when a transaction has several. MatterOPBal later subtracts this PaidAmt from
        ' TransAmt.
        query = "Select m.MatterID, CASE WHEN SUM(p.Amt) IS NULL THEN 0 ELSE SUM(p.Amt) END as PaidAmt FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
                "JOIN Bank b on t.BankID = b.BankID JOIN Payment_Invoice p on t.TransactionsID = p.TransactionsID "
        If filter <> ActiveFilterOptions.All Then
            Dim filterTxt As Integer = 0
            If filter = ActiveFilterOptions.InActive Then filterTxt = 1
            query &= "WHERE m.InactiveFlag = " & filterTxt
            query &= " AND b.TrustAcctFlag = 0 "
        Else
            query &= " WHERE b.TrustAcctFlag = 0 "
        End If
        query &= " GROUP BY m.MatterID"
        invpaid = DataUtils.ExecuteQuery(server, query).Copy
        invpaid.TableName = "InvPaid"
        MatterDS_.Tables.Add(invpaid)

        ' This is the trust balance. Only transactions whose BankID equals the matter's own
        ' TrustBankID count, and that bank must have TrustAcctFlag 1. Trust transactions kept in
        ' any other bank are therefore left out.
        query = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as BalAmt " & _
                "FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID AND t.BankID = m.TrustBankID " & _
                "JOIN Bank b on t.BankID = b.BankID "
        If filter <> ActiveFilterOptions.All Then
            Dim filterTxt As Integer = 0
            If filter = ActiveFilterOptions.InActive Then filterTxt = 1
            query &= "WHERE m.InactiveFlag = " & filterTxt
            query &= " AND b.TrustAcctFlag = 1 "
        Else
            query &= " WHERE b.TrustAcctFlag = 1 "
        End If
        query &= " GROUP BY m.MatterID"
        escbank = DataUtils.ExecuteQuery(server, query).Copy
        escbank.TableName = "EscBank"
        MatterDS_.Tables.Add(escbank)

        ' Each relation ties Matter.MatterID to a child MatterID. Adding it also creates a unique
        ' constraint on the parent column and a foreign key on the child column. As a result, a
        ' child MatterID with no matching Matter row makes Add throw.
        MatterDS_.Relations.Add(New DataRelation( _
                                "UnpaidAmt", _
                                matter.Columns("MatterID"), _
                                unpaidDt.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation( _
                                "UnbilledAmt", _
                                matter.Columns("MatterID"), _
                                unbilledDt.Columns("MatterID")))

        ' The relation names are referenced by name in the Child(...) expressions below. Renaming
        ' a relation means changing its expression too.
        MatterDS_.Relations.Add(New DataRelation( _
                                "OpBankBal", _
                                matter.Columns("MatterID"), _
                                opbank.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation( _
                       "EscBankBal", _
                       matter.Columns("MatterID"), _
                       escbank.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation( _
                       "InvPaidAmt", _
                       matter.Columns("MatterID"), _
                       invpaid.Columns("MatterID")))

        ' Expression columns must be added after their relations, because Child(name) is resolved
        ' when the column is added. Sum over no child rows is null, so ISNULL turns a matter
        ' without unpaid statement invoices into 0.
        matter.Columns.Add("UnPaidAmount", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(UnpaidAmt).UnPaidAmount),0)")
        matter.Columns.Add("UnBilledAmount", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(UnbilledAmt).UnBilledAmount),0)")
        ' The operating balance is the operating-bank transaction total minus the invoice payments
        ' drawn from those transactions. For example, TransAmt 500 and PaidAmt 200 give 300, and
        ' either missing child counts as 0.
        matter.Columns.Add("MatterOPBal", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(OpBankBal).TransAmt),0) - " & _
                           "ISNULL(Sum(Child(InvPaidAmt).PaidAmt),0)")
        ' MatterEscBal is the trust total, or 0 when the matter has none. MatterBal, added next,
        ' reads both MatterOPBal and MatterEscBal, so it must come after them. For example, 300
        ' and 150 give 450.
        matter.Columns.Add("MatterEscBal", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(EscBankBal).BalAmt),0)")
        '*Matter Balance = OP + Esc Balance
        matter.Columns.Add("MatterBal", System.Type.GetType("System.Double"), "MatterOPBal + MatterEscBal")
    End Sub

    ''' <summary>
    ''' Loads one matter by MatterID, using the same six tables, relations and expression columns as
    ''' the filtered constructor but with no active-state condition. A MatterID with no matter row
    ''' leaves the Matter table empty.
    ''' </summary>
    Friend Sub New(ByVal server As IDataServer, ByVal MatterID As Guid)
        iData_ = server
        Dim matter, unpaidDt, unbilledDt, opbank, invpaid, escbank As DataTable
        Dim query As String
        ' The Guid is placed in the SQL as a quoted literal built from MatterID.ToString.
        query = "Select " & DataUtils.GetUIClientFieldName(server) & " as ClientUIName, c.DisplayName, m.MatterName ," & _
                "m.MatterID, m.MatterFileNo, m.SubAccountNo, m.TrustBankID, c.ClientID, c.ClientName from Matter m " & _
                "Join Client c on m.ClientID = c.ClientID Where m.MatterID = '" & MatterID.ToString & "' "


        matter = DataUtils.ExecuteQuery(server, query).Copy
        matter.TableName = "Matter"
        MatterDS_.Tables.Add(matter)

        ' Every child query here is restricted to this one MatterID and grouped by it, so each
        ' child table holds at most one row.
        query = "Select i.matterID, SUM(i.InvoiceAmount) as InvAmt, " & _
                "SUM(i.InvoiceAmount - i.PaidAmount) as UnPaidAmount " & _
                "From Matter m Join Invoice i on m.matterID = i.matterID " & _
                "And i.InvoiceTypeID = " & CType(Invoice.InvoiceType.Statement, Integer) & " " & _
                "Where i.MatterID = '" & MatterID.ToString & "' " & _
                "GROUP BY i.matterID"
        unpaidDt = DataUtils.ExecuteQuery(server, query).Copy
        unpaidDt.TableName = "UnpaidDt"
        MatterDS_.Tables.Add(unpaidDt)

        query = "Select tc.matterID, SUM(tc.Total) as UnBilledAmount " & _
                "From Matter m Join TimeExpenseCard tc " & _
                "on m.matterID = tc.matterID AND tc.BillingStatusID =" & _
                CType(TimeExpenseCard.BillingStatus.Billable, Integer) & " " & _
                "AND tc.CardStatusID =" & _
                CType(TimeExpenseCard.CardStatus.UnBilled, Integer) & " " & _
                "Where m.MatterID = '" & MatterID.ToString & "' " & _
                "GROUP BY tc.matterID"
        unbilledDt = DataUtils.ExecuteQuery(server, query).Copy
        unbilledDt.TableName = "UnbilledDt"
        MatterDS_.Tables.Add(unbilledDt)


        '*Opeating Bank Balance
        query = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as TransAmt " & _
                "FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
                "JOIN Bank b on t.BankID = b.BankID Where m.MatterID = '" & MatterID.ToString & _
                "' AND b.TrustAcctFlag = 0 GROUP BY m.MatterID"
        opbank = DataUtils.ExecuteQuery(server, query).Copy
        opbank.TableName = "OpBank"
        MatterDS_.Tables.Add(opbank)
        ' With no filter option, the operating-bank flag test is written directly into the WHERE
        ' clause.
        query = "Select m.MatterID, CASE WHEN SUM(p.Amt) IS NULL THEN 0 ELSE SUM(p.Amt) END as PaidAmt FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
                "JOIN Bank b on t.BankID = b.BankID JOIN Payment_Invoice p on t.TransactionsID = p.TransactionsID Where m.MatterID = '" & MatterID.ToString & _
                "' AND b.TrustAcctFlag = 0 GROUP BY m.MatterID"
        invpaid = DataUtils.ExecuteQuery(server, query).Copy
        invpaid.TableName = "InvPaid"
        MatterDS_.Tables.Add(invpaid)

        query = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as BalAmt " & _
                "FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID AND t.BankID = m.TrustBankID " & _
                "JOIN Bank b on t.BankID = b.BankID Where m.MatterID = '" & MatterID.ToString & _
                "' AND b.TrustAcctFlag = 1 GROUP BY m.MatterID"
        escbank = DataUtils.ExecuteQuery(server, query).Copy
        escbank.TableName = "EscBank"
        MatterDS_.Tables.Add(escbank)

        ' The relations and expression columns match the filtered constructor. With a single
        ' matter, each Sum(Child(...)) adds at most one row.
        MatterDS_.Relations.Add(New DataRelation( _
                                "UnpaidAmt", _
                                matter.Columns("MatterID"), _
                                unpaidDt.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation( _
                                "UnbilledAmt", _
                                matter.Columns("MatterID"), _
                                unbilledDt.Columns("MatterID")))

        MatterDS_.Relations.Add(New DataRelation( _
                                "OpBankBal", _
                                matter.Columns("MatterID"), _
                                opbank.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation( _
                                "EscBankBal", _
                                matter.Columns("MatterID"), _
                                escbank.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation( _
                                "InvPaidAmt", _
                                matter.Columns("MatterID"), _
                                invpaid.Columns("MatterID")))

        matter.Columns.Add("UnPaidAmount", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(UnpaidAmt).UnPaidAmount),0)")
        matter.Columns.Add("UnBilledAmount", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(UnbilledAmt).UnBilledAmount),0)")
        matter.Columns.Add("MatterOPBal", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(OpBankBal).TransAmt),0) - " & _
                           "ISNULL(Sum(Child(InvPaidAmt).PaidAmt),0)")
        matter.Columns.Add("MatterEscBal", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(EscBankBal).BalAmt),0)")
        '*Matter Balance = OP + Esc Balance
        matter.Columns.Add("MatterBal", System.Type.GetType("System.Double"), "MatterOPBal + MatterEscBal")
    End Sub

    ''' <summary>
    ''' Computes one matter's balances as of BalanceTillDate. The operating, payment and trust
    ''' queries take the date cutoff, while the unpaid-invoice and unbilled-card totals are taken
    ''' without it.
    ''' </summary>
    Friend Sub New(ByVal server As IDataServer, ByVal MatterID As Guid, ByVal BalanceTillDate As Date)
        iData_ = server
        Dim matter, unpaidDt, unbilledDt, opbank, invpaid, escbank As DataTable
        Dim query As String
        query = "Select " & DataUtils.GetUIClientFieldName(server) & " as ClientUIName, c.DisplayName, m.MatterName ," & _
                "m.MatterID, m.MatterFileNo, m.SubAccountNo, m.TrustBankID, c.ClientID, c.ClientName from Matter m " & _
                "Join Client c on m.ClientID = c.ClientID Where m.MatterID = '" & MatterID.ToString & "' "


        matter = DataUtils.ExecuteQuery(server, query).Copy
        matter.TableName = "Matter"
        MatterDS_.Tables.Add(matter)

        query = "Select i.matterID, SUM(i.InvoiceAmount) as InvAmt, " & _
                "SUM(i.InvoiceAmount - i.PaidAmount) as UnPaidAmount " & _
                "From Matter m Join Invoice i on m.matterID = i.matterID " & _
                "And i.InvoiceTypeID = " & CType(Invoice.InvoiceType.Statement, Integer) & " " & _
                "Where i.MatterID = '" & MatterID.ToString & "' " & _
                "GROUP BY i.matterID"
        unpaidDt = DataUtils.ExecuteQuery(server, query).Copy
        unpaidDt.TableName = "UnpaidDt"
        MatterDS_.Tables.Add(unpaidDt)

        query = "Select tc.matterID, SUM(tc.Total) as UnBilledAmount " & _
                "From Matter m Join TimeExpenseCard tc " & _
                "on m.matterID = tc.matterID AND tc.BillingStatusID =" & _
                CType(TimeExpenseCard.BillingStatus.Billable, Integer) & " " & _
                "AND tc.CardStatusID =" & _
                CType(TimeExpenseCard.CardStatus.UnBilled, Integer) & " " & _
                "Where m.MatterID = '" & MatterID.ToString & "' " & _
                "GROUP BY tc.matterID"
        unbilledDt = DataUtils.ExecuteQuery(server, query).Copy
        unbilledDt.TableName = "UnbilledDt"
        MatterDS_.Tables.Add(unbilledDt)


        '*Opeating Bank Balance
        query = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as TransAmt " & _
                "FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
                "JOIN Bank b on t.BankID = b.BankID Where m.MatterID = '" & MatterID.ToString & _
                "' AND b.TrustAcctFlag = 0 AND t.TransDate <= '" & BalanceTillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & _
                "' GROUP BY m.MatterID"
        ' TransDate is compared with BalanceTillDate truncated to midnight and formatted as
        ' yyyy-MM-dd HH:mm:ss in the invariant culture, so the literal does not change with the
        ' current culture. Any time of day on the argument becomes 00:00:00.
        opbank = DataUtils.ExecuteQuery(server, query).Copy
        opbank.TableName = "OpBank"
        MatterDS_.Tables.Add(opbank)


        ' A payment counts only when both its transaction date and the InvoiceDate of the invoice
        ' it is applied to fall on or before the cutoff. The extra join to Invoice is there to
        ' supply InvoiceDate.
        query = "Select m.MatterID, CASE WHEN SUM(p.Amt) IS NULL THEN 0 ELSE SUM(p.Amt) END as PaidAmt FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
                "JOIN Bank b on t.BankID = b.BankID JOIN Payment_Invoice p on t.TransactionsID = p.TransactionsID " & _
                "JOIN Invoice i on p.InvoiceID = i.InvoiceID " & _
                "Where m.MatterID = '" & MatterID.ToString & _
                "' AND b.TrustAcctFlag = 0 AND t.TransDate <= '" & BalanceTillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & _
                "' AND i.InvoiceDate <= '" & BalanceTillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & _
                "' GROUP BY m.MatterID"
        invpaid = DataUtils.ExecuteQuery(server, query).Copy
        invpaid.TableName = "InvPaid"
        MatterDS_.Tables.Add(invpaid)

        ' The trust total up to the cutoff is still limited to the matter's own TrustBankID in a
        ' bank with TrustAcctFlag 1.
        query = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as BalAmt " & _
                "FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID AND t.BankID = m.TrustBankID " & _
                "JOIN Bank b on t.BankID = b.BankID Where m.MatterID = '" & MatterID.ToString & _
                "' AND b.TrustAcctFlag = 1 AND t.TransDate <= '" & BalanceTillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & _
                "' GROUP BY m.MatterID"
        escbank = DataUtils.ExecuteQuery(server, query).Copy
        escbank.TableName = "EscBank"
        MatterDS_.Tables.Add(escbank)

        MatterDS_.Relations.Add(New DataRelation( _
                                "UnpaidAmt", _
                                matter.Columns("MatterID"), _
                                unpaidDt.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation( _
                                "UnbilledAmt", _
                                matter.Columns("MatterID"), _
                                unbilledDt.Columns("MatterID")))

        MatterDS_.Relations.Add(New DataRelation( _
                                "OpBankBal", _
                                matter.Columns("MatterID"), _
                                opbank.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation( _
                                "EscBankBal", _
                                matter.Columns("MatterID"), _
                                escbank.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation( _
                                "InvPaidAmt", _
                                matter.Columns("MatterID"), _
                                invpaid.Columns("MatterID")))

        ' The expression columns read the date-limited child tables, so MatterOPBal, MatterEscBal
        ' and MatterBal are balances as of the cutoff. UnPaidAmount and UnBilledAmount remain
        ' totals with no date limit.
        matter.Columns.Add("UnPaidAmount", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(UnpaidAmt).UnPaidAmount),0)")
        matter.Columns.Add("UnBilledAmount", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(UnbilledAmt).UnBilledAmount),0)")
        matter.Columns.Add("MatterOPBal", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(OpBankBal).TransAmt),0) - " & _
                           "ISNULL(Sum(Child(InvPaidAmt).PaidAmt),0)")
        matter.Columns.Add("MatterEscBal", _
                           System.Type.GetType("System.Double"), _
                           "ISNULL(Sum(Child(EscBankBal).BalAmt),0)")
        '*Matter Balance = OP + Esc Balance
        matter.Columns.Add("MatterBal", System.Type.GetType("System.Double"), "MatterOPBal + MatterEscBal")
    End Sub

End Class
