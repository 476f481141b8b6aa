
''' <summary>
''' Builds a client-transactions report as one SQL statement and runs it through
''' DataUtils.ExecuteQuery. Invoices form group 1 and bank transactions form group 2; the two are
''' joined by UNION ALL over a date range and sorted together. Both constructors pass their
''' arguments to Init, which stores the result for the DataTable property. Passing Guid.Empty as the
''' client includes every client.
''' </summary>
Public Class ClientTransactionsRptVw
    ''' <summary>
    ''' Stays Nothing until Init has run; both constructors run it.
    ''' </summary>
    Private ClientTransDT_ As DataTable = Nothing

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return ClientTransDT_
        End Get
    End Property

    Private iData_ As IDataServer

#Region "Constructors"


    ''' <summary>
    ''' Leaves out the client argument by passing Guid.Empty, which Init treats as no client
    ''' restriction.
    ''' </summary>
    Public Sub New(ByVal server As IDataServer, ByVal FromDate As DateTime, ByVal ToDate As DateTime)
        Me.Init(server, FromDate, ToDate, Guid.Empty)
    End Sub

    Public Sub New(ByVal server As IDataServer, ByVal FromDate As DateTime, ByVal ToDate As DateTime, ByVal ClientID As Guid)
        Init(server, FromDate, ToDate, ClientID)
    End Sub

#End Region

    Private Sub Init(ByVal server As IDataServer, ByVal FromDate As DateTime, ByVal ToDate As DateTime, ByVal ClientID As Guid)
        Dim Query As String = ""

        ' The dates are embedded in the fixed form yyyy-MM-dd HH:mm:ss, whatever the culture.
        Query = "SELECT 1 as GrpID, 'Invoice' as GrpDesc, c.ClientID, m.MatterID, " & DataUtils.GetPrintClientFieldName(server) & " as ClientName, m.MatterName as MatterName, m.MatterFileNo, " & _
                "'Invoice' as TransType, i.InvoiceDate as TransDate, ' ' as BankName, i.InvoiceNum as RefNum, i.InvoiceAmount as TransAmt " & _
                "FROM Client c Join Invoice i on c.ClientID = i.ClientID " & _
                "Join Matter m on i.MatterID = m.MatterID " & _
                "Where i.InvoiceTypeID = 1 And i.InvoiceDate BETWEEN '" & _
                 FromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & ToDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "

        ' The invoice branch already has a Where clause, so the client test is appended with And;
        ' only invoices with InvoiceTypeID 1 are included.
        If ClientID <> Guid.Empty Then
            Query = Query & _
                "And c.ClientID = '" & ClientID.ToString & "' "
        End If

        Query = Query & _
                " UNION ALL "

        ' UNION ALL needs both branches to give the same twelve columns in the same order, which
        ' is why the invoice branch supplies a blank BankName.
        Query = Query & _
                    "SELECT 2 as GrpID, 'Transactions' as GrpDesc, c.ClientID, m.MatterID, " & DataUtils.GetPrintClientFieldName(server) & " as ClientName, m.MatterName, m.MatterFileNo, " & _
                    "tt.Description as TransType, t.TransDate as TransDate, b.BankName, t.RefNo as RefNum, t.Amount as TransAmt " & _
                    "FROM Client c JOIN Matter m on c.ClientID = m.ClientID " & _
                    "Join Transactions t on m.MatterID = t.MatterID " & _
                    "Join TransactionType tt on t.TransactionTypeID = tt.TransactionTypeID " & _
                    "Join Bank b on t.BankID = b.BankID "

        ' This branch has no Where yet, so the clause is opened here, with or without the client
        ' test; BETWEEN includes both end dates.
        If ClientID <> Guid.Empty Then
            Query = Query & _
                        "Where c.ClientID = '" & _
                         ClientID.ToString & "' And t.TransDate BETWEEN '" & _
                         FromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & _
                         ToDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "
        Else
            Query = Query & _
                        "Where t.TransDate BETWEEN '" & _
                         FromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & _
                         ToDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "
        End If

        ' Sorting applies to the combined rows. For the same client, date and matter, GrpID puts
        ' an invoice (1) before a transaction (2), and larger amounts come first after that.
        Query = Query & _
                    " Order By ClientName, TransDate, m.MatterName, GrpID, TransAmt DESC "

        ClientTransDT_ = DataUtils.ExecuteQuery(server, Query)
    End Sub
End Class
