
''' <summary>
''' Assembles a DataSet of clients plus five per-client aggregate tables. Each table is filled by
''' its own query through DataUtils.ExecuteQuery and is linked back to the Client table by a
''' DataRelation on ClientID. Expression columns added last on the Client table sum the related
''' child rows, so the DataTable property gives one row per client with unpaid, unbilled, operating
''' and escrow figures. The order matters: every table must be in the DataSet before the relations
''' are made, and the relations must exist before the expression columns that name them.
''' </summary>
Public Class ClientVw
    Private ClientDS_ As DataSet = Nothing

    Public ReadOnly Property DataTable() As DataTable
        Get
            ' The table is looked up by name, so this depends on the client table being renamed to
            ' Client in the constructor.
            Return ClientDS_.Tables("Client")
        End Get
    End Property


    Private iData_ As IDataServer
    Public Sub New(ByVal server As IDataServer, ByVal filter As ActiveFilterOptions)
        iData_ = server

        ClientDS_ = New DataSet
        Dim QueryString As String
        Dim ClientDT, UnpaidDT, InvPaidDT, OpClientBankDT, EscClientBankDT As DataTable

        'Creating all the data tables for the relationships
        QueryString = "Select "
        ' Only clients with ContactTypeID 2 are listed; the filter adds InactiveFlag 0 for Active
        ' or 1 for InActive, and nothing for All.
        QueryString = "Select " & DataUtils.GetUIClientFieldName(server) & " as ClientUIName, c.DisplayName, c.ClientID, c.ClientName from Client c "
        If filter <> ActiveFilterOptions.All Then
            Dim flag As Integer = 0
            If filter = ActiveFilterOptions.InActive Then
                flag = 1
            End If
            QueryString = QueryString & "Where c.InactiveFlag = " & flag
            QueryString = QueryString & " And c.ContactTypeID = 2"
        Else
            QueryString = QueryString & "Where c.ContactTypeID = 2"
        End If
        ' Copy gives a new table that this DataSet can own, so it can be renamed and added without
        ' touching the table ExecuteQuery returned.
        ClientDT = DataUtils.ExecuteQuery(server, QueryString).Copy
        ClientDT.TableName = "Client"
        ClientDS_.Tables.Add(ClientDT)

        ' Only invoices with InvoiceTypeID 1 count; UnPaidAmount is the invoice amount minus the
        ' paid amount, summed per client.
        QueryString = "Select i.ClientID, SUM(i.InvoiceAmount) as InvAmt, SUM(i.InvoiceAmount - i.PaidAmount) as UnPaidAmount " & _
                      "From Client c Join Invoice i on c.ClientID = i.ClientID And i.InvoiceTypeID = 1 "
        If filter <> ActiveFilterOptions.All Then
            Dim flag As Integer = 0
            If filter = ActiveFilterOptions.InActive Then
                flag = 1
            End If
            QueryString = QueryString & "Where c.InactiveFlag = " & flag
        End If
        QueryString = QueryString & " GROUP BY i.ClientID"
        UnpaidDT = DataUtils.ExecuteQuery(server, QueryString).Copy
        UnpaidDT.TableName = "UnpaidDt"
        ' The child table names are fixed strings; the expression columns below refer to these
        ' tables only through the relation names.
        ClientDS_.Tables.Add(UnpaidDT)

        Dim BDT As DataTable
        ' Unbilled totals come from time and expense cards whose BillingStatusID and CardStatusID
        ' are both 1.
        QueryString = "Select c.ClientID, SUM(tc.Total) as UnBilledAmount " & _
                        "From Client c Join TimeExpenseCard tc on c.ClientID = tc.ClientID AND tc.BillingStatusID =1 AND tc.CardStatusID =1 "
        If filter <> ActiveFilterOptions.All Then
            Dim flag As Integer = 0
            If filter = ActiveFilterOptions.InActive Then
                flag = 1
            End If
            QueryString = QueryString & "Where c.InactiveFlag = " & flag
        End If
        QueryString = QueryString & " GROUP BY c.ClientID"
        BDT = DataUtils.ExecuteQuery(server, QueryString).Copy
        BDT.TableName = "UnbilledDt"
        ClientDS_.Tables.Add(BDT)

        ''Open Bank Balance Datatable
        QueryString = "Select c.ClientID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as TransAmt " & _
                      "FROM Matter m  JOIN Client c on m.ClientID = c.ClientID JOIN Transactions t on m.MatterID = t.MatterID JOIN Bank b on t.BankID = b.BankID "
        ' The operating balance sums transactions on banks whose TrustAcctFlag is 0; the WHERE is
        ' opened in whichever filter branch runs.
        If filter <> ActiveFilterOptions.All Then
            Dim flag As Integer = 0
            If filter = ActiveFilterOptions.InActive Then
                flag = 1
            End If
            QueryString = QueryString & "WHERE c.InactiveFlag = " & flag
            QueryString = QueryString & " AND b.TrustAcctFlag = 0 "
        Else
            QueryString = QueryString & " WHERE b.TrustAcctFlag = 0 "
        End If

        QueryString = QueryString & " GROUP BY c.ClientID"
        OpClientBankDT = DataUtils.ExecuteQuery(server, QueryString).Copy
        OpClientBankDT.TableName = "OpBank"
        ClientDS_.Tables.Add(OpClientBankDT)

        'Paid Invoice Trasactions
        QueryString = "Select c.ClientID, CASE WHEN SUM(p.Amt) IS NULL THEN 0 ELSE SUM(p.Amt) END as PaidAmt " & _
                      "FROM Matter m  JOIN Client c on m.ClientID = c.ClientID JOIN Transactions t on m.MatterID = t.MatterID JOIN Bank b on t.BankID = b.BankID JOIN Payment_Invoice p on t.TransactionsID = p.TransactionsID "
        ' These are payments linked through Payment_Invoice to operating-bank transactions;
        ' ClientOPBal later subtracts this sum from the operating total.
        If filter <> ActiveFilterOptions.All Then
            Dim flag As Integer = 0
            If filter = ActiveFilterOptions.InActive Then
                flag = 1
            End If
            QueryString = QueryString & "WHERE c.InactiveFlag = " & flag
            QueryString = QueryString & " AND b.TrustAcctFlag = 0 "
        Else
            QueryString = QueryString & " WHERE b.TrustAcctFlag = 0 "
        End If
        QueryString = QueryString & " GROUP BY c.ClientID"
        InvPaidDT = DataUtils.ExecuteQuery(server, QueryString).Copy
        InvPaidDT.TableName = "InvPaid"
        ClientDS_.Tables.Add(InvPaidDT)

        'Escrow Bank Balance Datatable
        QueryString = "Select c.ClientID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as BalAmt " & _
                      "FROM Matter m  JOIN Client c on m.ClientID = c.ClientID JOIN Transactions t on m.MatterID = t.MatterID AND t.BankID = m.TrustBankID JOIN Bank b on t.BankID = b.BankID "
        ' The escrow balance counts only transactions on the matter's own TrustBankID at a bank
        ' with TrustAcctFlag 1.
        If filter <> ActiveFilterOptions.All Then
            Dim flag As Integer = 0
            If filter = ActiveFilterOptions.InActive Then
                flag = 1
            End If
            QueryString = QueryString & "WHERE c.InactiveFlag = " & flag
            QueryString = QueryString & " AND b.TrustAcctFlag = 1 "
        Else
            QueryString = QueryString & " WHERE b.TrustAcctFlag = 1 "
        End If
        QueryString = QueryString & " GROUP BY c.ClientID"
        EscClientBankDT = DataUtils.ExecuteQuery(server, QueryString).Copy
        EscClientBankDT.TableName = "EscBank"
        ClientDS_.Tables.Add(EscClientBankDT)

        'Creating the Relationship
        Dim RelCli_UnPaidAmt As New DataRelation("UnpaidAmt", ClientDT.Columns("ClientID"), UnpaidDT.Columns("ClientID"))
        ' With these constructor arguments the DataRelation also creates constraints, so
        ' Client.ClientID must be unique and every child ClientID must exist among the client
        ' rows.
        ClientDS_.Relations.Add(RelCli_UnPaidAmt)

        Dim RelCli_UnBilledAmt As New DataRelation("UnbilledAmt", ClientDT.Columns("ClientID"), BDT.Columns("ClientID"))
        ClientDS_.Relations.Add(RelCli_UnBilledAmt)

        Dim RelCli_OpClientBank As New DataRelation("OpBankBal", ClientDT.Columns("ClientID"), OpClientBankDT.Columns("ClientID"))
        ClientDS_.Relations.Add(RelCli_OpClientBank)

        Dim RelCli_EscClientBank As New DataRelation("EscBankBal", ClientDT.Columns("ClientID"), EscClientBankDT.Columns("ClientID"))
        ClientDS_.Relations.Add(RelCli_EscClientBank)

        Dim RelCli_InvPaid As New DataRelation("InvPaidAmt", ClientDT.Columns("ClientID"), InvPaidDT.Columns("ClientID"))
        ClientDS_.Relations.Add(RelCli_InvPaid)

        ' ISNULL makes a client with no child rows show 0 instead of null.
        ClientDT.Columns.Add("UnPaidAmount", System.Type.GetType("System.Double"), "ISNULL(Sum(Child(UnpaidAmt).UnPaidAmount),0)")
        ClientDT.Columns.Add("UnBilledAmount", System.Type.GetType("System.Double"), "ISNULL(Sum(Child(UnbilledAmt).UnBilledAmount),0)")
        ' Example: operating transactions summing 500 and invoice payments summing 200 give
        ' ClientOPBal 300; with no operating rows and no payments the result is 0.
        ClientDT.Columns.Add("ClientOPBal", System.Type.GetType("System.Double"), "ISNULL(Sum(Child(OpBankBal).TransAmt),0) - ISNULL(Sum(Child(InvPaidAmt).PaidAmt),0)")
        ClientDT.Columns.Add("ClientEscBal", System.Type.GetType("System.Double"), "ISNULL(Sum(Child(EscBankBal).BalAmt),0)")

    End Sub

End Class
