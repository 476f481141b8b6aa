' Builds a report table of expense cards dated within a range, for every timekeeper or just one,
' ordered by timekeeper name, then date, client and matter. Both constructors funnel into Init,
' with the shorter one passing Guid.Empty. Init runs a single query, and the DataTable property
' returns its result.
Imports ElbeZa.Data.ETB.Helper

Public Class TimekeeperExpenseRptVw
    Private TC_DT_ As DataTable = Nothing
    Private iData_ As IDataServer

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return TC_DT_
        End Get
    End Property

    Public Sub New(ByVal server As IDataServer, ByVal FromDate As Date, ByVal ToDate As Date)
        ' Guid.Empty makes Init skip the timekeeper condition, so every timekeeper's expenses
        ' appear.
        Init(server, FromDate, ToDate, System.Guid.Empty)
    End Sub

    Public Sub New(ByVal server As IDataServer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal TimekeeperID As Guid)
        Init(server, FromDate, ToDate, TimekeeperID)
    End Sub

    Private Sub Init(ByVal server As IDataServer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal TimekeeperID As Guid)
        Dim query As String = ""

        query = "SELECT m.MatterName as Matter, tc.TimeExpenseDate as ItemDate, tc.TaskExpDesc as ItemDesc, " & _
                "tc.MatterID, tc.Rate_Price as ItemRate, tc.BilledHrs as ItemHours, tc.BilledMins as ItemMins, tc.Qty, " & _
                "tc.Total as Amount, CASE WHEN tc.BillingStatusID = " & CType(TimeExpenseCard.BillingStatus.Billable, Integer) & _
                " THEN 'Y' ELSE 'N' END as Billable, tc.CardStatusID as StatusID, " & _
                "tc.BillingStatusID, "

        query = query & DataUtils.GetPrintClientFieldName(server) & " as Client, "

        ' Unbilled and Hold come straight from the card state. Otherwise a card is Paid only when
        ' a statement invoice is matched with nothing left to pay, and Billed in all other cases.
        query = query & "CASE WHEN tc.CardStatusID =" & CType(TimeExpenseCard.CardStatus.UnBilled, Integer) & _
                      " THEN 'Unbilled' WHEN tc.CardStatusID =" & CType(TimeExpenseCard.CardStatus.Hold, Integer) & _
                      " THEN 'Hold' WHEN i.InvoiceAmount - i.PaidAmount = 0 THEN 'Paid' ELSE 'Billed' END as Status, " & _
                "tk.TimeKeeperName as TimeKeeper, tk.TimeKeeperID, "

        ' Only cards whose CardTypeID is the Expense type are kept. Cards without a statement
        ' invoice stay in the result through the left join, with InvoiceFullyPaidFlag 0.
        query = query & "CASE WHEN i.InvoiceAmount - i.PaidAmount = 0 THEN 1 ELSE 0 END as InvoiceFullyPaidFlag " & _
                "FROM TimeExpenseCard tc JOIN TimeKeeper tk on tc.TimeKeeperID = tk.TimeKeeperID " & _
                "JOIN Matter m on tc.MatterID = m.MatterID JOIN Client c on m.ClientID = c.ClientID " & _
                "Left JOIN Invoice i on tc.InvoiceID = i.InvoiceID And i.InvoiceTypeID = " & CType(Invoice.InvoiceType.Statement, Integer) & _
                "WHERE tc.TimeExpenseDate BETWEEN '" & _
                FromDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & ToDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & _
                "' AND tc.CardTypeID = " & CType(TimeExpenseCard.CardType.Expense, Integer)

        If TimekeeperID <> System.Guid.Empty Then
            query = query & " AND tc.TimekeeperID ='" & _
                    TimekeeperID.ToString & "' "
        End If
        ' Sorting by timekeeper name first keeps each person's expenses together in the report.
        query &= " Order By tk.TimeKeeperName, tc.TimeExpenseDate, Client, m.MatterName "

        TC_DT_ = DataUtils.ExecuteQuery(server, query)
    End Sub

End Class
