' Builds an in-memory report of active matters and the trust-account balance of each as of a
' cutoff date. Each constructor runs two queries: one lists active matters with client and
' attorney names, the other sums each matter's transactions in its own trust bank up to that date.
' Both results go into one DataSet, linked on MatterID, and a computed column on the matter table
' pulls in the sum. The DataTable property returns that matter table.
Imports System
Imports System.Data
Imports ElbeZa.Data.ETB

Public Class TrustClientBalRptVw


#Region "Class Level Variables"

	''' <summary>
	''' Owns both tables and the relation, which the computed MatterEscBal column depends on.
	''' </summary>
	Private MatterDS_ As DataSet = Nothing
	Private iData_ As IDataServer
	Private MatterDT_ As DataTable = Nothing

#End Region

#Region "Constructors"


	' -----------------------------------------------------
	' Signal: constructor
	' Param: server - database server implemented interface 
	'   IDataServer
	' Returns: n/a
	' Summary:
	' Initializes Object
	' -----------------------------------------------------
	Public Sub New(ByVal server As IDataServer, ByVal SortBy As DataUtils.TrustClientBalSortBy, ByVal TillDate As DateTime)

		Dim SQLString As String
		Dim EscBankDT As DataTable
		Dim MatterDT As DataTable


		iData_ = server
		MatterDS_ = New DataSet()

		' Lists matters for every client, sorted by client name and then date opened; CInt(False)
		' is 0, so only rows with InactiveFlag 0 are kept.
		SQLString = "Select m.DateOpened, m.MatterName ,m.MatterID, m.MatterFileNo, m.SubAccountNo, m.TrustBankID, c.ClientID, a.AttorneyName, " & _
				DataUtils.GetPrintClientFieldName(server) & " as ClientName " & _
					"from Matter m Join Client c on m.ClientID = c.ClientID Join Attorney a on a.AttorneyID = m.AttorneyID " & _
					"Where m.InactiveFlag = " & CInt(False) & " " & _
					"ORDER BY ClientName, m.DateOpened"

		' Copy gives a table that belongs to no DataSet, so it can be renamed and added to
		' MatterDS_.
		MatterDT = DataUtils.ExecuteQuery(server, SQLString).Copy()
		' The DataTable property looks the table up by this name.
		MatterDT.TableName = "Matter"

		MatterDS_.Tables.Add(MatterDT)


		' get the amount of money in escrow bank accounts
		SQLString = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as BalAmt FROM Matter m " & _
					" JOIN Transactions t on m.MatterID = t.MatterID AND t.BankID = m.TrustBankID " & _
				"JOIN Bank b on t.BankID = b.BankID " & _
				"WHERE m.InactiveFlag = " & CInt(False)


		' TillDate.Date drops the time, so a TillDate of 3:45 PM becomes 00:00:00 that day. The
		' invariant culture keeps the date text the same on every locale.
		SQLString = SQLString & " AND b.TrustAcctFlag = 1 " & _
				"And t.TransDate <= '" & TillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' " & _
				" GROUP BY m.MatterID"

		' The inner joins and the grouping give at most one row per matter; a matter with no trust
		' transactions gets no row.
		EscBankDT = DataUtils.ExecuteQuery(server, SQLString).Copy()
		EscBankDT.TableName = "EscBank"

		MatterDS_.Tables.Add(EscBankDT)

		' The relation adds a unique constraint on Matter.MatterID and a foreign key on EscBank.
		' Both queries share the same filters, so every EscBank MatterID has a parent row.
		MatterDS_.Relations.Add(New DataRelation("EscBankBal", MatterDT.Columns("MatterID"), EscBankDT.Columns("MatterID")))
		' Sums the child BalAmt values. A matter with no child row gives 0 through ISNULL, and one
		' child of 150 gives 150.
		MatterDT.Columns.Add("MatterEscBal", Type.GetType("System.Double"), "ISNULL(Sum(Child(EscBankBal).BalAmt),0)")


	End Sub


	' -----------------------------------------------------
	' Signal: constructor
	' Param: server - database server implemented interface 
	'   IDataServer
	' Returns: n/a
	' Summary:
	' Initializes Object
	' -----------------------------------------------------
	Public Sub New(ByVal server As IDataServer, ByVal ClientID As Guid, ByVal SortBy As DataUtils.TrustClientBalSortBy, ByVal TillDate As DateTime)

		Dim SQLString As String
		Dim EscBankDT As DataTable
		Dim MatterDT As DataTable

		iData_ = server
		MatterDS_ = New DataSet()

		' Same as the all-clients query, limited to one client whose Guid text is quoted into the
		' SQL, and ordered by date opened only.
		SQLString = "Select m.DateOpened, m.MatterName, m.MatterID, m.MatterFileNo, m.SubAccountNo, m.TrustBankID, c.ClientID, a.AttorneyName, " & _
			DataUtils.GetPrintClientFieldName(server) & " as ClientName " & _
				"from Matter m Join Client c on m.ClientID = c.ClientID Join Attorney a on a.AttorneyID = m.AttorneyID " & _
				"Where m.ClientID ='" & ClientID.ToString() & "' " & _
				"And m.InactiveFlag = " & CInt(False) & _
				" Order By m.DateOpened"

		MatterDT = DataUtils.ExecuteQuery(server, SQLString).Copy()
		MatterDT.TableName = "Matter"

		MatterDS_.Tables.Add(MatterDT)


		' get the amount of money in escrow bank accounts
		SQLString = "Select m.MatterID, CASE WHEN SUM(t.Amount) IS NULL THEN 0 ELSE SUM(t.Amount) END as BalAmt FROM Matter m " & _
					" JOIN Transactions t on m.MatterID = t.MatterID AND t.BankID = m.TrustBankID " & _
						"JOIN Bank b on t.BankID = b.BankID " & _
						"Where m.ClientID ='" & ClientID.ToString() & "' " & _
						"AND m.InactiveFlag = " & CInt(False)

		' Uses the same start-of-day cutoff as the other constructor.
		SQLString = SQLString & " AND b.TrustAcctFlag = 1 " & _
				"And t.TransDate <= '" & TillDate.Date.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' " & _
				" GROUP BY m.MatterID"

		EscBankDT = DataUtils.ExecuteQuery(server, SQLString).Copy()
		EscBankDT.TableName = "EscBank"

		MatterDS_.Tables.Add(EscBankDT)

		MatterDS_.Relations.Add(New DataRelation("EscBankBal", MatterDT.Columns("MatterID"), EscBankDT.Columns("MatterID")))
		MatterDT.Columns.Add("MatterEscBal", Type.GetType("System.Double"), "ISNULL(Sum(Child(EscBankBal).BalAmt),0)")

	End Sub

#End Region


#Region "Public Methods"

	''' <summary>
	''' Rows come in query order and include the computed MatterEscBal column.
	''' </summary>
	Public ReadOnly Property DataTable() As DataTable
		Get
			Return MatterDS_.Tables("Matter")
		End Get
	End Property

#End Region


End Class
