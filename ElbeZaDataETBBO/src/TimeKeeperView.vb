
''' <summary>
''' Lists timekeepers with the total of their open time and expense cards, grouped per timekeeper,
''' optionally filtered by InactiveFlag and ordered by name. The query is then run through Init and
''' Fill.
''' </summary>
Public Class TimeKeeperView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As IDataServer, ByVal ViewName As String, ByVal filter As ActiveFilterOptions)
        MyBase.New(server, ViewName)

        Dim flag As Object = 0
        If filter = ActiveFilterOptions.Active Then flag = 0
        If filter = ActiveFilterOptions.InActive Then flag = 1
        Dim query As String

        ' The card conditions sit in the LEFT JOIN's ON clause, so a timekeeper with no matching
        ' cards still appears, and CASE turns that timekeeper's null sum into 0.
        query = "Select t.TimeKeeperID,t.TimeKeeperName, CASE WHEN SUM(tc.Total) IS NULL THEN 0 ELSE SUM(tc.Total) END as UnBilledAmount " & _
                        "From TimeKeeper t Left Join TimeExpenseCard tc on tc.TimeKeeperID = t.TimeKeeperID AND  tc.BillingStatusID =1 AND tc.CardStatusID =1 "

        If filter <> ActiveFilterOptions.All Then
            Dim IFlag As Integer = 0
            If filter = ActiveFilterOptions.InActive Then
                IFlag = 1
            End If
            query = query & "Where t.InactiveFlag = " & IFlag
        End If

        query = query & " GROUP BY t.TimeKeeperID, t.TimeKeeperName"
        query = query & " Order By t.TimeKeeperName"

        MyBase.Init(query)
        MyBase.Fill()
        table = MyBase.DataTable
    End Sub
End Class
