' Builds a weekly report of billed hours and minutes for each active timekeeper, split by weekday
' from Sunday to Saturday. The constructor runs Init, which first loads the week's time cards into
' TC_DT_, filtered by the chosen include type, and then loads one zeroed row per active timekeeper
' into TK_DT_. Each time card is matched to its timekeeper's row, and its time is added to that
' row's weekday columns through CalculateHrsMins, which carries surplus minutes into hours. The
' DataTable property returns the finished TK_DT_.
Imports System.Data
Imports System.Data.SqlClient
Imports ElbeZa.ETB.Common
Imports ElbeZa.EncryptDecrypt.EncryptDecrypt
Imports ElbeZa.Data.Helpers

Public Class TimekeeperWeeklyRptVw
  Inherits Object

#Region " Attributes and its Constants "

  Private TC_DT_ As DataTable = Nothing
  ''' <summary>
  ''' Holds one row per active timekeeper, ordered by name, and collects the weekday totals that the
  ''' DataTable property returns.
  ''' </summary>
  Private TK_DT_ As DataTable = Nothing
  Private iData_ As IDataServer

  ''' <summary>
  ''' These column names match the aliases in Init's two queries: the day pairs belong to TK_DT_,
  ''' and the Billed pair belongs to TC_DT_.
  ''' </summary>
  Private Const c_SunHrs As String = "SunHrs"
  Private Const c_SunMins As String = "SunMins"
  Private Const c_MonHrs As String = "MonHrs"
  Private Const c_MonMins As String = "MonMins"
  Private Const c_TueHrs As String = "TueHrs"
  Private Const c_TueMins As String = "TueMins"
  Private Const c_WedHrs As String = "WedHrs"
  Private Const c_WedMins As String = "WedMins"
  Private Const c_ThuHrs As String = "ThuHrs"
  Private Const c_ThuMins As String = "ThuMins"
  Private Const c_FriHrs As String = "FriHrs"
  Private Const c_FriMins As String = "FriMins"
  Private Const c_SatHrs As String = "SatHrs"
  Private Const c_SatMins As String = "SatMins"
  Private Const c_BilledHrs As String = "BilledHrs"
  Private Const c_BilledMins As String = "BilledMins"

#End Region

#Region " Propreties "

  Public ReadOnly Property DataTable() As DataTable
    Get
      Return TK_DT_
    End Get
  End Property

#End Region

#Region " Class Implementation "

  ''' <summary>
  ''' weeklyRange may be any date inside the wanted week, because Init widens it to the
  ''' Sunday-to-Sunday week that contains it.
  ''' </summary>
  Public Sub New(ByVal server As IDataServer, ByVal weeklyRange As Date, _
                 ByVal TKIncludeHrs As DataUtils.TimeKeeperWeeklyIncludeType)
    Init(server, weeklyRange, TKIncludeHrs)
  End Sub


  Private Sub Init(ByVal server As IDataServer, ByVal spdate As Date, _
                ByVal TKIncludeHrsType As DataUtils.TimeKeeperWeeklyIncludeType)

    ' DayOfWeek counts Sunday as 0, so a Wednesday (3) goes back 3 days to Sunday and forward 4
    ' days to the next Sunday, which gives a half-open range.
    Dim SundayDate As Date = spdate.Date.AddDays(-1 * spdate.DayOfWeek)
    Dim NextSundayDate As Date = spdate.Date.AddDays(7 - 1 * spdate.DayOfWeek)

    Dim SQLString1 As String
    Dim SQLString2 As String = ""

    Dim tmpTCDTRows() As DataRow
    Dim tmpTKDTRow As DataRow

    Dim TimeExpenseDate As Date

    SQLString1 = "SELECT tk.TimeKeeperName as TimeKeeper, tc.TimeExpenseCardID, tc.TimeKeeperID, " _
      & "tc.TimeExpenseDate, tc.BilledHrs, tc.BilledMins from TimeKeeper tk "


    ' Dates use the invariant culture so the SQL literal does not depend on regional settings, and
    ' the left join keeps cards that have no bill invoice.
    SQLString1 += "JOIN TimeExpenseCard tc on tk.TimeKeeperID = tc.TimeKeeperID AND tc.CardTypeID = " & ECardType.TimeCard & _
        "AND tc.TimeExpenseDate >= '" & SundayDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & _
        "' AND tc.TimeExpenseDate < '" & NextSundayDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & _
        "' Left JOIN Invoice i on tc.InvoiceID = i.InvoiceID And i.InvoiceTypeID = " & EInvoiceType.BillInvoice

    ' Picks the WHERE clause for the include type; any other value leaves SQLString2 empty, so
    ' every time card in the week is kept.
    Select Case TKIncludeHrsType
      Case DataUtils.TimeKeeperWeeklyIncludeType.OnlyBillable
        SQLString2 = "Where tc.BillingStatusID =" & EBillingStatus.Billable & _
                              " AND tc.CardStatusID =" & ECardStatus.UnBilled & " "
      Case DataUtils.TimeKeeperWeeklyIncludeType.OnlyBilled
        SQLString2 = "Where tc.InvoiceID IS NOT NULL "
      Case DataUtils.TimeKeeperWeeklyIncludeType.OnlyHold
        SQLString2 = "Where tc.CardStatusID =" & ECardStatus.Hold & " "
      Case DataUtils.TimeKeeperWeeklyIncludeType.OnlyNoCharge
        SQLString2 = "Where tc.BillingStatusID =" & EBillingStatus.NoCharge & " "
      Case DataUtils.TimeKeeperWeeklyIncludeType.OnlyUnBillable
        SQLString2 = "Where tc.BillingStatusID =" & EBillingStatus.UnBillable & " "
      Case DataUtils.TimeKeeperWeeklyIncludeType.OnlyPaid
        ' A card with no joined invoice gives NULL here, so only cards on invoices with a zero
        ' balance pass this test.
        SQLString2 = "Where i.InvoiceAmount - i.PaidAmount = 0"
    End Select

    TC_DT_ = DataUtils.ExecuteQuery(server, SQLString1 & SQLString2)


    ' Every day column starts at 0 so CalculateHrsMins can add to it, and inactive timekeepers get
    ' no row, so their cards are dropped below.
    Dim SQLString = "SELECT tk.TimeKeeperID, tk.TimeKeeperName as TimeKeeper, 0 as SunHrs, 0 as SunMins, 0 as MonHrs, " & _
   "0 as MonMins, 0 as TueHrs, 0 as TueMins, " & _
   "0 as WedHrs, 0 as WedMins, 0 as ThuHrs, 0 as ThuMins, " & _
   "0 as FriHrs, 0 as FriMins, 0 as SatHrs, 0 as SatMins " & _
   "from TimeKeeper tk where tk.InactiveFlag = 0 Order By Tk.TimeKeeperName"

    TK_DT_ = DataUtils.ExecuteQuery(server, SQLString)

    For Each curTK_ As DataRow In TC_DT_.Rows
      tmpTCDTRows = TK_DT_.Select("TimeKeeperID = '" & curTK_("TimeKeeperID").ToString & "'")
      If tmpTCDTRows Is Nothing Then
      ElseIf tmpTCDTRows.GetLength(0) <> 0 Then
        tmpTKDTRow = tmpTCDTRows(0)
        If tmpTKDTRow Is Nothing Then Continue For
        TimeExpenseDate = curTK_("TimeExpenseDate")
        ' The card's weekday picks which hour/minute pair receives its time, and because the row
        ' cells are passed ByRef, Visual Basic writes the new totals back into them.
        Select Case TimeExpenseDate.DayOfWeek
          Case DayOfWeek.Sunday
            CalculateHrsMins(tmpTKDTRow.Item(c_SunHrs), tmpTKDTRow.Item(c_SunMins), _
              curTK_.Item(c_BilledHrs), curTK_.Item(c_BilledMins))
          Case DayOfWeek.Monday
            CalculateHrsMins(tmpTKDTRow.Item(c_MonHrs), tmpTKDTRow.Item(c_MonMins), _
                  curTK_.Item(c_BilledHrs), curTK_.Item(c_BilledMins))
          Case DayOfWeek.Tuesday
            CalculateHrsMins(tmpTKDTRow.Item(c_TueHrs), tmpTKDTRow.Item(c_TueMins), _
                  curTK_.Item(c_BilledHrs), curTK_.Item(c_BilledMins))
          Case DayOfWeek.Wednesday
            CalculateHrsMins(tmpTKDTRow.Item(c_WedHrs), tmpTKDTRow.Item(c_WedMins), _
                  curTK_.Item(c_BilledHrs), curTK_.Item(c_BilledMins))
          Case DayOfWeek.Thursday
            CalculateHrsMins(tmpTKDTRow.Item(c_ThuHrs), tmpTKDTRow.Item(c_ThuMins), _
                  curTK_.Item(c_BilledHrs), curTK_.Item(c_BilledMins))
          Case DayOfWeek.Friday
            CalculateHrsMins(tmpTKDTRow.Item(c_FriHrs), tmpTKDTRow.Item(c_FriMins), _
                 curTK_.Item(c_BilledHrs), curTK_.Item(c_BilledMins))
          Case DayOfWeek.Saturday
            CalculateHrsMins(tmpTKDTRow.Item(c_SatHrs), tmpTKDTRow.Item(c_SatMins), _
                 curTK_.Item(c_BilledHrs), curTK_.Item(c_BilledMins))
        End Select

        End If
    Next
  End Sub



  ''' <summary>
  ''' Adds billed time to a day total and normalizes the minutes: for example, 2h 50m plus 1h 25m
  ''' gives 3h 75m, WholeHrs is 1, and the result is 4h 15m.
  ''' </summary>
  Private Sub CalculateHrsMins(ByRef DayHrs As Integer, ByRef DayMins As Integer, _
                               ByVal BilledHrs As Integer, ByVal BilledMins As Integer)

    DayHrs += BilledHrs
    DayMins += BilledMins
    If DayMins >= 60 Then
      Dim WholeHrs As Integer = CInt(Fix(DayMins / 60))
      DayMins -= WholeHrs * 60
      DayHrs += WholeHrs
    End If
  End Sub

#End Region

End Class
