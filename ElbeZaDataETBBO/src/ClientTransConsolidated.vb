' Builds an in-memory DataSet of active matters, each with its invoice total and transaction total
' for a date range, for all clients or for one. Init runs three queries through
' DataUtils.ExecuteQuery and stores each result as a named table. It then links the matter table
' to both totals tables by MatterID and adds computed columns that read the totals through those
' links. Both constructors call Init, so the DataTable property returns the finished "Client"
' table.
Imports ElbeZa.Data
Imports ElbeZa.Data.ETB
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports ElbeZa.Data.ETB.Helper

Public Class ClientTransConsolidated
    ''' <summary>
    ''' Holds the tables Client, TotalBilled and TotalRecd plus two relations, whose names the
    ''' computed column expressions refer to.
    ''' </summary>
    Private ClientDS_ As DataSet = Nothing
    Private iData_ As IDataServer

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return ClientDS_.Tables("Client")
        End Get
    End Property

    ''' <summary>
    ''' Passing Guid.Empty to Init means no client filter.
    ''' </summary>
    Sub New(ByVal server As IDataServer, ByVal FromDate As DateTime, _
            ByVal ToDate As DateTime)
        Init(server, FromDate, ToDate, Guid.Empty)
    End Sub

    Sub New(ByVal server As IDataServer, ByVal FromDate As DateTime, _
            ByVal ToDate As DateTime, ByVal ClientID As Guid)
        Init(server, FromDate, ToDate, ClientID)
    End Sub

    Private Sub Init(ByVal server As IDataServer, ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal ClientID As Guid)
        iData_ = server
        ClientDS_ = New DataSet()
        Dim ClientDT As DataTable = Nothing
        Dim sQuery As String = "Select m.ClientID, m.MatterID, m.MatterName, m.MatterFileNo, " & _
            "b.BillingMethodName as MatterType, " & _
            DataUtils.GetPrintClientFieldName(server) & " as ClientName " & _
            "from Matter m Join Client c on m.ClientID = c.ClientID JOIN " & _
            "BillingMethod b on b.BillingMethodID = m.BillingMethodID " & _
            "Where m.InactiveFlag = 0 "
        If ClientID <> Guid.Empty Then
            sQuery &= "And m.ClientID = '" & _
                ClientID.ToString() & _
                "' "
        End If
        sQuery &= "Order By ClientName, m.MatterName"

        ' Copy gives ClientDS_ its own table, whatever DataSet the returned table may already
        ' belong to.
        ClientDT = DataUtils.ExecuteQuery(server, sQuery).Copy()
        ClientDT.TableName = "Client"
        ClientDS_.Tables.Add(ClientDT)

        ' Get the Invoice Totals
        Dim BilledDT As DataTable = Nothing
        ' The date range sits in the join, and grouping gives one row per matter with matching
        ' invoices. Matters without such invoices get no row here.
        sQuery = "Select m.ClientID, m.matterID,  " & _
            "CASE WHEN SUM(i.InvoiceAmount) IS NULL " & _
            "THEN 0 ELSE SUM(i.InvoiceAmount) END as TotalInvAmt " & _
            "From Matter m Join Invoice i on m.matterID = i.matterID " & _
            "And i.InvoiceTypeID = " & _
            CStr(1) & " And i.InvoiceDate BETWEEN '" & _
            fromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & _
            "' AND '" & toDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "
        sQuery &= "WHERE m.InactiveFlag = 0 "
        If ClientID <> Guid.Empty Then
            sQuery &= "And m.ClientID = '" & _
                ClientID.ToString() & _
                "' "
        End If
        sQuery &= "GROUP BY m.ClientID, m.MatterID"
        BilledDT = DataUtils.ExecuteQuery(server, sQuery).Copy()
        BilledDT.TableName = "TotalBilled"
        ClientDS_.Tables.Add(BilledDT)

        Dim TransDT As DataTable

        ' This query has the same shape as the invoice query, summing Transactions.Amount by
        ' TransDate.
        sQuery = "Select m.ClientID, m.MatterID, " & _
            " CASE WHEN SUM(t.Amount) IS NULL " & _
             "THEN 0 ELSE SUM(t.Amount) END as TotalTransAmt " & _
             "FROM Matter m  JOIN Transactions t on " & _
             "m.MatterID = t.MatterID " & _
             "And t.TransDate BETWEEN '" & _
            fromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & _
            "' AND '" & toDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "
        sQuery &= "WHERE m.InactiveFlag = 0 "
        If ClientID <> Guid.Empty Then
            sQuery &= "And m.ClientID = '" & _
                ClientID.ToString() & _
                "' "
        End If
        sQuery &= "GROUP BY m.ClientID, m.MatterID "
        TransDT = DataUtils.ExecuteQuery(server, sQuery).Copy()
        TransDT.TableName = "TotalRecd"
        ClientDS_.Tables.Add(TransDT)

        ' These relations create constraints by default, so MatterID must be unique in Client.
        ' Every totals row must match a matter, which the shared filters ensure.
        ClientDS_.Relations.Add(New DataRelation("BilledAmt", _
            ClientDT.Columns("MatterID"), BilledDT.Columns("MatterID")))
        ClientDS_.Relations.Add(New DataRelation("RecdAmount", _
            ClientDT.Columns("MatterID"), TransDT.Columns("MatterID")))
        ' Sums child rows through the relation, and ISNULL gives 0 when there are none. For
        ' example, one child row of 150 gives 150, and no child row gives 0.
        ClientDT.Columns.Add("TotalInvAmount", _
            Type.GetType("System.Double"), _
            "ISNULL(Sum(Child(BilledAmt).TotalInvAmt),0)")
        ClientDT.Columns.Add("TotalTransAmount", _
            Type.GetType("System.Double"), _
            "ISNULL(Sum(Child(RecdAmount).TotalTransAmt),0)")
    End Sub
End Class
