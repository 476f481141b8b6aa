''' <summary>
''' Lists clients with their summed unpaid invoice balance and unbilled time and expense total. Rows
''' are grouped per client and ordered by name, and the query is then passed to Init and Fill on the
''' base view.
''' </summary>
Public Class ClientView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String, ByVal filter As ActiveFilterOptions)
        MyBase.New(server, ViewName)
        Dim flag As Integer = 0
        ' Active keeps flag at 0 and InActive sets it to 1; for All the flag goes unused because
        ' no InactiveFlag test is added.
        If filter = ActiveFilterOptions.Active Then flag = 0
        If filter = ActiveFilterOptions.InActive Then flag = 1
        Dim query As String
        ' CASE turns a null sum into 0 for both amount columns.
        query = "Select c.ClientID, c.ClientName, CASE WHEN Sum(i.InvoiceAmount-i.PaidAmount) IS NULL THEN 0 ELSE Sum(i.InvoiceAmount-i.PaidAmount) END as UnPaidAmount, " & _
                        "CASE WHEN Sum(tc.Total) IS NULL THEN 0 ELSE Sum(tc.Total) END as UnBilledAmount " & _
                "From Client c LEFT JOIN Invoice i on c.ClientID = i.ClientID LEFT JOIN TimeExpenseCard tc on c.ClientID = tc.ClientID Where tc.BillingStatusID = 1" & "And tc.CardStatusID = 1" & " And i.InvoiceTypeID = 1" & " "
        If filter <> ActiveFilterOptions.All Then
            query = query & "And c.InactiveFlag = " & flag & " "
        End If
        query = query & "Group By c.ClientID, ClientName "
        query = query & "Order By ClientName"
        MyBase.Init(query)
        MyBase.Fill()
        table = MyBase.DataTable
    End Sub
End Class
