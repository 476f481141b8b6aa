' Builds a per-matter balance view for one client, or for every client when the ID is Guid.Empty,
' by running six queries and joining their results in memory. The constructor loads the matter
' list first. It then loads one grouped table per amount, each keyed by MatterID: unpaid manual
' invoices, unbilled approved time and expense cards, operating bank transactions, invoice
' payments through operating banks, and escrow transactions. Relations from the matter table to
' each child table feed expression columns that sum the children, so callers read finished
' balances from the DataTable property.
Imports System
Imports System.Data

Public Class AcctClientBalRptVw
    Private MatterDS_ As DataSet = Nothing
    Private iData_ As IDataServer
    Public ReadOnly Property DataTable() As DataTable
        Get
            ' Returns the matter table, which carries the computed balance columns added at the
            ' end of the constructor; the child tables are reached only through its relations.
            Return Me.MatterDS_.Tables("Matter")
        End Get
    End Property

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ClientID As Guid)
        iData_ = server
        MatterDS_ = New DataSet
        Dim MatterDt, UnpaidDt, UnbilledDt, OpBank, InvPaid, EscBank As DataTable

        '///////////////
        '1. MATTER INFO :
        Dim strSQL As String = "Select m.DateOpened, m.MatterName, m.MatterID, m.MatterFileNo, " + _
        "m.SubAccountNo, m.TrustBankID, c.ClientID, "
        ' The client display expression comes from DataUtils and is aliased so the Order By below
        ' can sort on ClientName whatever that expression is.
        strSQL += DataUtils.GetPrintClientFieldName(server) + " as ClientName "
        strSQL += "from Matter m Join Client c on m.ClientID = c.ClientID "
        ' Guid.Empty means no client filter, so every matter is loaded; each later query repeats
        ' the same test so child tables cover the same matters as the parent.
        If ClientID <> Guid.Empty Then
            strSQL &= "Where m.ClientID ='" + ClientID.ToString + "' "
        End If
        strSQL += "Order By ClientName, m.DateOpened"
        ' Copy gives a table that no other DataSet owns, which Tables.Add below needs because a
        ' DataTable can belong to only one DataSet.
        MatterDt = DataUtils.ExecuteQuery(server, strSQL).Copy()
        MatterDt.TableName = "Matter"
        MatterDS_.Tables.Add(MatterDt)

        '///////////////
        '2. GET AMOUNT UNPAID AT MATTER LEVEL
        strSQL = "Select i.matterID, SUM(i.InvoiceAmount) as InvAmt, " + _
        "SUM(i.InvoiceAmount - i.PaidAmount) as UnPaidAmount " + _
        "From Matter m Join Invoice i on m.matterID = i.matterID " + _
        "And i.InvoiceTypeID = " & CInt(DataSetEnumeration.InvoiceType.ManualInvoice) & " "
        ' The invoice type test sits in the join condition, so the client filter here opens the
        ' Where clause; with no client given the query has no Where at all.
        If ClientID <> Guid.Empty Then
            strSQL &= "Where m.ClientID ='" + ClientID.ToString + "' "
        End If
        strSQL += "GROUP BY i.matterID"
        UnpaidDt = DataUtils.ExecuteQuery(server, strSQL).Copy()
        UnpaidDt.TableName = "UnpaidDt"
        MatterDS_.Tables.Add(UnpaidDt)

        '///////////////
        '3. GET AMOUNT UNBILLED AT MATTER LEVEL
        strSQL = "Select tc.matterID, SUM(Total) as UnBilledAmount " + _
        "From Matter m Join TimeExpenseCard tc on m.matterID = tc.matterID " + _
        "AND tc.BillingStatusID =" & CInt(DataSetEnumeration.BillingStatus.UnBilled) & " " + _
        "AND tc.CardStatusID =" & CInt(DataSetEnumeration.CardStatus.ApprovedforBilling) & " "
        ' Only cards that are both unbilled and approved for billing are summed; those tests live
        ' in the join, so the client filter starts the Where.
        If ClientID <> Guid.Empty Then
            strSQL &= "Where m.ClientID ='" + ClientID.ToString + "' "
        End If
        strSQL += "GROUP BY tc.matterID"
        UnbilledDt = DataUtils.ExecuteQuery(server, strSQL).Copy()
        UnbilledDt.TableName = "UnbilledDt"
        MatterDS_.Tables.Add(UnbilledDt)

        '///////////////
        '4. GET OPERATING BANK BALANCE

        strSQL = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as TransAmt " + _
                 "FROM Matter m  " + _
                 "JOIN Transactions t on m.MatterID = t.MatterID " + _
                 "JOIN Bank b on t.BankID = b.BankID "
        ' The bank type test must always be present, so the client branch ends with AND and the
        ' other branch opens the Where, both leading into the TrustAcctFlag condition.
        If ClientID <> Guid.Empty Then
            strSQL &= "Where m.ClientID ='" + ClientID.ToString + "' "
            strSQL &= "AND "
        Else
            strSQL &= "Where "
        End If
        strSQL &= "b.TrustAcctFlag = 0 "
        strSQL &= " GROUP BY m.MatterID"

        OpBank = DataUtils.ExecuteQuery(server, strSQL).Copy()
        OpBank.TableName = "OpBank"
        MatterDS_.Tables.Add(OpBank)

        '///////////////
        '4.1 GET OPERATING BANK - INVOICE PAID
        strSQL = "Select m.MatterID, CASE WHEN SUM(p.Amt) IS NULL THEN 0 ELSE SUM(p.Amt) END as PaidAmt " + _
                 "FROM Matter m  " + _
                  "JOIN Transactions t on m.MatterID = t.MatterID " + _
                  "JOIN Bank b on t.BankID = b.BankID " + _
                  "JOIN Payment_Invoice p on t.TransactionsID = p.TransactionsID " + _
                  "JOIN Invoice i on p.InvoiceID = i.InvoiceID "
        ' Only transactions linked to invoices through Payment_Invoice are counted here; these
        ' amounts are later subtracted from the operating total.
        If ClientID <> Guid.Empty Then
            strSQL &= "Where m.ClientID ='" + ClientID.ToString + "' "
            strSQL &= "AND "
        Else
            strSQL &= "Where "
        End If
        strSQL &= "b.TrustAcctFlag = 0 " + _
                  "GROUP BY m.MatterID"
        InvPaid = DataUtils.ExecuteQuery(server, strSQL).Copy()
        InvPaid.TableName = "InvPaid"
        MatterDS_.Tables.Add(InvPaid)

        '///////////////
        '5. GET ESCROW BANK BALANCE
        strSQL = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as BalAmt " + _
                 "FROM Matter m  " + _
                 "JOIN Transactions t on m.MatterID = t.MatterID AND t.BankID = m.TrustBankID " + _
                 "JOIN Bank b on t.BankID = b.BankID "
        ' Escrow rows need the transaction's bank to be the matter's own TrustBankID, set in the
        ' join, and also a bank flagged as trust.
        If ClientID <> Guid.Empty Then
            strSQL &= "Where m.ClientID ='" + ClientID.ToString + "' "
            strSQL &= "AND "
        Else
            strSQL &= "Where "
        End If
        strSQL &= "b.TrustAcctFlag = 1 GROUP BY m.MatterID"
        EscBank = DataUtils.ExecuteQuery(server, strSQL).Copy()
        EscBank.TableName = "EscBank"
        MatterDS_.Tables.Add(EscBank)

        '///////////////
        '6. SET UP RELATIONS
        MatterDS_.Relations.Add(New DataRelation("UnpaidAmt", _
        MatterDt.Columns("MatterID"), UnpaidDt.Columns("MatterID")))
        ' Each relation links Matter.MatterID to a child MatterID; by default the DataRelation
        ' constructor adds a unique constraint on the parent column and a foreign key on the
        ' child, so Add throws if a MatterID repeats in Matter or a child row has a MatterID that
        ' was not loaded there.
        MatterDS_.Relations.Add(New DataRelation("UnbilledAmt", _
        MatterDt.Columns("MatterID"), UnbilledDt.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation("OpBankBal", _
        MatterDt.Columns("MatterID"), OpBank.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation("EscBankBal", _
        MatterDt.Columns("MatterID"), EscBank.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation("InvPaidAmt", _
        MatterDt.Columns("MatterID"), InvPaid.Columns("MatterID")))
        ' Sum over a matter with no child rows yields DBNull, so ISNULL turns it into 0; the
        ' computed columns are Double whatever the SQL types were.
        MatterDt.Columns.Add("UnPaidAmount", Type.GetType("System.Double"), _
        "ISNULL(Sum(Child(UnpaidAmt).UnPaidAmount),0)")
        MatterDt.Columns.Add("UnBilledAmount", Type.GetType("System.Double"), _
        "ISNULL(Sum(Child(UnbilledAmt).UnBilledAmount),0)")
        ' Operating balance is all operating bank transactions less invoice payments made through
        ' them; for example, TransAmt 500 and PaidAmt 200 give 300.
        MatterDt.Columns.Add("MatterOPBal", Type.GetType("System.Double"), _
        "ISNULL(Sum(Child(OpBankBal).TransAmt),0) - ISNULL(Sum(Child(InvPaidAmt).PaidAmt),0)")
        MatterDt.Columns.Add("MatterEscBal", Type.GetType("System.Double"), _
        "ISNULL(Sum(Child(EscBankBal).BalAmt),0)")
        ' Added last because its expression refers to the two balance columns above, and adding it
        ' earlier would fail; with escrow BalAmt 150 the example matter shows MatterBal 450.
        MatterDt.Columns.Add("MatterBal", Type.GetType("System.Double"), _
        "MatterOPBal + MatterEscBal")
    End Sub

End Class
