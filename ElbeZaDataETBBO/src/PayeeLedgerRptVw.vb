' Loads a payee ledger: transactions dated between FromDate and ToDate, each with its type
' description, bank name, reference number and amount. The results can optionally be limited to
' one bank and one payee. Init builds and runs a single query and stores the result, which
' DataTable returns.
Imports System.Data

Imports ElbeZa.Data.ETB.Helper
Imports ElbeZa.Common
Public Class PayeeLedgerRptVw
#Region " Class Member Declarations "
	Private PayeeLedgerDT_ As DataTable = Nothing
	Private iData_ As IDataServer
#End Region

#Region " Class Property Declarations "
	Public ReadOnly Property DataTable() As DataTable
		Get
			Return PayeeLedgerDT_
		End Get
	End Property

#End Region

#Region " Class Constructor "
	Public Sub New(ByVal server As IDataServer, ByVal BankID As Guid, ByVal PayeeName As String, ByVal FromDate As DateTime, ByVal ToDate As DateTime)

		Init(server, BankID, PayeeName, FromDate, ToDate)
	End Sub
#End Region

#Region "Init"
	Private Sub Init(ByVal server As IDataServer, ByVal BankID As Guid, ByVal PayeeName As String, ByVal FromDate As DateTime, ByVal ToDate As DateTime)
		Dim query As String = ""

		query = "Select t.Payee as PayeeName, tt.Description as TransType, t.TransDate as TransDate, b.BankName, t.RefNo as RefNum, t.Amount as TransAmt FROM Transactions t Join TransactionType tt on t.TransactionTypeID = tt.TransactionTypeID Join Bank b on t.BankID = b.BankID "
		' A Guid.Empty BankID leaves out the bank condition, so transactions of all banks are
		' listed.
		If BankID <> Guid.Empty Then
			' BETWEEN is inclusive and the time part is kept, so a ToDate at 00:00:00 leaves out
			' transactions later on that day.
			query &= "Where t.BankID = '" & BankID.ToString & "'And t.TransDate BETWEEN '" & FromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & ToDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "
		Else
			query &= "Where t.TransDate BETWEEN '" & FromDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & ToDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' "
		End If
		' PayeeName must not be Nothing. A blank name adds no payee filter, and otherwise the
		' trimmed name must match exactly.
		If PayeeName.Trim.Length > 0 Then query &= "And t.Payee = '" & DataUtils.FixSQLStrVariable(PayeeName.Trim) & "'"
		' Rows are grouped by payee, then by date, with larger amounts first within the same date.
		query &= " Order By t.Payee, t.TransDate, t.Amount DESC"
		PayeeLedgerDT_ = DataUtils.ExecuteQuery(server, query)
	End Sub
#End Region

End Class
