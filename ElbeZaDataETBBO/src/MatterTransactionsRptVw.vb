' Builds and runs one report query that lists invoices of type 1 and bank transactions within a
' date range for each client and matter. The query is kept in a DataTable exposed read-only. The
' constructor passes all its arguments to Init, which assembles the SQL from two SELECTs joined by
' UNION ALL and executes it once through DataUtils.ExecuteQuery. Passing Guid.Empty as the matter
' or attorney leaves that filter out.
Imports System.Data.SqlServerCe
Imports ElbeZa.Data.ETB.Helper


Public Class MatterTransactionsRptVw
    Private MatterTransDT_ As DataTable = Nothing
    Private iData_ As IDataServer

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return Me.MatterTransDT_
        End Get
    End Property


    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal FromDate As DateTime, ByVal ToDate As DateTime, ByVal MatterID As Guid, ByVal AttorneyID As Guid)
        Init(server, FromDate, ToDate, MatterID, AttorneyID)
    End Sub

    Private Sub Init(ByVal server As ElbeZa.Data.IDataServer, ByVal FromDate As DateTime, ByVal ToDate As DateTime, ByVal MatterID As Guid, ByVal AttorneyID As Guid)
        Dim str As String = ""

        str = "SELECT 1 as GrpID, 'Invoice' as GrpDesc, c.ClientID, m.MatterID, m.MatterName as MatterName, m.MatterFileNo, 'Invoice' as TransType, i.InvoiceDate as TransDate, ' ' as BankName, i.InvoiceNum as RefNum, i.InvoiceAmount as TransAmt, "
        str = str & DataUtils.GetPrintClientFieldName(server) & " as ClientName "
        ' Dates are written in invariant culture as 'yyyy-MM-dd HH:mm:ss' literals, so the text
        ' does not change with regional settings; BETWEEN includes both ends.
        str = str & "FROM Client c Join Invoice i on c.ClientID = i.ClientID Join Matter m on i.MatterID = m.MatterID Where i.InvoiceTypeID = " & 1 & " And i.InvoiceDate BETWEEN '" & FromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & ToDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "

        If MatterID <> System.Guid.Empty Then
            str = str & "And m.MatterID = '" & MatterID.ToString & "' "
        End If

        If AttorneyID <> System.Guid.Empty Then
            str = str & "And m.AttorneyID = '" & AttorneyID.ToString & "' "
        End If

        ' Both SELECTs list the same columns in the same order, and the combined result takes its
        ' column names from the first SELECT; UNION ALL keeps duplicate rows.
        str = str & " UNION ALL "

        str = str & "SELECT 2 as GrpID, 'Transactions' as GrpDesc, c.ClientID, m.MatterID, m.MatterName, m.MatterFileNo, tt.Description as TransType, t.TransDate as TransDate, b.BankName, t.RefNo as RefNum, t.Amount as TransAmt, "
        str = str & DataUtils.GetPrintClientFieldName(server) & " as ClientName "
        str = str & "FROM Client c JOIN Matter m on c.ClientID = m.ClientID Join Transactions t on m.MatterID = t.MatterID Join TransactionType tt on t.TransactionTypeID = tt.TransactionTypeID Join Bank b on t.BankID = b.BankID "

        ' Both branches open the WHERE clause, so the attorney filter below can always begin with
        ' And.
        If MatterID <> System.Guid.Empty Then
            str = str & "Where m.MatterID = '" & MatterID.ToString & "' And t.TransDate BETWEEN '" & FromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & ToDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "
        Else
            str = str & "Where t.TransDate BETWEEN '" & FromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & ToDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "
        End If

        If AttorneyID <> System.Guid.Empty Then
            str = str & "And m.AttorneyID = '" & AttorneyID.ToString & "' "
        End If

        ' Sorting by GrpID puts a matter's invoices (1) before its transactions (2); within each
        ' group, rows run by date, and rows on the same date run from the highest amount down.
        str = str & " Order By ClientName, m.MatterName, GrpID, TransDate, TransAmt DESC"

        MatterTransDT_ = DataUtils.ExecuteQuery(server, str)

    End Sub


End Class
