' Loads every transaction of one matter in one bank into a DataSet table named Transactions, which
' the DataTable property returns.
Imports System.Data.SqlServerCe
Imports ElbeZa.Data.ETB.Helper


Public Class MatterTransactionsView

    Private MatterTransactionsDS_ As DataSet = Nothing
    Private iData_ As IDataServer

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return Me.MatterTransactionsDS_.Tables("Transactions")
        End Get
    End Property

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal MatterID As Guid, ByVal BankID As Guid)
        iData_ = server
        MatterTransactionsDS_ = New DataSet

        Dim str As String = ""
        Dim dt As DataTable

        str = "Select t.MatterID, t.TransDate, t.TransactionsID, " _
        & " t.TransactionTypeID, t.Amount, t.ClearDate, " _
        & "case when t.TransactionTypeID = " & 3 & " and (t.RefNo is null or len(ltrim(t.RefNo)) = 0) then 'To print' else t.RefNo end as RefNo, t.BankID, t.Payee, t.MultiLinkTransID, " _
        & "CASE WHEN (t.LinkedTransID IS NULL OR len(ltrim(t.LinkedTransID)) = 0) THEN tt.Description ELSE 'Void ' + tt.Description END as TransType, " _
        & "s.Description as Status " _
        & "From Transactions t JOIN TransactionType tt on t.TransactionTypeID = tt.TransactionTypeID JOIN Status s on t.StatusID = s.StatusID " _
        & "Where t.MatterID = '" & MatterID.ToString & "' " _
        & "AND t.BankID ='" & BankID.ToString & "' "

        ' Copy yields a table that belongs to no DataSet, so it can be added to
        ' MatterTransactionsDS_ below.
        dt = DataUtils.ExecuteQuery( _
            server, _
            str _
            ).Copy

        ' This name must match the lookup in the DataTable property, or that property returns
        ' Nothing.
        dt.TableName = "Transactions"
        MatterTransactionsDS_.Tables.Add(dt)

    End Sub

End Class
