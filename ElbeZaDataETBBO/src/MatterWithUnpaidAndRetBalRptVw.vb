' Lists matters that have an unpaid invoice balance together with a positive operating or escrow
' balance. Every matter is loaded, then five grouped queries each give one per-matter figure and
' are added to MatterDS_. Relations on MatterID link each figure to its matter, and expression
' columns on the Matter table combine them into balances. Finally, rows failing the test are
' deleted from the Matter table that DataTable returns.
Imports System.Data

Imports ElbeZa.Data.ETB.Helper
Imports ElbeZa.Common

Public Class MatterWithUnpaidAndRetBalRptVw

	Private MatterDS_ As DataSet = Nothing
	Private iData_ As IDataServer

	Public ReadOnly Property DataTable() As DataTable
		Get
			Return MatterDS_.Tables("Matter")
		End Get
	End Property

	Public Sub New(ByVal server As IDataServer)
		iData_ = server
		MatterDS_ = New DataSet


		Dim query As String
		Dim MatterDT As DataTable

		Dim UnpaidDt As DataTable
		Dim UnBilledDt As DataTable
		Dim InvPaidDt As DataTable
		Dim EscBankDt As DataTable
		Dim OpBankDt As DataTable


		' No InactiveFlag filter is applied, so every MatterID the unfiltered child queries return
		' has a parent row for the relations below.
		query = "Select m.DateOpened, m.MatterName, m.MatterID, m.MatterFileNo, m.SubAccountNo, m.TrustBankID, c.ClientID, "
		query &= DataUtils.GetPrintClientFieldName(server) & " as ClientName "
		query &= "from Matter m Join Client c on m.ClientID = c.ClientID "
		query &= "Order By ClientName, m.DateOpened"
		MatterDT = DataUtils.ExecuteQuery(server, query).Copy
		MatterDT.TableName = "Matter"
		MatterDS_.Tables.Add(MatterDT)

		'Get unpaid amount
		query = "Select i.matterID, SUM(i.InvoiceAmount) as InvAmt, SUM(i.InvoiceAmount - i.PaidAmount) as UnPaidAmount From Matter m " & _
				"Join Invoice i on m.matterID = i.matterID And i.InvoiceTypeID = " & 1 & " "
		' UnPaidAmount sums InvoiceAmount minus PaidAmount over InvoiceTypeID 1 invoices. For
		' example, invoices of 500 with 200 paid and 300 fully paid give 300.
		query &= "GROUP BY i.matterID"
		UnpaidDt = DataUtils.ExecuteQuery(server, query).Copy
		UnpaidDt.TableName = "UnpaidDt"
		MatterDS_.Tables.Add(UnpaidDt)

		'Get Unbilled Amount
		query = "Select tc.matterID, SUM(Total) as UnBilledAmount From Matter m " & _
				"Join TimeExpenseCard tc on m.matterID = tc.matterID AND tc.BillingStatusID =" & 1 & " AND tc.CardStatusID =" & 1 & " "
		' Sums Total over TimeExpenseCard rows with BillingStatusID 1 and CardStatusID 1. This
		' figure is shown but does not take part in the filter at the end.
		query &= "GROUP BY tc.matterID"
		UnBilledDt = DataUtils.ExecuteQuery(server, query).Copy
		UnBilledDt.TableName = "UnbilledDt"
		MatterDS_.Tables.Add(UnBilledDt)

		'Get Operating Bank Balance
		query = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as TransAmt " & _
				"FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID JOIN Bank b on t.BankID = b.BankID "
		query &= "Where "
		' The operating figure counts only transactions on banks with TrustAcctFlag 0.
		query &= "b.TrustAcctFlag = 0 "
		query &= " GROUP BY m.MatterID"
		OpBankDt = DataUtils.ExecuteQuery(server, query).Copy
		OpBankDt.TableName = "OpBank"
		MatterDS_.Tables.Add(OpBankDt)

		'Get Invoice Paid Amount
		query = "Select m.MatterID, CASE WHEN SUM(p.Amt) IS NULL THEN 0 ELSE SUM(p.Amt) END as PaidAmt " & _
				"FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID JOIN Bank b on t.BankID = b.BankID " & _
				"JOIN Payment_Invoice p on t.TransactionsID = p.TransactionsID JOIN Invoice i on p.InvoiceID = i.InvoiceID "
		query &= "Where "
		' These are payments applied to invoices through Payment_Invoice from operating-bank
		' transactions, and they are subtracted in MatterOPBal.
		query &= "b.TrustAcctFlag = 0 GROUP BY m.MatterID"
		InvPaidDt = DataUtils.ExecuteQuery(server, query).Copy
		InvPaidDt.TableName = "InvPaid"
		MatterDS_.Tables.Add(InvPaidDt)

		'Get Escrow bank Balance
		query = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as BalAmt " & _
				"FROM Matter m  JOIN Transactions t on m.MatterID = t.MatterID " & _
				"AND t.BankID = m.TrustBankID JOIN Bank b on t.BankID = b.BankID "
		' The escrow figure counts only transactions posted to the matter's own TrustBankID, and
		' only when that bank has TrustAcctFlag 1.
		query &= "Where "
		query &= "b.TrustAcctFlag = 1 GROUP BY m.MatterID"
		EscBankDt = DataUtils.ExecuteQuery(server, query).Copy
		EscBankDt.TableName = "EscBank"
		MatterDS_.Tables.Add(EscBankDt)

		'Relation
		MatterDS_.Relations.Add(New DataRelation("UnpaidAmt", MatterDT.Columns("MatterID"), UnpaidDt.Columns("MatterID")))
		' Each child table holds at most one row per matter, because every child query groups by
		' MatterID.
		MatterDS_.Relations.Add(New DataRelation("UnbilledAmt", MatterDT.Columns("MatterID"), UnBilledDt.Columns("MatterID")))
		MatterDS_.Relations.Add(New DataRelation("OpBankBal", MatterDT.Columns("MatterID"), OpBankDt.Columns("MatterID")))
		MatterDS_.Relations.Add(New DataRelation("EscBankBal", MatterDT.Columns("MatterID"), EscBankDt.Columns("MatterID")))
		MatterDS_.Relations.Add(New DataRelation("InvPaidAmt", MatterDT.Columns("MatterID"), InvPaidDt.Columns("MatterID")))

		MatterDT.Columns.Add("UnPaidAmount", Type.GetType("System.Double"), "ISNULL(Sum(Child(UnpaidAmt).UnPaidAmount),0)")
		MatterDT.Columns.Add("UnBilledAmount", Type.GetType("System.Double"), "ISNULL(Sum(Child(UnbilledAmt).UnBilledAmount),0)")
		' For example, operating transactions totalling 1000 with 400 applied to invoices give a
		' MatterOPBal of 600. ISNULL makes a matter with neither figure come out as 0.
		MatterDT.Columns.Add("MatterOPBal", Type.GetType("System.Double"), "ISNULL(Sum(Child(OpBankBal).TransAmt),0) - ISNULL(Sum(Child(InvPaidAmt).PaidAmt),0)")
		MatterDT.Columns.Add("MatterEscBal", Type.GetType("System.Double"), "ISNULL(Sum(Child(EscBankBal).BalAmt),0)")
		' This column must be added after MatterOPBal and MatterEscBal, because its expression
		' refers to them.
		MatterDT.Columns.Add("MatterBal", Type.GetType("System.Double"), "MatterOPBal + MatterEscBal")

		' A matter is kept when UnPaidAmount > 0 and either balance > 0. Unpaid 250 with OP 0 and
		' escrow 100 is kept, while unpaid 0 is deleted whatever the balances. ISNULL guarantees
		' no operand is null for the non-short-circuit And/Or.
		For Each row As DataRow In MatterDT.Rows
			If CType(row("UnPaidAmount") > 0 And (row("MatterOPBal") > 0 Or row("MatterEscBal") > 0), Boolean) Then
			Else
				row.Delete()
			End If
		Next

	End Sub
End Class
