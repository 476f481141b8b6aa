' Produces one row per active matter, optionally narrowed to a single matter or attorney, with
' client, matter and billing method name plus two totals over a date range: invoiced amount and
' transaction amount. Three queries load the matters and the two per-matter sums into MatterDS_.
' Relations on MatterID link the tables, and expression columns on the Matter table pull each sum
' back, so the DataSet combines the figures rather than a SQL join. DataTable returns that Matter
' table.
Imports System.Data
Imports System.Globalization

Imports ElbeZa.Data.ETB.Helper
Imports ElbeZa.Common

Public Class MatterTransConsolidated

	Private MatterDS_ As DataSet = Nothing
	Private iData_ As IDataServer

	Public ReadOnly Property DataTable() As DataTable
		Get
			Return MatterDS_.Tables("Matter")
		End Get
	End Property

	Public Sub New(ByVal server As IDataServer, ByVal FromDate As DateTime, ByVal ToDate As DateTime, ByVal MatterID As Guid, ByVal AttorneyID As Guid)
		Init(server, FromDate, ToDate, MatterID, AttorneyID)
	End Sub

	Private Sub Init(ByVal server As IDataServer, ByVal fromDate As DateTime, ByVal toDate As DateTime, _
						ByVal MatterID As Guid, ByVal AttorneyID As Guid)
		iData_ = server
		MatterDS_ = New DataSet

		Dim query As String
		Dim MatterDT As DataTable
		Dim BilledDT As DataTable
		Dim RecdDT As DataTable


		query = "Select c.ClientID, m.MatterID, m.MatterName, m.MatterFileNo, b.BillingMethodName as MatterType, " & DataUtils.GetPrintClientFieldName(server) & " as ClientName from Matter m " & _
				"Join Client c on m.ClientID = c.ClientID JOIN BillingMethod b on b.BillingMethodID = m.BillingMethodID " & _
				"Where m.InactiveFlag = 0 "

		If MatterID <> Guid.Empty Then query &= "And m.MatterID = '" & MatterID.ToString() & "' "
		If AttorneyID <> Guid.Empty Then query &= "And m.AttorneyID = '" & AttorneyID.ToString() & "' "
		query &= "Order By ClientName, m.MatterName"
		' Copy gives a table that belongs to no DataSet, so it can be renamed and added to
		' MatterDS_.
		MatterDT = DataUtils.ExecuteQuery(server, query).Copy
		MatterDT.TableName = "Matter"
		MatterDS_.Tables.Add(MatterDT)

		' Only invoices with InvoiceTypeID 1 dated within fromDate..toDate (inclusive) are summed.
		' The dates are written in invariant yyyy-MM-dd HH:mm:ss form, so the text does not depend
		' on the machine culture. Because of the inner join, matters without such invoices get no
		' row.
		query = "Select i.matterID, CASE WHEN SUM(i.InvoiceAmount) IS NULL THEN 0 ELSE SUM(i.InvoiceAmount) END as TotalInvAmt From Matter m " & _
				"Join Invoice i on m.matterID = i.matterID And i.InvoiceTypeID = " & 1 & " And i.InvoiceDate BETWEEN '" & fromDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' AND '" & toDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' "
		query &= "Where m.InactiveFlag = 0 "
		' These are the same filters as the parent query, so every MatterID returned has a Matter
		' row, which the relation's foreign-key constraint needs when it is added.
		If MatterID <> Guid.Empty Then query &= "And m.MatterID = '" & MatterID.ToString() & "' "
		If AttorneyID <> Guid.Empty Then query &= "And m.AttorneyID = '" & AttorneyID.ToString() & "' "
		query &= "GROUP BY i.matterID"
		BilledDT = DataUtils.ExecuteQuery(server, query).Copy
		BilledDT.TableName = "TotalBilled"
		MatterDS_.Tables.Add(BilledDT)

		' Sums transaction amounts dated within the same inclusive range, one row per matter that
		' has any.
		query = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as TotalTransAmt FROM Matter m " & _
				" JOIN Transactions t on m.MatterID = t.MatterID And t.TransDate BETWEEN '" & fromDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' AND '" & toDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' "
		query &= "WHERE m.InactiveFlag = 0 "

		If MatterID <> Guid.Empty Then query &= "And m.MatterID = '" & MatterID.ToString() & "' "
		If AttorneyID <> Guid.Empty Then query &= "And m.AttorneyID = '" & AttorneyID.ToString() & "' "
		query &= "GROUP BY m.MatterID"
		RecdDT = DataUtils.ExecuteQuery(server, query).Copy
		RecdDT.TableName = "TotalRecd"
		MatterDS_.Tables.Add(RecdDT)


		' Each relation also requires MatterID to be unique in the Matter table.
		MatterDS_.Relations.Add(New DataRelation("BilledAmt", MatterDT.Columns("MatterID"), BilledDT.Columns("MatterID")))
		MatterDS_.Relations.Add(New DataRelation("RecdAmount", MatterDT.Columns("MatterID"), RecdDT.Columns("MatterID")))

		' A matter with no child row has a null Sum, which ISNULL turns into 0, so a matter with
		' no invoices in range shows TotalInvAmount 0. These columns must be added after the
		' relations they name.
		MatterDT.Columns.Add("TotalInvAmount", Type.GetType("System.Double"), "ISNULL(Sum(Child(BilledAmt).TotalInvAmt),0)")
		MatterDT.Columns.Add("TotalTransAmount", Type.GetType("System.Double"), "ISNULL(Sum(Child(RecdAmount).TotalTransAmt),0)")
	End Sub
End Class 'MatterTransConsolidated
