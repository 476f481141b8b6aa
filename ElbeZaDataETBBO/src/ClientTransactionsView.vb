' Loads bank transactions, with their matter name, type text and status text, into a table named
' Transactions. One constructor limits rows to a single client and bank. The other takes every
' transaction whose matter has a client. Both show 'To print' for disbursements with no reference
' number, and both expose the result through the DataTable property.
Option Strict On
Option Explicit On 

Imports System.Data
Public Class ClientTransactionsView

    Private ClientTransactionsDS_ As DataSet = Nothing
    Private iData_ As IDataServer

    ''' <summary>
    ''' Returns the table that either constructor adds under the name Transactions.
    ''' </summary>
    Public ReadOnly Property DataTable() As DataTable
        Get
            Return ClientTransactionsDS_.Tables("Transactions")
        End Get
    End Property

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ClientID As Guid, ByVal BankID As Guid)
        iData_ = server
        ClientTransactionsDS_ = New DataSet

        Dim query As String


        ' RefNo shows 'To print' for a disbursement whose RefNo is null or blank; every other row
        ' keeps its RefNo. TransType gets a 'Void ' prefix when LinkedTransID is set, so a type
        ' description X becomes 'Void X'.
        query = "Select t.TransDate, t.TransactionsID, " & _
                " t.TransactionTypeID, t.Amount, t.ClearDate, " & _
                "case when t.TransactionTypeID = " & CType(ElbeZa.ETB.Common.TransactionType.Disbursement, String) & " and " & _
                "(t.RefNo is null or len(ltrim(t.RefNo)) = 0) " & _
                "then 'To print' else t.RefNo end as RefNo, " & _
                "t.MultiLinkTransID, t.BankID, t.Payee, m.ClientID, m.MatterName, " & _
                "CASE WHEN (t.LinkedTransID IS NULL OR len(ltrim(t.LinkedTransID)) = 0) THEN tt.Description ELSE 'Void ' + tt.Description END as TransType, " & _
                "s.Description as Status " & _
                "From Transactions t JOIN Matter m on t.MatterID = m.MatterID " & _
                "JOIN TransactionType tt on t.TransactionTypeID = tt.TransactionTypeID " & _
                "JOIN Status s on t.StatusID = s.StatusID " & _
                "Where m.ClientID = '" & ClientID.ToString & "' AND t.BankID ='" & BankID.ToString() & "' "

        ' Copy detaches the query result so it can be added to this DataSet.
        Dim traDT As DataTable = _
           DataUtils.ExecuteQuery(server, query).Copy()
        traDT.TableName = "Transactions"

        ClientTransactionsDS_.Tables.Add(traDT)

    End Sub

    ''' <summary>
    ''' Unlike the filtered constructor, this one adds no 'Void ' prefix. It also takes transactions
    ''' in every bank, for every matter that has a ClientID.
    ''' </summary>
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)

        iData_ = server
        ClientTransactionsDS_ = New DataSet

        Dim query As String

        query = "Select t.TransDate, t.TransactionsID, " & _
               " t.TransactionTypeID, t.Amount, t.ClearDate, " & _
               "case when t.TransactionTypeID = " & CType(ElbeZa.ETB.Common.TransactionType.Disbursement, String) & " and " & _
               "(t.RefNo is null or len(ltrim(t.RefNo)) = 0) " & _
               "then 'To print' else t.RefNo end as RefNo, " & _
               "t.MultiLinkTransID, t.BankID, t.Payee, m.ClientID, m.MatterName, " & _
               "tt.Description as TransType, " & _
               "s.Description as Status " & _
               "From Transactions t JOIN Matter m on t.MatterID = m.MatterID " & _
               "JOIN TransactionType tt on t.TransactionTypeID = tt.TransactionTypeID " & _
               "JOIN Status s on t.StatusID = s.StatusID " & _
               "Where m.ClientID IS NOT NULL "

        Dim traDT As DataTable = _
           DataUtils.ExecuteQuery(server, query).Copy()
        traDT.TableName = "Transactions"

        ClientTransactionsDS_.Tables.Add(traDT)

    End Sub

End Class
