' Lists a bank's deposit slips with summed transaction amounts, using the inherited Init and Fill
' and keeping the first table.
Option Explicit On 

Imports System.Data
Imports ElbeZa.Data.ETB.Helper

Public Class DepositSlipsView

    Inherits DataView

    Private table As DataTable

    Sub New(ByVal server As IDataServer, ByVal BankID As Guid)
        MyBase.New(server, "DepositSlipsView")
        ' The query groups by TransDate and StatusID too, so one slip can yield several rows, one
        ' per date and status pair. The INNER JOIN drops slips that have no transactions.
        Dim sql As String = "Select ds.BankID, ds.DepositSlipID, ds.RefNo, " & _
                            "t.StatusID, " & _
                            "t.TransDate as DSDate, " & _
                            "Sum(t.Amount) as Amount " & _
                            "From DepositSlip ds " & _
                            "INNER JOIN Transactions t on ds.DepositSlipID = t.DepositSlipID " & _
                            "Where ds.BankID = '" & BankID.ToString() & "' " & _
                            "Group By ds.BankID, ds.DepositSlipID, ds.RefNo, t.TransDate, t.StatusID " & _
                            "Having min(t.StatusID) <= " & MyEnums.Status.Committed
        Me.Init(sql)
        Me.Fill()
        table = Me.DataTable
    End Sub

End Class
