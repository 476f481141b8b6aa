' Builds one table of a client's matters with each matter's money totals already worked out. The
' constructor runs six queries through DataUtils.ExecuteQuery, all limited to the same client and
' active filter. They fetch the matters, billed-invoice totals, unbilled time and expense totals,
' operating-bank transaction sums, operating-bank invoice payments and trust-bank balances. Each
' result is copied into one DataSet and tied to the Matter table by MatterID relations. Computed
' columns on Matter then sum the related rows, so the DataTable property gives one row per matter
' with its balances.
Option Strict On
Option Explicit On

Imports System.Data
Imports ElbeZa.ETB.Common


Public Class ClientMatterVw

    ''' <summary>
    ''' Holds the Matter table and its five summary tables. The computed columns on Matter read the
    ''' summary tables through relations, so all six tables must stay together in this set.
    ''' </summary>
    Private MatterDS_ As DataSet = Nothing

    Private iData_ As IDataServer

    'Gets all the matters for the client along with their balances
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal filter As ActiveFilterOptions, ByVal ClientID As Guid)
        iData_ = server
        MatterDS_ = New DataSet

        Dim Query As String
        Dim filterString As String

        Query = "Select m.MatterName, m.MatterID, m.MatterFileNo, " & _
                "m.SubAccountNo, m.TrustBankID " & _
                "from Matter m Where m.ClientID ='" & ClientID.ToString & "' "

        ' All adds no condition, InActive selects InactiveFlag = 1, and any other filter value
        ' selects 0. Every query repeats this block, so each summary table covers the same matters
        ' as the Matter table.
        If filter <> ActiveFilterOptions.All Then
            filterString = "0"
            If filter = ActiveFilterOptions.InActive Then
                filterString = "1"
            End If
            Query = Query & "And m.InactiveFlag = " & filterString
        End If

        ' Copy yields a table that belongs to no DataSet, which Tables.Add requires.
        Dim dmDT As DataTable = _
           DataUtils.ExecuteQuery(iData_, Query).Copy()
        dmDT.TableName = "Matter"
        MatterDS_.Tables.Add(dmDT)

        ' Sums only invoices of the billed-service type. The type test sits in the join, and CType
        ' of an enum to String inserts its numeric value. UnPaidAmount is invoice amount less paid
        ' amount, e.g. 1000 invoiced with 400 paid gives 600.
        Query = "Select m.matterID, SUM(i.InvoiceAmount) as InvAmt, " & _
                "SUM(i.InvoiceAmount - i.PaidAmount) as UnPaidAmount " & _
                "From Matter m Join Invoice i on m.matterID = i.matterID " & _
                "And i.InvoiceTypeID = " & CType(InvoiceType.BilledService, String) & _
                " Where m.ClientID ='" & ClientID.ToString & "' "

        If filter <> ActiveFilterOptions.All Then
            filterString = "0"
            If filter = ActiveFilterOptions.InActive Then
                filterString = "1"
            End If
            Query = Query & "And m.InactiveFlag = " & filterString
        End If
        Query = Query & "GROUP BY m.matterID"

        Dim UnpaidDt As DataTable = DataUtils.ExecuteQuery(iData_, Query).Copy
        UnpaidDt.TableName = "UnpaidDt"
        MatterDS_.Tables.Add(UnpaidDt)

        ' Totals time and expense cards that are both unbilled and active. A matter with no such
        ' cards gets no row here.
        Query = "Select tc.matterID, SUM(Total) as UnBilledAmount " & _
                "From Matter m " & _
                "Join TimeExpenseCard tc on m.matterID = tc.matterID " & _
                "AND tc.BillingStatusID =" & _
                        CType(BillingStatus.Unbilled, String) & _
                " AND tc.CardStatusID =" & _
                        CType(CardStatus.Active, String) & _
                " Where m.ClientID ='" & ClientID.ToString & "' "

        If filter <> ActiveFilterOptions.All Then
            filterString = "0"
            If filter = ActiveFilterOptions.InActive Then
                filterString = "1"
            End If
            Query = Query & "And m.InactiveFlag = " & filterString
        End If

        Query = Query & "GROUP BY tc.matterID"
        Dim UnbilledDt As DataTable = DataUtils.ExecuteQuery(iData_, Query).Copy
        UnbilledDt.TableName = "UnbilledDt"
        MatterDS_.Tables.Add(UnbilledDt)

        ' Sums the transactions in every non-trust bank for each matter. This is the gross
        ' operating figure before invoice payments are taken off.
        Query = "Select m.MatterID, " & _
                "CASE WHEN SUM(t.Amount) IS NULL THEN 0 " & _
                "ELSE SUM(t.Amount) END as TransAmt FROM " & _
                "Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
                "JOIN Bank b on t.BankID = b.BankID Where " & _
                "m.ClientID ='" & ClientID.ToString & "' "
        If filter <> ActiveFilterOptions.All Then
            filterString = "0"
            If filter = ActiveFilterOptions.InActive Then
                filterString = "1"
            End If
            Query = Query & "AND m.InactiveFlag = " & filterString
        End If
        Query = Query & " AND b.TrustAcctFlag = 0 "
        Query = Query & " GROUP BY m.MatterID"
        Dim OpBank As DataTable = DataUtils.ExecuteQuery(iData_, Query).Copy
        OpBank.TableName = "OpBank"
        MatterDS_.Tables.Add(OpBank)

        ' Sums Payment_Invoice amounts tied to operating-bank transactions, so that MatterOPBal
        ' can subtract money already applied to invoices.
        Query = "Select m.MatterID, " & _
                "CASE WHEN SUM(p.Amt) IS NULL THEN 0 " & _
                "ELSE SUM(p.Amt) END as PaidAmt FROM " & _
                "Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
                "JOIN Bank b on t.BankID = b.BankID JOIN Payment_Invoice p " & _
                "on t.TransactionsID = p.TransactionsID Where " & _
                "m.ClientID ='" & ClientID.ToString & "' "
        If filter <> ActiveFilterOptions.All Then
            filterString = "0"
            If filter = ActiveFilterOptions.InActive Then
                filterString = "1"
            End If
            Query = Query & "AND m.InactiveFlag = " & filterString
        End If
        Query = Query & " AND b.TrustAcctFlag = 0 "
        Query = Query & " GROUP BY m.MatterID"

        Dim InvPaid As DataTable = DataUtils.ExecuteQuery(iData_, Query).Copy
        InvPaid.TableName = "InvPaid"
        MatterDS_.Tables.Add(InvPaid)

        ' Counts only transactions in the matter's own trust bank, and that bank must also carry
        ' the trust flag.
        Query = "Select m.MatterID, " & _
                "CASE WHEN SUM(t.Amount) IS NULL THEN 0 " & _
                "ELSE SUM(t.Amount) END as BalAmt FROM " & _
                "Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
                "AND t.BankID = m.TrustBankID " & _
                "JOIN Bank b on t.BankID = b.BankID Where " & _
                "m.ClientID ='" & ClientID.ToString & "' "
        If filter <> ActiveFilterOptions.All Then
            filterString = "0"
            If filter = ActiveFilterOptions.InActive Then
                filterString = "1"
            End If
            Query = Query & "AND m.InactiveFlag = " & filterString
        End If
        Query = Query & " AND b.TrustAcctFlag = 1 "

        Query = Query & " GROUP BY m.MatterID"
        Dim EscBank As DataTable = DataUtils.ExecuteQuery(iData_, Query).Copy
        EscBank.TableName = "EscBank"
        MatterDS_.Tables.Add(EscBank)

        ' Relations are added only after all tables are in MatterDS_, because both columns of a
        ' relation must share a DataSet. Each relation makes Matter the parent, keyed on MatterID.
        ' Column lookup by name ignores case when unambiguous, so the child matterID columns
        ' match.
        MatterDS_.Relations.Add( _
            New DataRelation("UnpaidAmt", _
            dmDT.Columns("MatterID"), _
            UnpaidDt.Columns("MatterID")))

        MatterDS_.Relations.Add( _
            New DataRelation("UnbilledAmt", _
            dmDT.Columns("MatterID"), _
            UnbilledDt.Columns("MatterID")))

        MatterDS_.Relations.Add( _
           New DataRelation("OpBankBal", _
           dmDT.Columns("MatterID"), _
           OpBank.Columns("MatterID")))

        MatterDS_.Relations.Add( _
           New DataRelation("EscBankBal", _
           dmDT.Columns("MatterID"), _
           EscBank.Columns("MatterID")))

        MatterDS_.Relations.Add( _
           New DataRelation("InvPaidAmt", _
           dmDT.Columns("MatterID"), _
           InvPaid.Columns("MatterID")))

        ' Expression columns must come after the relations they name. Sum over a matter with no
        ' child rows is null, and ISNULL turns that into 0.
        dmDT.Columns.Add("UnPaidAmount", _
            System.Type.GetType("System.Double"), _
            "ISNULL(Sum(Child(UnpaidAmt).UnPaidAmount),0)")

        dmDT.Columns.Add("UnBilledAmount", _
            System.Type.GetType("System.Double"), _
            "ISNULL(Sum(Child(UnbilledAmt).UnBilledAmount),0)")

        ' Operating balance is operating transactions less invoice payments. For example, 500 in
        ' transactions and 200 paid gives 300, and a matter with no operating rows gives 0.
        dmDT.Columns.Add("MatterOPBal", _
            System.Type.GetType("System.Double"), _
            "ISNULL(Sum(Child(OpBankBal).TransAmt),0) - " & _
            "ISNULL(Sum(Child(InvPaidAmt).PaidAmt),0)")
        
        dmDT.Columns.Add("MatterEscBal", _
            System.Type.GetType("System.Double"), _
            "ISNULL(Sum(Child(EscBankBal).BalAmt),0)")

    End Sub


    ''' <summary>
    ''' Only the Matter table is exposed; the summary tables stay reachable from its rows through
    ''' the relations.
    ''' </summary>
    Public ReadOnly Property DataTable() As DataTable
        Get
            Return MatterDS_.Tables("Matter")
        End Get
    End Property


End Class
