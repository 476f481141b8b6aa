' Loads a detail list of time cards dated within a range, for all timekeepers or for one, joined
' with matter, client, timekeeper and bill invoice data. Init builds a single query string, runs
' it once and keeps the result, which the DataTable property exposes.
Imports System.Data
Imports System.Data.SqlClient
Imports ElbeZa.ETB.Common
Imports ElbeZa.EncryptDecrypt.EncryptDecrypt
Imports ElbeZa.Data.Helpers

Imports EasyETB


Public Class TimekeeperRptVw
  Inherits Object

#Region " Attributes "

  Private TC_DT_ As DataTable = Nothing
  Private iData_ As IDataServer

#End Region

#Region " Propreties "

  Public ReadOnly Property DataTable() As DataTable
    Get
      Return TC_DT_
    End Get
  End Property

#End Region

#Region " Class Implementation "

  Public Sub New(ByVal server As IDataServer, ByVal FromDate As Date, _
                 ByVal ToDate As Date)
    ' Passing Guid.Empty tells Init not to filter by timekeeper.
    Init(server, FromDate, ToDate, Guid.Empty)
  End Sub

  Public Sub New(ByVal server As IDataServer, ByVal FromDate As Date, _
                       ByVal ToDate As Date, ByVal TimekeeperID As Guid)
    Init(server, FromDate, ToDate, TimekeeperID)
  End Sub


  Private Sub Init(ByVal server As IDataServer, ByVal FromDate As Date, _
                  ByVal ToDate As Date, ByVal TimekeeperID As Guid)
    Dim SQLString As String = ""
    SQLString = "SELECT m.MatterName as Matter, tc.TimeExpenseDate as ItemDate, " & _
        "tc.TaskExpDesc as ItemDesc, tc.MatterID, tc.Rate_Price as ItemRate, tc.BilledHrs as ItemHours, " & _
        "tc.BilledMins as ItemMins, tc.Total as Amount, CASE WHEN tc.BillingStatusID = " & EBillingStatus.Billable & _
        " THEN 'Y' ELSE 'N' END as Billable, tc.CardStatusID as StatusID, tc.BillingStatusID, "

    SQLString += DataUtils.GetPrintClientFieldName(server) & " as Client, "

    ' Status is tested in order: Unbilled, then Hold, then Paid for a zero invoice balance; any
    ' other card, including one with no joined invoice, ends up as Billed.
    SQLString += "CASE WHEN tc.CardStatusID =" & ECardStatus.UnBilled & _
        " THEN 'Unbilled' WHEN tc.CardStatusID =" & ECardStatus.Hold & _
        " THEN 'Hold' WHEN i.InvoiceAmount - i.PaidAmount = 0 THEN 'Paid' ELSE 'Billed' END as Status, " & _
        "tk.TimeKeeperName as TimeKeeper, tk.TimeKeeperID, "

    ' InvoiceFullyPaidFlag repeats the Paid test as 1 or 0, and a missing invoice gives 0. Both
    ' date bounds are cut to midnight and BETWEEN includes both ends, so a card stamped exactly at
    ' ToDate midnight is listed.
    SQLString += "CASE WHEN i.InvoiceAmount - i.PaidAmount = 0 THEN 1 ELSE 0 END as InvoiceFullyPaidFlag" & _
     " FROM TimeExpenseCard tc" & _
                " JOIN TimeKeeper tk on tc.TimeKeeperID = tk.TimeKeeperID" & _
                " JOIN Matter m on tc.MatterID = m.MatterID" & _
                " JOIN Client c on m.ClientID = c.ClientID" & _
                " Left JOIN Invoice i on tc.InvoiceID = i.InvoiceID And i.InvoiceTypeID = " & EInvoiceType.BillInvoice & _
                "WHERE tc.TimeExpenseDate BETWEEN '" & FromDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & _
                "' AND '" & ToDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & _
                "' AND tc.CardTypeID = " & ECardType.TimeCard
    ' Only a non-empty ID narrows the rows to that one timekeeper.
    If TimekeeperID <> Guid.Empty Then
      SQLString += " AND tc.TimekeeperID ='" & TimekeeperID.ToString & "' "
    End If
    ' Sorting by timekeeper first groups each person's cards, which are then ordered by date,
    ' client and matter.
    SQLString += " Order By tk.TimeKeeperName, tc.TimeExpenseDate, Client, m.MatterName "
    TC_DT_ = DataUtils.ExecuteQuery(server, SQLString)
  End Sub

#End Region

End Class
