' Builds a per-matter billing balance as of a cutoff date for one client, or for every client when
' the ID is Guid.Empty. The constructor loads the matter list, then three grouped tables keyed by
' MatterID: manual invoice totals, payments against those invoices, and unbilled approved time and
' expense cards. Each of these tables keeps only rows dated on or before the cutoff. Relations
' from the matter table feed expression columns, so callers read unpaid and unbilled amounts per
' matter from the DataTable property.
Imports System
Imports System.Data
Imports System.Globalization

Public Class BillingClientBalRptVw
    Private MatterDS_ As DataSet = Nothing
    Private iData_ As IDataServer
    Public ReadOnly Property DataTable() As DataTable
        Get
            Return Me.MatterDS_.Tables("Matter")
        End Get
    End Property

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ClientID As Guid, ByVal BalanceTillDate As Date)
        iData_ = server
        MatterDS_ = New DataSet
        Dim MatterDt, InvAmtDt, InvPaidAmtDt, UnbilledDt As DataTable

        '1. MATTER INFO :
        Dim strSQL As String = "Select m.DateOpened, m.MatterName, m.MatterID, m.MatterFileNo, " + _
        "m.SubAccountNo, m.TrustBankID, c.ClientID, "
        strSQL += DataUtils.GetPrintClientFieldName(server) + " as ClientName "
        strSQL += "from Matter m Join Client c on m.ClientID = c.ClientID "
        If ClientID <> Guid.Empty Then
            strSQL &= "Where m.ClientID ='" + ClientID.ToString + "' "
        End If
        ' This view sorts by open date only, not by client name as the account view does.
        strSQL += "Order By m.DateOpened"
        MatterDt = DataUtils.ExecuteQuery(server, strSQL).Copy()
        MatterDt.TableName = "Matter"
        MatterDS_.Tables.Add(MatterDt)

        '2. INVOICE AMOUNT AT MATTER LEVEL
        strSQL = "Select i.MatterID, SUM(i.InvoiceAmount) as InvAmt From Invoice i " + _
        "Join Matter m on i.MatterID = m.MatterID " + _
                 "Where i.InvoiceTypeID = " & CInt(DataSetEnumeration.InvoiceType.ManualInvoice) & " "
        ' Here the invoice type test opens the Where clause, so the client filter and the date
        ' cutoff are appended with And.
        If ClientID <> Guid.Empty Then
            strSQL &= "And m.ClientID ='" + ClientID.ToString + "' "
        End If
        ' BalanceTillDate.Date drops the time of day, so the comparison is against midnight of the
        ' cutoff day; the invariant culture keeps the string format independent of the machine's
        ' locale.
        strSQL &= "And i.InvoiceDate <= '" & BalanceTillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' "
        strSQL &= "GROUP BY i.matterID"
        InvAmtDt = DataUtils.ExecuteQuery(server, strSQL).Copy()
        InvAmtDt.TableName = "InvAmtDt"
        MatterDS_.Tables.Add(InvAmtDt)

        ' GET AMOUNT PAID AT MATTER LEVEL
        strSQL = "Select m.matterID, SUM(i.InvoiceAmount) as InvAmt, " + _
        "CASE WHEN SUM(p.Amt) IS NULL THEN 0 ELSE SUM(p.Amt) END as PaidAmount " + _
        "From Invoice i " + _
        "Join Matter m on i.MatterID = m.MatterID " + _
        "JOIN Payment_Invoice p on i.InvoiceID = p.InvoiceID " + _
        "JOIN Transactions t on p.TransactionsID = t. TransactionsID " + _
        "Where i.InvoiceTypeID = " & CInt(DataSetEnumeration.InvoiceType.ManualInvoice) & " "
        ' Payments count only when both the invoice and its paying transaction fall on or before
        ' the cutoff; an invoice with no payment has no Payment_Invoice row and drops out of this
        ' table.
        If ClientID <> Guid.Empty Then
            strSQL &= "And m.ClientID ='" + ClientID.ToString + "' "
        End If
        strSQL &= "And i.InvoiceDate <= '" & BalanceTillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' "
        strSQL &= "AND t.TransDate <= '" & BalanceTillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' "
        strSQL &= "GROUP BY m.matterID"

        InvPaidAmtDt = DataUtils.ExecuteQuery(server, strSQL).Copy()
        InvPaidAmtDt.TableName = "InvPaidAmtDt"
        MatterDS_.Tables.Add(InvPaidAmtDt)


        ' GET AMOUNT UNBILLED AT MATTER LEVEL
        strSQL = "Select tc.matterID, SUM(Total) as UnBilledAmount " + _
        "From Matter m Join TimeExpenseCard tc on m.matterID = tc.matterID " + _
        "AND tc.BillingStatusID =" & CInt(DataSetEnumeration.BillingStatus.UnBilled) & " " + _
        "AND tc.CardStatusID =" & CInt(DataSetEnumeration.CardStatus.ApprovedforBilling) & " " + _
        "AND tc.TimeExpenseDate <= '" & BalanceTillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' "
        ' The date cutoff is in the join condition, so the client filter opens the Where.
        If ClientID <> Guid.Empty Then
            strSQL &= "Where m.ClientID ='" + ClientID.ToString + "' "
        End If
        strSQL += "GROUP BY tc.matterID"
        UnbilledDt = DataUtils.ExecuteQuery(server, strSQL).Copy()
        UnbilledDt.TableName = "UnbilledDt"
        MatterDS_.Tables.Add(UnbilledDt)

        ' SET UP RELATIONS
        MatterDS_.Relations.Add(New DataRelation("InvAmt", _
        MatterDt.Columns("MatterID"), InvAmtDt.Columns("MatterID")))
        ' Each relation also adds a unique constraint on Matter.MatterID and a foreign key on the
        ' child MatterID, so every child row must belong to a loaded matter.
        MatterDS_.Relations.Add(New DataRelation("InvoicePaidAmt", _
        MatterDt.Columns("MatterID"), InvPaidAmtDt.Columns("MatterID")))
        MatterDS_.Relations.Add(New DataRelation("UnbilledAmt", _
        MatterDt.Columns("MatterID"), UnbilledDt.Columns("MatterID")))

        ' Unpaid is invoiced less paid per matter, with missing children counted as 0; for
        ' example, invoices of 1000 and payments of 400 give 600, and a matter with no payments
        ' shows the full 1000.
        MatterDt.Columns.Add("UnPaidAmount", Type.GetType("System.Double"), _
        "ISNULL(Sum(Child(InvAmt).InvAmt),0) - ISNULL(Sum(Child(InvoicePaidAmt).PaidAmount),0)")
        MatterDt.Columns.Add("UnBilledAmount", Type.GetType("System.Double"), _
        "ISNULL(Sum(Child(UnbilledAmt).UnBilledAmount),0)")
    End Sub

End Class
