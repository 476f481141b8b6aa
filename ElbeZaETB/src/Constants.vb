''' <summary>
''' Holds the string constants the program uses as data field names, grid column captions, filter
''' and search labels and a script name, plus one enumeration. Most entries come in pairs: a ColFld,
''' colFld or plain col name holds the field name in the data, and a Col or colHdr name holds the
''' caption shown for that field. Several values repeat across groups, such as "Total",
''' "SubAccountNo" and "All", so code that matches on the string can't tell which constant it came
''' from. Because these are Const members, their values are compiled into every caller, so a changed
''' value reaches other assemblies only when they are rebuilt.
''' </summary>
Public Class Constants
#Region " database script name  constants "
	Public Const DBScriptName As String = "DBGen"
#End Region

#Region " column name constants "
	''Column names for flx
	Public Const ColFldTimeKeeper As String = "TimeKeeper"
	''' <summary>
	''' The caption is defined as the field name, so for TimeKeeper, Client and Matter the header
	''' and field stay identical and editing the ColFld constant renames both.
	''' </summary>
	Public Const ColTimeKeeper As String = ColFldTimeKeeper
	Public Const ColFldDate As String = "Date"
	Public Const ColFldClient As String = "Client"
	Public Const ColClient As String = ColFldClient
	Public Const ColFldMatter As String = "Matter"
	Public Const ColMatter As String = ColFldMatter
	Public Const ColFldTaskExpense As String = "Task_Expense"
	''' <summary>
	''' Here the caption differs from the field: the field uses an underscore, "Task_Expense", while
	''' the header shows "Task/Expense".
	''' </summary>
	Public Const ColTaskExpense As String = "Task/Expense"
	Public Const ColFldTotal As String = "Total"
	''' <summary>
	''' The field "Total" is shown under the caption "Total Amt".
	''' </summary>
	Public Const ColTotal As String = "Total Amt"

	''Column names for flx
	Public Const ColFldInvoiceNum As String = "InvoiceNum"
	''' <summary>
	''' Each invoice field pairs a compact field name with a spaced caption, for example
	''' "InvoiceNum" is shown as "Invoice Num".
	''' </summary>
	Public Const ColInvoiceNum As String = "Invoice Num"
	Public Const ColFldInvoiceDate As String = "InvoiceDate"
	Public Const ColInvoiceDate As String = "Invoice Date"
	Public Const ColFldDueDate As String = "DueDate"
	Public Const ColDueDate As String = "Due Date"
	Public Const ColFldInvoiceAmount As String = "InvoiceAmount"
	Public Const ColInvoiceAmount As String = "Invoice Amount"
	Public Const ColFldInvoiceBal As String = "InvoiceBal"
	Public Const ColInvoiceBal As String = "Invoice Balance"
	''' <summary>
	''' These two fields have no caption constant alongside them.
	''' </summary>
	Public Const ColFldClientUIName As String = "ClientUIName"
	Public Const ColFldMatterName As String = "MatterName"

#End Region

	''For Combos
	Public Const FldID As String = "FldID"
	''' <summary>
	''' FldID and FldDesc are the two column names used together for combo data.
	''' </summary>
	Public Const FldDesc As String = "FldDesc"

	' column name for the transactions dataset
	Public Const colSubAcctNo As String = "SubAccountNo"
	''' <summary>
	''' colHdr constants hold the captions for the col field names just above them, for example
	''' "SubAccountNo" is shown as "Sub Acct #".
	''' </summary>
	Public Const colHdrSubAcct As String = "Sub Acct #"
	Public Const colTransType As String = "TransType"
	Public Const colHdrTransType As String = "Type"
	Public Const colPayee As String = "Payee"
	Public Const colPayor As String = "Payor"
	''' <summary>
	''' Payee and Payor share this single caption, so both fields map to "Payee/Payor".
	''' </summary>
	Public Const colHdrPayee As String = "Payee/Payor"
	Public Const colRefNo As String = "RefNo"
	Public Const colHdrRefNo As String = "Ref #"
	Public Const colTransDate As String = "TransDate"
	Public Const colHdrTransDate As String = "Date"
	Public Const colStatus As String = "Status"
	''' <summary>
	''' Status and Amount have no separate caption constant.
	''' </summary>
	Public Const colAmount As String = "Amount"
	Public Const colFldMatterFileNum As String = "MatterFileNo"
	Public Const colMatterFileNum As String = "Matter File #"
	Public Const colMatterName As String = "Matter Name"
	''' <summary>
	''' Same value as colSubAcctNo; its caption "Sub Acct#" has no space before the # while
	''' colHdrSubAcct has one, so the two captions don't compare equal.
	''' </summary>
	Public Const colFldSubAccountNo As String = "SubAccountNo"
	Public Const colSubAccountNo As String = "Sub Acct#"

	'' field constants
	Public Const c_InvoiceID As String = "InvoiceID"
	''' <summary>
	''' The value is "FlagTypeID", not a name built from the constant's own name.
	''' </summary>
	Public Const c_TimeExpCardFlag As String = "FlagTypeID"
	Public Const c_MatterName As String = "MatterName"
	Public Const c_MatterFileNo As String = "MatterFileNo"
	Public Const c_SubAccountNo As String = "SubAccountNo"
	Public Const c_MatterOPBal As String = "MatterOPBal"
	Public Const c_MatterEscBal As String = "MatterEscBal"
	Public Const c_ClientName As String = "ClientName"
	Public Const c_InvoiceNum As String = "InvoiceNum"
	Public Const c_InvoiceDate As String = "InvoiceDate"
	Public Const c_TotalDiscountAmount As String = "TotalDiscountAmount"
	Public Const c_DueDate As String = "DueDate"
	Public Const c_InvoiceAmount As String = "InvoiceAmount"
	Public Const c_PaidAmount As String = "PaidAmount"
	Public Const c_InvoiceBal As String = "InvoiceBal"
	Public Const c_TransDate As String = "TransDate"
	Public Const c_TransType As String = "TransType"
	Public Const c_RefNo As String = "RefNo"
	Public Const c_Payee As String = "Payee"
	Public Const c_Amount As String = "Amount"
	Public Const c_Status As String = "Status"
	Public Const c_ClearDate As String = "ClearDate"
	Public Const c_BankID As String = "BankID"
	Public Const c_MultiLinkTransID As String = "MultiLinkTransID"
	Public Const c_Image As String = "Image"
	Public Const c_FlagImage As String = "FlagImage"
	Public Const c_TimeExpenseCardID As String = "TimeExpenseCardID"
	Public Const c_NonTaxableFlag As String = "NonTaxableFlag"
	Public Const c_Qty As String = "Qty"
	Public Const c_TaxRate As String = "TaxRate"
	Public Const c_Type As String = "Type"
	''' <summary>
	''' Many c_ values repeat the ColFld values, for example c_Client and ColFldClient are both
	''' "Client", so a renamed field has to be changed in every constant that carries it.
	''' </summary>
	Public Const c_Client As String = "Client"
	Public Const c_Matter As String = "Matter"
	Public Const c_Date As String = "Date"
	Public Const c_TimeKeeper As String = "TimeKeeper"
	Public Const c_Total As String = "Total"
	Public Const c_BillingStatus As String = "BillingStatus"
	Public Const c_CardStatus As String = "CardStatus"
	Public Const c_UnPaidAmount As String = "UnPaidAmount"
	Public Const c_UnBilledAmount As String = "UnBilledAmount"
	Public Const c_ClientOPBal As String = "ClientOPBal"
	Public Const c_ClientEscBal As String = "ClientEscBal"
	Public Const c_ClientUIName As String = "ClientUIName"

	'' Filter constants
	Public Const c_CardFilterEntered As String = "Entered"
	Public Const c_CardFilterHold As String = "Hold"
	Public Const c_CardFilterBilled As String = "Billed"
	Public Const c_InvoiceFilterCurrent As String = "Current"
	Public Const c_InvoiceFilterPaid As String = "Paid"
	''' <summary>
	''' c_InvoiceFilterAll and c_FilterAll are both "All".
	''' </summary>
	Public Const c_InvoiceFilterAll As String = "All"
	Public Const c_RatePrice As String = "Rate_Price"

	Public Const c_Value As String = "Value"
	Public Const c_Tax As String = "Tax"

	Public Const c_Select As String = "Select"

	Public Const c_FilterActive As String = "Active"
	Public Const c_FilterInactive As String = "Inactive"
	Public Const c_FilterAll As String = "All"

	Public Const SrchFind As String = "Find"
	Public Const SrchClear As String = "Clear"
	''' <summary>
	'''	 LIKE operator
	''' </summary>
	Public Const Operator_LIKE As String = "LIKE"
	Public Const c_Invoices As String = "Invoices"
	Public Const c_Transactions As String = "Transactions"
	Public Const c_TimeExpenseCards As String = "TimeExpenseCards"
	Public Const c_Details As String = "Details"
	Public Const c_TransactionsID As String = "TransactionsID"
	Public Const c_Task_Expense As String = "Task_Expense"

	Public Const c_Time_Qty As String = "Time_Qty"
	Public Const c_TimeKeeperName As String = "TimeKeeperName"
	Public Const c_TimeKeeperID As String = "TimeKeeperID"
	Public Const c_Notes As String = "Notes"
	Public Const c_InternalNotes As String = "InternalNotes"
	''' <summary>
	''' The value is a run of spaces, not a zero-length string, so String.IsNullOrEmpty returns
	''' False for it.
	''' </summary>
	Public Const c_EmptyString As String = "             "
	Public Const c_RateLevelID As String = "RateLevelID"
	Public Const c_Description As String = "Description"
	Public Const c_LookupID As String = "LookupID"
	Public Const c_Default As String = "Default"
	Public Const c_RateSourceID As String = "RateSourceID"

	Public Const c_BillingMethodID As String = "BillingMethodID"
	Public Const c_TaxStatusID As String = "TaxStatusID"
	Public Const c_BillingMethodName As String = "BillingMethodName"
	Public Const c_InvTemplateKeyVal As String = "InvTemplateKeyVal"
#Region " enumerations "
	''' <summary>
	''' used in FeeArrangdetls open selection to determine whether to trigger client banner or matter banner
	''' </summary>
	Public Enum LaunchedFrom
		''' <summary>
		''' Matter and TimeKeeper take the next values, 2 and 3. No member is 0, so an unassigned
		''' LaunchedFrom variable, which defaults to 0, matches none of them.
		''' </summary>
		Client = 1
		Matter
		TimeKeeper
	End Enum
#End Region

End Class
