' Loads receipt transactions for a deposit slip into this data set, building one SQL query per
' constructor, storing it with Init, running it with Fill and keeping the first filled table. The
' first constructor lists only the receipts already on the slip. The second merges, through a
' UNION, the slip's receipts with receipts on the given bank that are on no slip yet, and marks
' each row with a Linked bit so a caller can tell them apart. The client name column comes from
' DataUtils.GetUIClientFieldName(server).
Option Explicit On 

Imports System.Data
Imports ElbeZa.Data.ETB.Helper

Public Class DepositSlipTransactions

    Inherits DataView

    Private table As DataTable

    Sub New(ByVal server As IDataServer, ByVal DepositSlipID As Guid)
        MyBase.New(server, "DepositSlipTransactions")
        ' Only receipts whose DepositSlipID matches the slip GUID are kept. The LEFT JOINs keep
        ' transactions with no matter or client, leaving MatterName and ClientName null. Rows are
        ' ordered by TransDate.
        Dim sql As String = "Select t.TransDate, t.RefNo, t.Amount, t.Payee as Payor, m.MatterName, " & _
                            "" & DataUtils.GetUIClientFieldName(server) & " as ClientName, " & _
                            "t.TransactionsID " & _
                            "From Transactions t " & _
                            "LEFT JOIN Matter m on t.MatterID = m.MatterID " & _
                            "LEFT JOIN Client c on m.ClientID = c.ClientID " & _
                            "Where t.TransactionTypeID = " & MyEnums.Transactions.Type.Receipt & " " & _
                            "AND t.DepositSlipID = '" & DepositSlipID.ToString() & "' " & _
                            "Order By t.TransDate "
        ' Init only stores the SQL, so Fill must come after it: Fill runs the stored query and
        ' points DataTable at Tables(0).
        Me.Init(sql)
        Me.Fill()
        table = Me.DataTable
    End Sub


    Sub New(ByVal server As IDataServer, ByVal BankID As Guid, ByVal DepositSlipID As Guid)
        MyBase.New(server, "DepositSlipTransactions")
        ' Both UNION branches must select the same columns in the same order. Linked is 1 for
        ' receipts already on the slip and 0 for candidates: receipts with no slip, a StatusID at
        ' or below Committed, no LinkedTransID and this BankID. UNION drops duplicate rows, and
        ' the ORDER BY sorts the combined result.
        Dim sql As String = "Select Convert(bit,1) as Linked, t.TransDate, " & _
                            "t.Amount, t.Payee as Payor, t.TransactionsID, " & _
                            "" & DataUtils.GetUIClientFieldName(server) & " as ClientName, m.MatterName " & _
                            "From Transactions t " & _
                            "LEFT JOIN Matter m on t.MatterID = m.MatterID " & _
                            "LEFT JOIN Client c on m.ClientID = c.ClientID " & _
                            "Where t.TransactionTypeID = " & MyEnums.Transactions.Type.Receipt & " " & _
                            "AND t.DepositSlipID = '" & DepositSlipID.ToString() & "' " & _
                            "union " & _
                            "Select Convert(bit,0) as Linked, t.TransDate, " & _
                            "t.Amount, t.Payee as Payor, t.TransactionsID, " & _
                            "" & DataUtils.GetUIClientFieldName(server) & " as ClientName, m.MatterName " & _
                            "From Transactions t " & _
                            "LEFT JOIN Matter m on t.MatterID = m.MatterID " & _
                            "LEFT JOIN Client c on m.ClientID = c.ClientID " & _
                            "Where t.TransactionTypeID = " & MyEnums.Transactions.Type.Receipt & " " & _
                            "AND t.DepositSlipID is NULL " & _
                            "AND t.StatusID <= " & MyEnums.Status.Committed & " " & _
                            "AND t.LinkedTransID is NULL " & _
                            "AND t.BankID = '" & BankID.ToString() & "' " & _
                            "Order By t.TransDate "
        Me.Init(sql)
        Me.Fill()
        table = Me.DataTable
    End Sub
End Class
