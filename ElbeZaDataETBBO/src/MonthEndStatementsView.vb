
''' <summary>
''' Loads one bank's month-end statements with the newest StatementDate first, shown through Init
''' and Fill. ClosedFlag 0 is shown as Open and any other value as Reconciled.
''' </summary>
Public Class MonthEndStatementsView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As IDataServer, ByVal BankID As Guid)
        MyBase.New(server, "MonthEndStatementsView")

        Dim query As String

        query = "Select MonthEndStatementID, StatementDate, EndingBal, BankID, CASE WHEN ClosedFlag = " & _
                "0 THEN 'Open' ELSE 'Reconciled' END AS Status From MonthEndStatement Where BankID = '" & _
                BankID.ToString & "' Order By  StatementDate Desc "
        MyBase.Init(query)
        MyBase.Fill()
        table = MyBase.DataTable

    End Sub
End Class
