' Runs one query listing statement-type invoices dated between two days, ordered by invoice date,
' client and matter. Each row carries client, matter, amount, tax, due date and an Open or Paid
' status. The constructor passes its arguments straight to Init, and the result table is returned
' unchanged by DataTable.
Imports ElbeZa.Data.ETB.Helper

Public Class SalesTaxRptVw
    Private SalesTaxDT_ As DataTable = Nothing
    Private iData_ As IDataServer

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return SalesTaxDT_
        End Get
    End Property

    Public Sub New(ByVal server As IDataServer, ByVal FromDate As Date, ByVal ToDate As Date)
        Init(server, FromDate, ToDate)
    End Sub

    Private Sub Init(ByVal server As IDataServer, ByVal FromDate As Date, ByVal ToDate As Date)
        Dim query As String = ""

        ' BETWEEN is inclusive, and both dates are truncated to midnight. Status is Open while
        ' InvoiceAmount exceeds PaidAmount, as with 100 and 40 paid, and Paid otherwise, including
        ' overpaid invoices.
        query = "SELECT c.ClientName as Client, m.MatterName as Matter, i.InvoiceNum as InvNum, " & _
                "i.InvoiceDate as InvDate, i.InvoiceAmount as InvAmount, i.TotalTaxAmount as TaxAmount, " & _
                "i.DueDate, CASE WHEN (i.InvoiceAmount - i.PaidAmount) > 0 THEN 'Open' ELSE 'Paid' END as Status " & _
                "FROM Invoice i JOIN Client c on i.ClientID = c.ClientID " & _
                "JOIN Matter m on i.MatterID = m.MatterID WHERE i.InvoiceDate BETWEEN '" & _
                FromDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & _
                ToDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & _
                "' And i.InvoiceTypeID = " & CType(Invoice.InvoiceType.Statement, Integer)

        query &= " Order By i.InvoiceDate, Client, m.MatterName "

        SalesTaxDT_ = DataUtils.ExecuteQuery(server, query)
    End Sub

End Class
