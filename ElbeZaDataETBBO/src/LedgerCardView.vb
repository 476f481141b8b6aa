' Builds ledger card rows for matters, each with its client, business phone, bank account,
' attorney and the summed transactions on the matter's trust bank. The four constructors share the
' same select and differ only in filtering: by active flag, by one matter ID, by bank and flag, or
' by bank, attorney and flag. Each one appends optional WHERE conditions, then a GROUP BY over
' every non-aggregated column, then calls Init and Fill and keeps the first table.
Option Explicit On 

Imports System.Data
Imports ElbeZa.Data.ETB.Helper

Public Class LedgerCardView
    Inherits DataView

    Private table As DataTable

    Sub New(ByVal server As IDataServer, ByVal filter As ActiveFilterOptions)
        ' Fill takes Tables(0) rather than looking a table up by name, so the "Table" name does
        ' not affect what DataTable returns.
        MyBase.New(server, "Table")

        ' Transactions are left joined on both matter and trust bank, so amounts held in other
        ' banks are left out, and a matter with no transactions gets a null sum that the CASE
        ' turns into 0. The phone type test sits in the ON clause, so clients without a business
        ' phone still appear with a null Phone. A client with two business phones yields two rows,
        ' because Phone is grouped. The inner joins drop matters that have no client or bank row.
        Dim sql As String = "select " & _
                      DataUtils.GetUIClientFieldName(server) & " as ClientUIName, c.ContactName, c.ClientCode, " & _
                      "pn.Phone, " & _
                      "b.AccountName, b.SeparateSubAccountFlag, b.InterestAllowedFlag, " & _
                      "lc.MatterID as LedgerCardID, lc.MatterName as Matter, lc.MatterFileNo, " & _
                      "lc.InactiveFlag,lc.SubAccountNo, lc.TrustBankID as BankID, " & _
                      "a.AttorneyName, " & _
                      "case when sum(t.amount) is null then 0 else sum(t.amount) end as Amount from Matter lc " & _
                      "join Client c on lc.ClientID = c.ClientID join Bank b on lc.TrustBankID = b.BankID " & _
                      "left join Transactions t on lc.MatterID = t.MatterID AND lc.TrustBankID = t.BankID " & _
                      "left join Attorney a on lc.AttorneyID = a.AttorneyID " & _
                      "left join PhoneNumber pn on c.ClientID = pn.ClientID AND pn.PhoneTypeID = " & MyEnums.PhoneType.Business & " "

        ' Any filter other than Active or InActive adds no WHERE, so every matter is returned.
        If filter = ActiveFilterOptions.Active Then
            sql &= " WHERE lc.InactiveFlag = 0 "
        ElseIf filter = ActiveFilterOptions.InActive Then
            sql &= " WHERE lc.InactiveFlag = 1 "
        End If

        ' The GROUP BY repeats the client field expression and every non-aggregated select column,
        ' so a column added to the select must also be added here.
        sql &= "group by " & DataUtils.GetUIClientFieldName(server) & ", c.ClientCode, c.ContactName, pn.Phone, b.AccountName, b.SeparateSubAccountFlag, b.InterestAllowedFlag, lc.MatterID, lc.MatterName, lc.MatterFileNo, lc.InactiveFlag, lc.SubAccountNo, lc.TrustBankID, a.AttorneyName "

        Me.Init(sql)
        Me.Fill()

        table = Me.DataTable
    End Sub

    ''' <summary>
    ''' Restricts the result to one matter. It still gives one row per business phone of the client,
    ''' or a single row when there is none.
    ''' </summary>
    Sub New(ByVal server As IDataServer, ByVal LedgerID As Guid)
        MyBase.New(server, "Table")

        Dim sql As String = "select " & _
                      DataUtils.GetUIClientFieldName(server) & " as ClientUIName, " & _
                      "c.ContactName, c.ClientCode, " & _
                      "pn.Phone, " & _
                      "b.AccountName, b.SeparateSubAccountFlag, b.InterestAllowedFlag, " & _
                      "lc.MatterID as LedgerCardID, lc.MatterName as Matter, lc.MatterFileNo, " & _
                      "lc.InactiveFlag,lc.SubAccountNo, lc.TrustBankID as BankID, " & _
                      "a.AttorneyName, " & _
                      "case when sum(t.amount) is null then 0 else sum(t.amount) end as Amount " & _
                      "from Matter lc " & _
                      "join Client c on lc.ClientID = c.ClientID " & _
                      "join Bank b on lc.TrustBankID = b.BankID " & _
                      "left join Transactions t on lc.MatterID = t.MatterID AND lc.TrustBankID = t.BankID " & _
                      "left join Attorney a on lc.AttorneyID = a.AttorneyID " & _
                      "left join PhoneNumber pn on c.ClientID = pn.ClientID AND pn.PhoneTypeID = " & MyEnums.PhoneType.Business & " " & _
                      "Where lc.MatterID = '" & LedgerID.ToString() & "' "

        sql &= "group by " & DataUtils.GetUIClientFieldName(server) & ", c.ContactName, c.ClientCode, pn.Phone, b.AccountName, b.SeparateSubAccountFlag, b.InterestAllowedFlag, lc.MatterID, lc.MatterName, lc.MatterFileNo, lc.InactiveFlag, lc.SubAccountNo, lc.TrustBankID, a.AttorneyName "

        Me.Init(sql)
        Me.Fill()

        table = Me.DataTable
    End Sub

    Sub New(ByVal server As IDataServer, ByVal BankID As Guid, ByVal filter As ActiveFilterOptions)
        MyBase.New(server, "Table")

        Dim sql As String = "select " & _
                      DataUtils.GetUIClientFieldName(server) & " as ClientUIName, c.ContactName, c.ClientCode, " & _
                      "pn.Phone, " & _
                      "b.AccountName, b.SeparateSubAccountFlag, b.InterestAllowedFlag,  " & _
                      "lc.MatterID as LedgerCardID, lc.MatterName as Matter, lc.MatterFileNo, " & _
                      "lc.InactiveFlag,lc.SubAccountNo, lc.TrustBankID as BankID, " & _
                      "a.AttorneyName, " & _
                      "case when sum(t.amount) is null then 0 else sum(t.amount) end as Amount from Matter lc " & _
                      "join Client c on lc.ClientID = c.ClientID join Bank b on lc.TrustBankID = b.BankID " & _
                      "left join Transactions t on lc.MatterID = t.MatterID AND lc.TrustBankID = t.BankID " & _
                      "left join Attorney a on lc.AttorneyID = a.AttorneyID " & _
                      "left join PhoneNumber pn on c.ClientID = pn.ClientID AND pn.PhoneTypeID = " & MyEnums.PhoneType.Business & " "

        ' An empty BankID gives an always-true condition, because the inner join already ensures a
        ' bank row. This keeps a WHERE in place so the active-flag conditions below can always
        ' begin with And.
        If BankID = System.Guid.Empty Then
            sql &= "Where b.BankID = b.BankID "
        Else
            sql &= "Where b.BankID = '" & BankID.ToString() & "' "
        End If

        If filter = ActiveFilterOptions.Active Then
            sql &= " And lc.InactiveFlag = 0 "
        ElseIf filter = ActiveFilterOptions.InActive Then
            sql &= " And lc.InactiveFlag = 1 "
        End If

        sql &= "group by " & DataUtils.GetUIClientFieldName(server) & ", c.ClientCode, c.ContactName, pn.Phone, b.AccountName, b.SeparateSubAccountFlag, b.InterestAllowedFlag, lc.MatterID, lc.MatterName, lc.MatterFileNo, lc.InactiveFlag, lc.SubAccountNo, lc.TrustBankID, a.AttorneyName "

        Me.Init(sql)
        Me.Fill()

        table = Me.DataTable
    End Sub

    Sub New(ByVal server As IDataServer, ByVal BankID As Guid, ByVal AttorneyID As Guid, ByVal filter As ActiveFilterOptions)
        MyBase.New(server, "Table")

        Dim sql As String = "select " & _
                      DataUtils.GetUIClientFieldName(server) & " as ClientUIName, c.ContactName, c.ClientCode, " & _
                      " pn.Phone, " & _
                      "b.AccountName, b.SeparateSubAccountFlag, b.InterestAllowedFlag,  " & _
                      "lc.MatterID as LedgerCardID, lc.MatterName as Matter, lc.MatterFileNo, " & _
                      "lc.InactiveFlag,lc.SubAccountNo, lc.TrustBankID as BankID, " & _
                      "a.AttorneyName, " & _
                      "case when sum(t.amount) is null then 0 else sum(t.amount) end as Amount from Matter lc " & _
                      "join Client c on lc.ClientID = c.ClientID join Bank b on lc.TrustBankID = b.BankID " & _
                      "left join Transactions t on lc.MatterID = t.MatterID AND lc.TrustBankID = t.BankID " & _
                      "left join Attorney a on lc.AttorneyID = a.AttorneyID " & _
                      "left join PhoneNumber pn on c.ClientID = pn.ClientID AND pn.PhoneTypeID = " & MyEnums.PhoneType.Business & " "

        If BankID = System.Guid.Empty Then
            sql &= "Where b.BankID = b.BankID "
        Else
            sql &= "Where b.BankID = '" & BankID.ToString() & "' "
        End If

        ' An empty AttorneyID adds no condition. A non-empty one also removes matters with no
        ' attorney, because the left-joined a.AttorneyID is null for them.
        If AttorneyID <> System.Guid.Empty Then
            sql &= "And a.AttorneyID = '" & AttorneyID.ToString() & "' "
        End If

        ' As in the other constructors, any other filter value leaves the active flag unfiltered.
        If filter = ActiveFilterOptions.Active Then
            sql &= " And lc.InactiveFlag = 0 "
        ElseIf filter = ActiveFilterOptions.InActive Then
            sql &= " And lc.InactiveFlag = 1 "
        End If
        sql &= "group by " & DataUtils.GetUIClientFieldName(server) & ", c.ClientCode, c.ContactName, pn.Phone, b.AccountName, b.SeparateSubAccountFlag, b.InterestAllowedFlag, lc.MatterID, lc.MatterName, lc.MatterFileNo, lc.InactiveFlag, lc.SubAccountNo, lc.TrustBankID, a.AttorneyName "

        Me.Init(sql)
        Me.Fill()

        table = Me.DataTable
    End Sub

End Class
