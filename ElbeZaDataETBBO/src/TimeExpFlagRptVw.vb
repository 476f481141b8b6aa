' Builds a report table of time and expense cards dated within a range, optionally narrowed to one
' timekeeper and one flag type. The constructor hands every argument to Init. Init assembles a
' single SQL statement piece by piece, runs it through DataUtils.ExecuteQuery and stores the
' result for the DataTable property. Rows are ordered by date, client, matter and timekeeper.
Imports ElbeZa.Data.ETB.Helper

Public Class TimeExpFlagRptVw
    Private TC_DT_ As DataTable = Nothing
    Private iData_ As IDataServer

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return TC_DT_
        End Get
    End Property

    Public Sub New(ByVal server As IDataServer, _
    ByVal FromDate As Date, ByVal ToDate As Date, _
    ByVal TimeKeeperID As Guid, ByVal FlagID As Integer)
        Init(server, FromDate, ToDate, TimeKeeperID, FlagID)
    End Sub

    Private Sub Init(ByVal server As IDataServer, _
    ByVal FromDate As Date, ByVal ToDate As Date, _
    ByVal TimeKeeperID As Guid, ByVal FlagID As Integer)
        Dim query As String = ""

        query = "SELECT m.MatterName as Matter, tc.TimeExpenseDate as ItemDate, " & _
                "tc.TaskExpDesc as ItemDesc, tc.MatterID, " & _
                "tc.Rate_Price as ItemRate, tc.BilledHrs as ItemHours, " & _
                "tc.BilledMins as ItemMins, tc.Qty, tc.Total as Amount, " & _
                "CASE WHEN tc.BillingStatusID = " & CType(TimeExpenseCard.BillingStatus.Billable, Integer) & _
                            " THEN 'Y' ELSE 'N' END as Billable, tc.CardStatusID as StatusID, tc.BillingStatusID, " & _
                "tk.Initials as TimeKeeperInitials, "

        ' The Client column expression comes from DataUtils.GetPrintClientFieldName for this
        ' server.
        query = query & DataUtils.GetPrintClientFieldName(server) & " as Client, "

        ' Status checks the card state first, so Unbilled and Hold apply whatever the invoice.
        ' Otherwise a card is Paid when its statement invoice has nothing left to pay, and Billed
        ' in every other case. That includes cards with no matched invoice, whose null amounts
        ' fail the test.
        query = query & "CASE WHEN tc.CardStatusID =" & CType(TimeExpenseCard.CardStatus.UnBilled, Integer) & _
                            " THEN 'Unbilled' WHEN tc.CardStatusID =" & CType(TimeExpenseCard.CardStatus.Hold, Integer) & _
                            " THEN 'Hold' WHEN i.InvoiceAmount - i.PaidAmount = 0 THEN 'Paid' ELSE 'Billed' END as Status, " & _
                "tk.TimeKeeperName as TimeKeeper, tk.TimeKeeperID, "

        ' HoursQty shows time cards as two-digit hours and minutes, so 2 hours 5 minutes becomes
        ' 02:05 and 12 hours 30 minutes becomes 12:30. Cards of any other type show their Qty.
        query = query & _
                "CASE WHEN tc.CardTypeID = " & _
                CType(TimeExpenseCard.CardType.Time, Integer) & _
                "THEN CASE WHEN len(tc.BilledHrs) = 1 THEN '0' + convert(nvarchar(1),tc.BilledHrs) ELSE convert(nvarchar(2),tc.BilledHrs) " & _
                "END + ':' +CASE WHEN len(tc.BilledMins) = 1 THEN '0' + convert(nvarchar(1),tc.BilledMins) " & _
                "ELSE convert(nvarchar(2),tc.BilledMins) END ELSE convert(nvarchar(10),Qty) END as HoursQty, "

        ' The left join keeps cards that have no statement invoice, and those cards get
        ' InvoiceFullyPaidFlag 0.
        query = query & "CASE WHEN i.InvoiceAmount - i.PaidAmount = 0 THEN 1 ELSE 0 END as InvoiceFullyPaidFlag " & _
                "FROM TimeExpenseCard tc JOIN TimeKeeper tk on tc.TimeKeeperID = tk.TimeKeeperID " & _
                "JOIN Matter m on tc.MatterID = m.MatterID JOIN Client c on m.ClientID = c.ClientID " & _
                "Left JOIN Invoice i on tc.InvoiceID = i.InvoiceID And i.InvoiceTypeID = " & CType(Invoice.InvoiceType.Statement, Integer) & _
                "WHERE tc.TimeExpenseDate BETWEEN '" & _
                FromDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & ToDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "

        ' Guid.Empty means every timekeeper is included.
        If TimeKeeperID <> System.Guid.Empty Then
            query = query & " AND tc.TimekeeperID ='" & _
                    TimeKeeperID.ToString & "' "
        End If
        ' A FlagID of -1 or below applies no flag condition, while 0 and above keep only cards
        ' with that FlagTypeID.
        If FlagID > -1 Then
            query = query & " AND tc.FlagTypeID =" & _
                    FlagID
        End If

        query &= " Order By tc.TimeExpenseDate, Client, m.MatterName, tk.TimeKeeperName "

        TC_DT_ = DataUtils.ExecuteQuery(server, query)
    End Sub

End Class
