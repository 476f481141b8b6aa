' Keeps an in-memory ledger of account types, account names, statements and transactions in a
' DataSet linked by three DataRelations, and derives income, expense and net summaries and report
' tables from it. The Add, Edit and Delete methods validate input, change one table, commit with
' AcceptChanges and then usually rebuild the summary through RefereshSummary. RefereshSummary
' recomputes the statement period first, because the monthly averages divide by its month count.
' Column edits and row deletions on the account name, statement and transaction tables set
' MarkDirty on the owning CaseManager, as does a changed LSAnalysis4. The report methods select
' statements by date range or by account, total their transactions per statement through
' GetTransTotal, and copy preparer and case details from the parent.
Imports ElbeZa.CDF.Enum

Public Class LifeStyleAnalyzer
    ''' <summary>
    ''' Owner of this analyzer; the change handlers and the report methods write to it or read from
    ''' it, so it must be set before any table exists.
    ''' </summary>
    Private ParentBO_ As CaseManager
    Private iData_ As ElbeZa.Data.IDataServer

    ''' <summary>
    ''' Table names are private, so callers reach the tables only through the AccountType,
    ''' AccountName, Statement and Transaction accessors.
    ''' </summary>
    Private Const AccountType_Table_Name As String = "AccountType"
    Private Const AccountName_Table_Name As String = "AccountName"
    Private Const Statement_Table_Name As String = "Statement"
    Private Const Transactions_Table_Name As String = "Transactions"

    ''' <summary>
    ''' Relation names; the filters in GetLSADetailData and GetLSAPrintStatDetailData reach a
    ''' transaction's statement through the AcStatTransID relation by this name.
    ''' </summary>
    Public Const RelAcTypeNameID As String = "AcTypeNameID"
    Public Const RelAcNameStatID As String = "AcNameStatID"
    Public Const RelAcStatTransID As String = "AcStatTransID"

    ''' <summary>
    ''' Column names are shared by the tables, the row filters built as strings and the callers that
    ''' bind to the views, so renaming one changes every filter text.
    ''' </summary>
    Public Const colAcTypeID As String = "AccountTypeID"
    Public Const colAcNameID As String = "AccountNameID"
    Public Const colStatementID As String = "StatementID"
    Public Const colTransID As String = "TransactionID"
    Public Const colDescription As String = "Description"
    Public Const colStatementDate As String = "StatementDate"
    Public Const colStatementBeginingBalance As String = "StatementBeginingBalance"
    Public Const colStatementEndingBalance As String = "StatementEndingBalance"
    Public Const colTransDate As String = "TransDate"
    Public Const colPayee As String = "Payee"
    Public Const colAmount As String = "Amount"
    Public Const colCategory As String = "Category"
    Public Const colTransType As String = "TransType"
    Public Const colExemptFlag As String = "ExemptFlag"
    Public Const colMemo As String = "Memo"

    ''' <summary>
    ''' Account type rows store the member name as text ("BankAccount", "CreditCardAccount"), not
    ''' the number, so filters compare against ToString() of these members.
    ''' </summary>
    Enum AccountTypeID
        BankAccount = 1
        CreditCardAccount = 2
    End Enum

    ''' <summary>
    ''' Read by AddTransaction and EditTransaction after validation; ValidateTransactionData sets it
    ''' to False, and nothing in this class sets it to True, so a failed validation reaches callers
    ''' only as an exception.
    ''' </summary>
    Private isValidateTransData As Boolean = False

    Private WithEvents DS_ As DataSet = Nothing
    ''' <summary>
    ''' Attached to the AccountName, Statement and Transactions tables only, so filling the
    ''' AccountType table or rebuilding the summary table never marks the case dirty.
    ''' </summary>
    Private Sub table_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        ParentBO_.MarkDirty = True
    End Sub
    Private Sub table_RowDeleted(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        ParentBO_.MarkDirty = True
    End Sub

    ''' <summary>
    ''' Order matters: the tables must exist before LoadData fills account types, and the summary
    ''' table must exist before LoadData calls RefereshSummary.
    ''' </summary>
    Friend Sub New(ByVal ParentBO As CaseManager)
        ParentBO_ = ParentBO

        InitDS()
        InitSummaryDT()
        LoadData()
    End Sub


    Private Sub InitDS()
        DS_ = New DataSet

        Dim dt As DataTable = Nothing
        dt = InitAccountTypeDT()
        DS_.Tables.Add(dt)

        dt = InitAccountNameDT()
        DS_.Tables.Add(dt)

        dt = InitStatementDT()
        DS_.Tables.Add(dt)

        dt = InitTransactionDT()
        DS_.Tables.Add(dt)

        ' Each DataRelation built this way also adds a unique constraint on the parent column and
        ' a foreign key on the child column, so a child row whose key has no parent (for example a
        ' transaction with an unknown StatementID) is refused when it is added.
        DS_.Relations.Add(New DataRelation(LifeStyleAnalyzer.RelAcTypeNameID, DS_.Tables(AccountType_Table_Name).Columns(LifeStyleAnalyzer.colAcTypeID), DS_.Tables(AccountName_Table_Name).Columns(LifeStyleAnalyzer.colAcTypeID)))
        DS_.Relations.Add(New DataRelation(LifeStyleAnalyzer.RelAcNameStatID, DS_.Tables(AccountName_Table_Name).Columns(LifeStyleAnalyzer.colAcNameID), DS_.Tables(LifeStyleAnalyzer.Statement_Table_Name).Columns(LifeStyleAnalyzer.colAcNameID)))
        DS_.Relations.Add(New DataRelation(LifeStyleAnalyzer.RelAcStatTransID, DS_.Tables(LifeStyleAnalyzer.Statement_Table_Name).Columns(LifeStyleAnalyzer.colStatementID), DS_.Tables(Transactions_Table_Name).Columns(LifeStyleAnalyzer.colStatementID)))
    End Sub

    ''' <summary>
    ''' Keyed by the type name string; it gets no change handlers, so the fixed rows added at start
    ''' do not dirty the case.
    ''' </summary>
    Private Function InitAccountTypeDT() As DataTable
        InitAccountTypeDT = New DataTable(AccountType_Table_Name)
        With InitAccountTypeDT
            Dim pk(0) As DataColumn
            With .Columns
                pk(0) = .Add(LifeStyleAnalyzer.colAcTypeID, Type.GetType("System.String"))
                .Add(LifeStyleAnalyzer.colDescription, Type.GetType("System.String"))
            End With
            .PrimaryKey = pk
        End With
    End Function
    ''' <summary>
    ''' The AccountTypeID column is a string so that it matches the parent key of the AccountType
    ''' table for the relation.
    ''' </summary>
    Private Function InitAccountNameDT() As DataTable
        InitAccountNameDT = New DataTable(AccountName_Table_Name)
        With InitAccountNameDT
            Dim pk(0) As DataColumn
            With .Columns
                pk(0) = .Add(colAcNameID, Type.GetType("System.Guid"))
                .Add(colAcTypeID, Type.GetType("System.String"))
                .Add(colDescription, Type.GetType("System.String"))
            End With
            .PrimaryKey = pk
            AddHandler .RowDeleted, AddressOf table_RowDeleted
            AddHandler .ColumnChanged, AddressOf table_ColumnChanged
        End With
    End Function
    ''' <summary>
    ''' Balances are stored with the sign as entered; the report methods negate them for credit card
    ''' accounts on a copy.
    ''' </summary>
    Private Function InitStatementDT() As DataTable
        InitStatementDT = New DataTable(Statement_Table_Name)
        With InitStatementDT
            Dim pk(0) As DataColumn
            With .Columns
                pk(0) = .Add(colStatementID, Type.GetType("System.Guid"))
                .Add(colAcNameID, Type.GetType("System.Guid"))
                .Add(colStatementDate, Type.GetType("System.DateTime"))
                .Add(colStatementBeginingBalance, Type.GetType("System.Double"))
                .Add(colStatementEndingBalance, Type.GetType("System.Double"))
            End With
            .PrimaryKey = pk
            AddHandler .RowDeleted, AddressOf table_RowDeleted
            AddHandler .ColumnChanged, AddressOf table_ColumnChanged
        End With
    End Function
    ''' <summary>
    ''' TransType holds a CDFEnum.TransType value as an integer; the summary and total filters
    ''' compare this column with that enum cast to a number.
    ''' </summary>
    Private Function InitTransactionDT() As DataTable
        InitTransactionDT = New DataTable(Transactions_Table_Name)
        With InitTransactionDT
            Dim pk(0) As DataColumn
            With .Columns
                pk(0) = .Add(colTransID, Type.GetType("System.Guid"))
                .Add(colStatementID, Type.GetType("System.Guid"))
                .Add(colTransDate, Type.GetType("System.DateTime"))
                .Add(colPayee, Type.GetType("System.String"))
                .Add(colAmount, Type.GetType("System.Double"))
                .Add(colCategory, Type.GetType("System.String"))
                .Add(colTransType, Type.GetType("System.Int32"))
                .Add(colExemptFlag, Type.GetType("System.Boolean"))
                .Add(colMemo, Type.GetType("System.String"))
            End With
            .PrimaryKey = pk
            AddHandler .ColumnChanged, AddressOf table_ColumnChanged
            AddHandler .RowDeleted, AddressOf table_RowDeleted
        End With
    End Function

    ''' <summary>
    ''' Account types come first because RefereshSummary builds views filtered by account type.
    ''' </summary>
    Private Sub LoadData()
        LoadAccountType()
        RefereshSummary()
    End Sub

    Private Sub AddAccountType(ByVal TypeID As AccountTypeID, ByVal Desc As String)
        With DS_.Tables(AccountType_Table_Name)
            Dim dr As DataRow = .NewRow
            ' Stored as the enum name, e.g. "BankAccount", which is also the value GetAccountView
            ' filters on.
            dr(colAcTypeID) = TypeID.ToString()
            dr(colDescription) = Desc
            .Rows.Add(dr)
        End With
    End Sub
    ''' <summary>
    ''' ActTypeID must be an existing AccountType key such as "BankAccount", or the relation's
    ''' constraint refuses the row.
    ''' </summary>
    Public Sub AddAccountName(ByVal ActTypeID As String, ByVal Desc As String)
        Dim AcNameID As Guid = Guid.NewGuid, dt As DataTable = DS_.Tables(AccountName_Table_Name)
        Dim dr As DataRow = dt.NewRow

        ' Validation runs before the row is added, so a blank or duplicate name throws and leaves
        ' the table unchanged; the ID passed matches no existing row, so the new name is compared
        ' with every name of the same type.
        ValidateCompanyName(ActTypeID, AcNameID, Desc)
        With dr
            .Item(colAcNameID) = Guid.NewGuid
            .Item(colAcTypeID) = ActTypeID
            .Item(colDescription) = Desc
        End With
        dt.Rows.Add(dr)
        ' Committing right away means CancelComNameChanges can only undo changes made after this
        ' point, not this addition.
        dt.AcceptChanges()
    End Sub
    ''' <summary>
    ''' An unknown KeyID does nothing; the duplicate check passes the row's own ID so keeping the
    ''' same description is allowed.
    ''' </summary>
    Public Sub EditAccountName(ByVal KeyID As Guid, ByVal Desc As String)
        Dim dt As DataTable = DS_.Tables(AccountName_Table_Name)
        Dim dr As DataRow = dt.Rows.Find(KeyID)

        If Not dr Is Nothing Then
            Dim TypeID As String = dr(colAcTypeID)
            Me.ValidateCompanyName(TypeID, KeyID, Desc)
            dr(colDescription) = Desc
            dt.AcceptChanges()
        End If
    End Sub
    ''' <summary>
    ''' The account name row is removed and committed, then the summary is rebuilt so totals drop
    ''' that account's statements from the views.
    ''' </summary>
    Public Sub DeleteAccountName(ByVal ID As Guid)
        Dim dt As DataTable = DS_.Tables(AccountName_Table_Name), dr As DataRow = dt.Rows.Find(ID)
        dt.Rows.Remove(dr)
        dt.AcceptChanges()
        RefereshSummary()
    End Sub

    ''' <summary>
    ''' Adds a statement under an account name after checking that the account has no other
    ''' statement on the same calendar day.
    ''' </summary>
    Public Sub AddStatement(ByVal AcNameID As Guid, ByVal StatementDate As Date, ByVal BeginingBalance As Double, ByVal EndingBalance As Double)
        Dim NewActName As Guid = Guid.NewGuid, dt As DataTable = DS_.Tables(Statement_Table_Name), dr As DataRow = dt.NewRow

        ' The second argument is a fresh ID that matches no row, so every existing statement of
        ' the account is checked.
        ValidateStatementDate(AcNameID, NewActName, StatementDate)
        With dr
            .Item(colStatementID) = Guid.NewGuid
            .Item(colAcNameID) = AcNameID
            .Item(colStatementDate) = StatementDate
            .Item(colStatementBeginingBalance) = BeginingBalance
            .Item(colStatementEndingBalance) = EndingBalance
        End With
        dt.Rows.Add(dr)
        dt.AcceptChanges()
        ' Only the period fields are recomputed here and OnStatDateChange is raised; the summary
        ' table is not rebuilt.
        GetStatementPeriod()
    End Sub
    Public Sub EditStatement(ByVal KeyID As Guid, ByVal StatementDate As Date, ByVal BeginingBalance As Double, ByVal EndingBalance As Double)
        Dim dt As DataTable = DS_.Tables(Statement_Table_Name), dr As DataRow = dt.Rows.Find(KeyID)

        If Not dr Is Nothing Then
            Dim AcNameID As Guid = CType(dr(colAcNameID), Guid)
            ' The statement's own ID is excluded, so saving it with its current date does not
            ' count as a duplicate.
            Me.ValidateStatementDate(AcNameID, KeyID, StatementDate)
            dr(colStatementDate) = StatementDate
            dr(colStatementBeginingBalance) = BeginingBalance
            dr(colStatementEndingBalance) = EndingBalance
            dt.AcceptChanges()
            GetStatementPeriod()
        End If
    End Sub
    ''' <summary>
    ''' The statement's transactions are removed first, then the statement, and both tables are
    ''' committed before the summary is rebuilt.
    ''' </summary>
    Public Sub DeleteStatement(ByVal ID As Guid)
        Dim dt As DataTable = DS_.Tables(Statement_Table_Name), dr As DataRow = dt.Rows.Find(ID), transDT As DataTable = DS_.Tables(Transactions_Table_Name)
        ' Row filter literal for a GUID column; ID.ToString gives the hyphenated form the filter
        ' compares with.
        Dim filter As String = "StatementID= '" + ID.ToString + "'", foundRows() As DataRow
        foundRows = transDT.Select(filter)

        For Each dr2 As DataRow In foundRows
            transDT.Rows.Remove(dr2)
        Next

        dt.Rows.Remove(dr) : transDT.AcceptChanges() : dt.AcceptChanges()
        RefereshSummary()
    End Sub

    ''' <summary>
    ''' Builds the row first, then validates; an exception from validation leaves the table
    ''' untouched because the row was never added.
    ''' </summary>
    Public Sub AddTransaction(ByVal StatementID As Guid, ByVal TransDate As Date, ByVal Payee As String, ByVal Amount As Double, ByVal Category As String, ByVal TransType As Integer, ByVal Exempt As Boolean, ByVal Memo As String)
        Dim NewTransID As Guid = Guid.NewGuid, dt As DataTable = DS_.Tables(Transactions_Table_Name), dr As DataRow = dt.NewRow
        With dr
            .Item(colTransID) = Guid.NewGuid
            .Item(colStatementID) = StatementID
            .Item(colTransDate) = TransDate
            .Item(colPayee) = Payee
            .Item(colAmount) = Amount
            .Item(colCategory) = Category
            .Item(colTransType) = TransType
            .Item(colExemptFlag) = Exempt
            .Item(colMemo) = Memo
        End With
        ' Amount must be positive, the date set and the category non-empty; otherwise an exception
        ' ends the method before the row is added.
        ValidateTransactionData(Amount, Payee, TransDate, Category)
        If Me.isValidateTransData Then
            dt.RejectChanges()
        Else
            dt.Rows.Add(dr) : dt.AcceptChanges()
        End If
        RefereshSummary()
    End Sub
    ''' <summary>
    ''' An unknown KeyID does nothing and skips the summary rebuild; validation happens before any
    ''' column is written, so a rejected edit leaves the row as it was.
    ''' </summary>
    Public Sub EditTransaction(ByVal KeyID As Guid, ByVal TransDate As Date, ByVal Payee As String, ByVal Amount As Double, ByVal Category As String, ByVal TransType As Integer, ByVal Exempt As Boolean, ByVal Memo As String)
        Dim dt As DataTable = DS_.Tables(Transactions_Table_Name), dr As DataRow = dt.Rows.Find(KeyID)
        If Not dr Is Nothing Then
            Dim StatID As Guid = CType(dr(colStatementID), Guid)
            ValidateTransactionData(Amount, Payee, TransDate, Category)
            If Me.isValidateTransData Then
                dt.RejectChanges()
            Else
                With dr
                    .Item(colTransDate) = TransDate
                    .Item(colPayee) = Payee
                    .Item(colAmount) = Amount
                    .Item(colCategory) = Category
                    .Item(colTransType) = TransType
                    .Item(colExemptFlag) = Exempt
                    .Item(colMemo) = Memo
                End With
                dt.AcceptChanges()
                RefereshSummary()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes and commits the row, then rebuilds the summary.
    ''' </summary>
    Public Sub DeleteTransaction(ByVal ID As Guid)
        Dim dt As DataTable = DS_.Tables(Transactions_Table_Name), dr As DataRow = dt.Rows.Find(ID)
        dt.Rows.Remove(dr) : dt.AcceptChanges()
        RefereshSummary()
    End Sub

    Private Sub LoadAccountType()
        AddAccountType(AccountTypeID.BankAccount, "Bank Accounts")
        AddAccountType(AccountTypeID.CreditCardAccount, "Credit Card Accounts")
    End Sub

    ''' <summary>
    ''' These accessors return the live tables, so changes made through them also fire the dirty
    ''' handlers.
    ''' </summary>
    Public Function AccountType() As DataTable
        Return DS_.Tables.Item(AccountType_Table_Name)
    End Function
    Public Function AccountName() As DataTable
        Return DS_.Tables.Item(AccountName_Table_Name)
    End Function
    Public Function Statement() As DataTable
        Return DS_.Tables.Item(Statement_Table_Name)
    End Function
    Public Function Transaction() As DataTable
        Return DS_.Tables.Item(Transactions_Table_Name)
    End Function
    ''' <summary>
    ''' Converts the enum to its name so it matches the stored type ID, e.g. CreditCardAccount
    ''' becomes "CreditCardAccount".
    ''' </summary>
    Public Function GetAccountView(ByVal ActType As AccountTypeID) As DataView
        Return GetAccountView(ActType.ToString())
    End Function
    ''' <summary>
    ''' Returns a new view of the account names of one type, sorted by description; ActType is put
    ''' into the filter text as it is.
    ''' </summary>
    Public Function GetAccountView(ByVal ActType As String) As DataView
        Dim Filter As String = colAcTypeID + " = '" + ActType + "'"

        GetAccountView = New DataView(Me.AccountName)
        GetAccountView.RowFilter = Filter
        GetAccountView.Sort = colDescription
    End Function
    ''' <summary>
    ''' Newest statement first; the ID is the GUID in string form as taken from a row's ToString.
    ''' </summary>
    Public Function GetStatementView(ByVal ActNameID As String) As DataView
        Dim Filter As String = colAcNameID + "= '" + ActNameID + "'"

        GetStatementView = New DataView(Statement)
        GetStatementView.RowFilter = Filter
        GetStatementView.Sort = colStatementDate + " DESC"
    End Function
    ''' <summary>
    ''' Unsorted; SetTransTypeTotalAmount later replaces this RowFilter with its own.
    ''' </summary>
    Public Function GetTransactionView(ByVal StatID As String) As DataView
        Dim Filter As String = colStatementID + "= '" + StatID + "'"

        GetTransactionView = New DataView(Transaction)
        GetTransactionView.RowFilter = Filter
    End Function

    ''' <summary>
    ''' Undoes only changes made since the last AcceptChanges; the Add, Edit and Delete methods
    ''' commit at once, so these revert edits made directly on the tables, such as through bound
    ''' views.
    ''' </summary>
    Public Sub CancelComNameChanges()
        AccountName.RejectChanges()
    End Sub
    Public Sub CancelStatementChanges()
        Statement.RejectChanges()
    End Sub
    Public Sub CancelTransactionChanges()
        Transaction.RejectChanges()
    End Sub

    ''' <summary>
    ''' Builds a fresh two-row lookup table (Income and Expense) each call, with TTI holding the
    ''' CDFEnum.TransType value, for use as a list source.
    ''' </summary>
    Public Function GetTransType() As DataTable
        GetTransType = New DataTable
        Dim dr As DataRow

        With GetTransType
            .Columns.Add("TTI", Type.GetType("System.Int16"))
            .Columns.Add(colDescription, Type.GetType("System.String"))
        End With

        dr = GetTransType.NewRow
        dr("TTI") = CDFEnum.TransType.Income
        dr(colDescription) = "Income"
        GetTransType.Rows.Add(dr)

        dr = GetTransType.NewRow
        dr("TTI") = CDFEnum.TransType.Expense
        dr(colDescription) = "Expense"
        GetTransType.Rows.Add(dr)
    End Function

    ''' <summary>
    ''' Throws when the description is blank or another row of the same type already has exactly
    ''' this description; AcNameID is the row to leave out of the duplicate search.
    ''' </summary>
    Private Sub ValidateCompanyName(ByVal ActTypeID As String, ByRef AcNameID As Guid, ByVal Desc As String)
        Dim Filter As String, VType As String = ""

        ' An unknown type leaves the prefix empty, so the messages start with "can not" or
        ' "already".
        Select Case ActTypeID
            Case AccountTypeID.BankAccount.ToString()
                VType = "Bank name "
            Case AccountTypeID.CreditCardAccount.ToString()
                VType = "Credit Card name "
        End Select

        If Desc.Trim.Length = 0 Then
            Throw New Exception(VType + "can not be empty.")
        End If

        ' Single quotes in the name are doubled for the filter literal, e.g. Joe's Bank becomes
        ' 'Joe''s Bank'; the match is on the full text, not trimmed.
        Filter = colAcTypeID + " = '" + ActTypeID + "'" + " AND " + colAcNameID + " <> '" + AcNameID.ToString + "' AND " + colDescription + " = '" + Desc.Replace("'", "''") + "'"

        'Check for the existing Company Name after that we modify the selected CompanyName
        Dim DV_ As New DataView(Me.AccountName)
        DV_.RowFilter = Filter
        If DV_.Count > 0 Then
            Throw New Exception(VType + "already exists.")
        End If
    End Sub
    ''' <summary>
    ''' Rejects a date that falls on the same calendar day as another statement of the same account,
    ''' leaving out StatementID.
    ''' </summary>
    Private Sub ValidateStatementDate(ByVal AcNameID As Guid, ByRef StatementID As Guid, ByVal StatDate As Date)
        Dim Filter As String = colAcNameID + " = '" + AcNameID.ToString + "' AND " + colStatementID + " <> '" + StatementID.ToString + "'"
        Dim SDV_ As New DataView(Me.Statement), i As Integer
        SDV_.RowFilter = Filter
        If SDV_.Count > 0 Then
            For i = 0 To SDV_.Count - 1
                ' DateDiff in days counts day boundaries, so 31 March 10:00 against 31 March 00:00
                ' gives 0 and is rejected, while 31 March 23:59 against 1 April 00:00 gives 1 and
                ' passes.
                If DateDiff("d", StatDate, SDV_(i)(colStatementDate)) = 0 Then
                    Throw New Exception("Statement already exists")
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the account's statement with the latest date, or Nothing when it has none.
    ''' </summary>
    Public Function SetStatementData(ByVal AcNameID As Guid) As DataRow
        Dim SDR As DataRow = Nothing
        Dim Filter As String = colAcNameID + " = '" + AcNameID.ToString + "'"
        Dim DV_ As New DataView(Me.Statement)
        DV_.RowFilter = Filter
        If DV_.Count >= 1 Then
            DV_.Sort = "StatementDate DESC"
            SDR = DV_(0).Row
        End If
        Return SDR
    End Function

    ''' <summary>
    ''' Checks run in order and the first failure throws, so a zero amount reports "blank" rather
    ''' than "invalid".
    ''' </summary>
    Private Sub ValidateTransactionData(ByVal Amount As Double, ByVal Payee As String, ByVal TransDate As Date, ByVal Category As String)
        ' Zero is treated as an empty entry; negative amounts fall to the next branch.
        If Amount = 0.0 Then
            Throw New Exception("Transaction amount can not be blank.")
        ElseIf Amount <= 0.0 Then
            Throw New Exception("Invalid transaction amount.")
        ElseIf TransDate = Nothing Then
            Throw New Exception("Transaction date can not be blank.")
        ElseIf Category = Nothing Then
            Throw New Exception("Category is requied to save Transaction.")
        End If
        isValidateTransData = False
    End Sub

    ''' <summary>
    ''' Raised after each period recomputation, including when there are no statements and the dates
    ''' stay as they were.
    ''' </summary>
    Public Event OnStatDateChange()

    ''' <summary>
    ''' Starts at today's date with no time part; only GetStatementPeriod changes it.
    ''' </summary>
    Private StatBeginDt_ As Date = Date.Today.ToShortDateString
    Public ReadOnly Property StatBeginDt() As Date
        Get
            ' Passing through ToShortDateString drops the time of day, so callers get the date at
            ' midnight.
            Return StatBeginDt_.ToShortDateString
        End Get
    End Property

    Private StatEndDt_ As Date = Date.Today.ToShortDateString
    Public ReadOnly Property StatEndDt() As Date
        Get
            Return StatEndDt_.ToShortDateString
        End Get
    End Property

    ''' <summary>
    ''' Month count used as the divisor for the average columns; zero until a statement exists, and
    ''' then averages are left at their default 0.
    ''' </summary>
    Private TotalStatMonths_ As Int32 = 0
    Public ReadOnly Property TotalStatMonths() As Int32
        Get
            Return TotalStatMonths_
        End Get
    End Property

#Region "LSA Summary"
    ''' <summary>
    ''' Rebuilt on every RefereshSummary with one row per LSASummaryType: Income, Expense and
    ''' NetIncome.
    ''' </summary>
    Private SummaryDT_ As DataTable = Nothing
    Private Const Summary_Table_Name As String = "Summary"

    'Columns
    Public Const colSummaryID As String = "SummaryID"
    Public Const colSIDesc As String = "SummaryDesc"
    Public Const colSIBankTotal As String = "BankTotal"
    Public Const colSIBankExempt As String = "BankExempt"
    Public Const colSICCTotal As String = "CCTotal"
    Public Const colSICCExempt As String = "CCExempt"
    Public Const colSIAdjustedTotal As String = "AdjustedTotal"
    Public Const colSIAverageAnnual As String = "AverageAnnual"
    Public Const colSIAverageMonthly As String = "AverageMonthly"

    Private ReadOnly Property SummaryDataTable() As DataTable
        Get
            Return SummaryDT_
        End Get
    End Property
    ''' <summary>
    ''' The upper bound is fixed when the loop starts, so removing row 0 once per original row
    ''' empties the table.
    ''' </summary>
    Private Sub ClearSummaryDataTable()
        Dim i As Integer = 0
        For i = 0 To SummaryDataTable.Rows.Count - 1
            SummaryDataTable.Rows.RemoveAt(0)
        Next
    End Sub
    ''' <summary>
    ''' Only the summary ID, description and average monthly columns are set by code; AdjustedTotal
    ''' and AverageAnnual are computed by expressions from the other columns.
    ''' </summary>
    Private Sub InitSummaryDT()
        Dim pk(0) As DataColumn, dc As DataColumn = Nothing

        SummaryDT_ = New DataTable(Summary_Table_Name)

        With SummaryDT_.Columns
            '** Summary Columns
            pk(0) = .Add(colSummaryID, System.Type.GetType("System.Int16"))
            dc = .Add(colSIDesc, System.Type.GetType("System.String"))

            'Bank Total & Exempt Amounts
            dc = .Add(colSIBankTotal, System.Type.GetType("System.Double"))
            With dc
                .DefaultValue = 0
            End With
            dc = .Add(colSIBankExempt, System.Type.GetType("System.Double"))
            With dc
                .DefaultValue = 0
            End With

            'CreditCard Total & Exempt Amounts
            dc = .Add(colSICCTotal, System.Type.GetType("System.Double"))
            With dc
                .DefaultValue = 0
            End With
            dc = .Add(colSICCExempt, System.Type.GetType("System.Double"))
            With dc
                .DefaultValue = 0
            End With

            'Adjusted Total Amount
            dc = .Add(colSIAdjustedTotal, System.Type.GetType("System.Double"))
            With dc
                .DefaultValue = 0
                ' Example: bank 1000 + card 500 - bank exempt 100 - card exempt 50 gives an
                ' adjusted total of 1350.
                .Expression = colSIBankTotal + " + " + colSICCTotal + " - " + colSIBankExempt + " - " + colSICCExempt
            End With

            'Adjusted Average Amount & Averge Annualy 
            dc = .Add(colSIAverageMonthly, System.Type.GetType("System.Double"))
            With dc
                .DefaultValue = 0
            End With

            'Adjusted Average Amount & Averge Annualy 
            dc = .Add(colSIAverageAnnual, System.Type.GetType("System.Double"))
            With dc
                .DefaultValue = 0
                ' Example: an average monthly of 300 gives 3600 a year.
                .Expression = colSIAverageMonthly + " * 12 "
            End With
        End With

        SummaryDT_.PrimaryKey = pk
    End Sub
    ''' <summary>
    ''' Sums bank and credit card transactions of one kind into a new row, then sets the monthly
    ''' average from the computed adjusted total.
    ''' </summary>
    Private Sub AddSummary(ByVal SummaryType As LSASummaryType)
        Dim dr As DataRow = SummaryDT_.NewRow

        dr(colSummaryID) = SummaryType
        dr(colSIDesc) = SummaryType.ToString()
        ' Each call writes its own pair of columns, so the bank and card totals sit side by side
        ' in one row.
        SetTransTypeTotalAmount(AccountTypeID.BankAccount, SummaryType, dr)
        SetTransTypeTotalAmount(AccountTypeID.CreditCardAccount, SummaryType, dr)
        SummaryDT_.Rows.Add(dr)
        ' The row is in the table when AdjustedTotal is read; e.g. 1350 over 3 months gives 450 a
        ' month.
        If Me.TotalStatMonths_ <> 0 Then
            dr(colSIAverageMonthly) = dr(colSIAdjustedTotal) / Me.TotalStatMonths_
        End If
        SummaryDT_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Walks every account of the given type, then each of its statements, then the matching
    ''' transactions, adding amounts into running totals that are written to the bank or card
    ''' columns of SummaryRow.
    ''' </summary>
    Private Sub SetTransTypeTotalAmount(ByVal ActType As AccountTypeID, ByVal SummaryType As LSASummaryType, ByVal SummaryRow As DataRow)
        'Get the Bank Total and Exempt Amount 
        Dim TransAmount As Double = 0, ExemptAmount As Double = 0, SDV_ As DataView = Nothing, TransFilter As String = "", StatementID As String = "", _
                SIStatTotalColumn As String = colSIBankTotal, SIStatExemptColumn As String = colSIBankExempt, DV_ As DataView = Me.GetAccountView(ActType), StatDV_ As DataView = Nothing

        ' Bank columns are the default; only credit card accounts switch to the card columns.
        If ActType = AccountTypeID.CreditCardAccount Then
            SIStatTotalColumn = colSICCTotal : SIStatExemptColumn = colSICCExempt
        End If
        Dim i As Integer

        For i = 0 To DV_.Count - 1
            StatDV_ = Me.GetStatementView(DV_(i).Item(colAcNameID).ToString)
            Dim j As Integer
            For j = 0 To StatDV_.Count - 1
                StatementID = StatDV_(j).Item(colStatementID).ToString
                SDV_ = GetTransactionView(StatementID)
                Select Case SummaryType
                    Case LSASummaryType.Income
                        ' Setting RowFilter replaces the statement filter GetTransactionView set,
                        ' so the statement ID is repeated here with the type condition.
                        TransFilter = colStatementID + " = '" + StatementID + "' AND " + colTransType + " = " + CStr(CDFEnum.TransType.Income)
                    Case LSASummaryType.Expense
                        TransFilter = colStatementID + " = '" + StatementID + "' AND " + colTransType + " = " + CStr(CDFEnum.TransType.Expense)
                    Case LSASummaryType.NetIncome
                        TransFilter = ""
                End Select

                SDV_.RowFilter = TransFilter
                Dim k As Integer
                For k = 0 To SDV_.Count - 1
                    TransAmount += SDV_(k).Item(colAmount)
                    ' Exempt amounts are also in TransAmount, so the exempt total is a part of the
                    ' total, which the AdjustedTotal expression subtracts.
                    If SDV_(k).Item(colExemptFlag) Then
                        ExemptAmount += SDV_(k).Item(colAmount)
                    End If
                Next
            Next
        Next

        ' Accounts or statements with no matching transactions leave both values at 0.
        SummaryRow(SIStatTotalColumn) = TransAmount
        SummaryRow(SIStatExemptColumn) = ExemptAmount
    End Sub
    ''' <summary>
    ''' Builds the NetIncome row as income minus expense for each of the four amount columns, read
    ''' from the two rows AddSummary just added.
    ''' </summary>
    Private Sub SetSummaryNetIncome()
        Dim BT_, CT_, ECT_, AvgT_, ECAvg_, EExpense_, BExpense_, ExpenseCC_ As Double
        Dim InRow_ As DataRow = Nothing, expRow_ As DataRow = Nothing, Filter As String = ""
        Dim DR As DataRow = SummaryDT_.NewRow
        Dim SDV_ As DataView = Me.GetSummaryView

        ' The rows are found by key using the CDFEnum.TransType values, so this relies on those
        ' values matching the LSASummaryType keys used by AddSummary.
        InRow_ = SummaryDT_.Rows.Find(CDFEnum.TransType.Income) : expRow_ = SummaryDT_.Rows.Find(CDFEnum.TransType.Expense)
        'Bank Amount.
        BT_ = InRow_(colSIBankTotal) : BExpense_ = expRow_(colSIBankTotal)
        EExpense_ = InRow_(colSIBankExempt) : ECT_ = expRow_(colSIBankExempt)

        'Credit Card Amount.
        CT_ = InRow_(colSICCTotal) : ExpenseCC_ = expRow_(colSICCTotal)
        ECAvg_ = InRow_(colSICCExempt) : AvgT_ = expRow_(colSICCExempt)

        DR(colSummaryID) = LSASummaryType.NetIncome
        DR(colSIDesc) = "Net Income"
        ' Example: bank income 4000 less bank expense 2500 gives a net bank total of 1500; the
        ' other three columns follow the same pattern.
        DR(colSIBankTotal) = BT_ - BExpense_ '** Net Bank Total
        DR(colSIBankExempt) = EExpense_ - ECT_ '** Net Bank Exempt
        DR(colSICCTotal) = CT_ - ExpenseCC_ '** Net CreditCard Total
        DR(colSICCExempt) = ECAvg_ - AvgT_ '** Net Credit Card Exempt

        SummaryDT_.Rows.Add(DR)
        ' Same averaging as AddSummary, so the net average equals its adjusted total over the
        ' month count.
        If Me.TotalStatMonths_ <> 0 Then
            DR(colSIAverageMonthly) = DR(colSIAdjustedTotal) / Me.TotalStatMonths_
        End If
        SummaryDT_.AcceptChanges()
    End Sub
    ''' <summary>
    ''' A new unfiltered view each call; views made before a RefereshSummary still point to the same
    ''' table and show the rebuilt rows.
    ''' </summary>
    Public Function GetSummaryView() As DataView
        Return New DataView(SummaryDT_)
    End Function
    ''' <summary>
    ''' Covers statements of every account, so the period spans all accounts together.
    ''' </summary>
    Private Function GetStatementView() As DataView
        Return New DataView(Statement)
    End Function
    ''' <summary>
    ''' Sets the earliest and latest statement dates and the inclusive month count between them,
    ''' then raises OnStatDateChange.
    ''' </summary>
    Private Sub GetStatementPeriod()
        Dim DV_ As DataView = Nothing

        DV_ = GetStatementView()
        ' With no statements the earlier dates and month count are kept as they were.
        If DV_.Count >= 1 Then
            DV_.Sort = colStatementDate
            StatBeginDt_ = DV_(0).Row(colStatementDate)

            DV_.Sort = colStatementDate + " DESC"
            StatEndDt_ = DV_(0).Row(colStatementDate)
            ' Counts calendar month boundaries plus one, so 15 January to 10 March gives 2 + 1 = 3
            ' months, and a single statement gives 1.
            Me.TotalStatMonths_ = DateDiff(DateInterval.Month, Me.StatBeginDt_, Me.StatEndDt_) + 1
        End If
        RaiseEvent OnStatDateChange()
    End Sub
    ''' <summary>
    ''' Order matters: the period sets the divisor used by AddSummary, and the net income row needs
    ''' the income and expense rows to exist already.
    ''' </summary>
    Friend Sub RefereshSummary()
        Me.ClearSummaryDataTable() 'Clear the Summary Data Table 
        GetStatementPeriod()
        AddSummary(LSASummaryType.Income)
        AddSummary(LSASummaryType.Expense)
        ' Uses the Income and Expense rows added above, so it must stay last.
        SetSummaryNetIncome()
    End Sub

    ''' <summary>
    ''' Values are used both as summary row keys and as the text in the description column for the
    ''' income and expense rows.
    ''' </summary>
    Private Enum LSASummaryType
        Income = 1
        Expense = 2
        NetIncome = 3
    End Enum
#End Region

    ''' <summary>
    ''' Who the analysis is for; the report methods read 1 as Payor, 2 as Receiver and anything else
    ''' as Joint.
    ''' </summary>
    Private LSA4_ As Int32 = 3
    Public Property LSAnalysis4() As Int32
        Get
            Return Me.LSA4_
        End Get
        Set(ByVal Value As Int32)
            ' Only a real change marks the case dirty, so setting the same value again does not.
            If Me.LSA4_ <> Value Then
                ParentBO_.MarkDirty = True
                Me.LSA4_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held here only; changing it does not mark the case dirty.
    ''' </summary>
    Private LSAExportType_ As Int32 = 0
    Public Property LSAExportType() As Int32
        Get
            Return Me.LSAExportType_
        End Get
        Set(ByVal value As Int32)
            Me.LSAExportType_ = value
        End Set
    End Property

    ''' <summary>
    ''' Works on a copy so the returned view is separate from the live statement table.
    ''' </summary>
    Public Function GetUniqueStatementDates() As DataView
        Dim DT_ As DataTable = DS_.Tables(Statement_Table_Name).Copy
        ' ToTable with distinct set to True keeps one row per exact date and time value, so two
        ' statements on the same day at different times both appear.
        GetUniqueStatementDates = DT_.DefaultView.ToTable(True, LifeStyleAnalyzer.colStatementDate).DefaultView
        With GetUniqueStatementDates
            .Sort = LifeStyleAnalyzer.colStatementDate
            .AllowNew = False : .AllowEdit = False : .AllowDelete = False
        End With
    End Function

    ''' <summary>
    ''' Shape shared by both report summary methods; GetLSAPrintStatSummaryData adds statement ID
    ''' and date columns to it.
    ''' </summary>
    Private Function GetSummaryTable() As DataTable
        GetSummaryTable = New DataTable("LSAnalysisSummary")
        With GetSummaryTable.Columns
            .Add("BeginBal", System.Type.GetType("System.Double"))
            .Add("EndBal", System.Type.GetType("System.Double"))
            .Add("ExemptIncome", System.Type.GetType("System.Double"))
            .Add("NonExemptIncome", System.Type.GetType("System.Double"))
            .Add("ExemptExp", System.Type.GetType("System.Double"))
            .Add("NonExemptExp", System.Type.GetType("System.Double"))
            .Add("Analysis4", System.Type.GetType("System.String"))
            .Add("Preparer", System.Type.GetType("System.String"))
            .Add("PayorReceiverName", System.Type.GetType("System.String"))
            .Add("DocketNum", System.Type.GetType("System.String"))
            .Add("FileNum", System.Type.GetType("System.String"))
        End With
    End Function
    ''' <summary>
    ''' Sums the amounts of one statement's transactions of the given type and exempt state,
    ''' returning 0 when none match.
    ''' </summary>
    Private Function GetTransTotal(ByVal StatementID As String, ByVal Trans_Type As CDFEnum.TransType, ByVal Exempt As Boolean) As Double
        Dim TransDtRowFilter As String = "", ObjTotAmt As Object = Nothing

        ' CInt puts the enum as a number and CStr turns the flag into True or False, which the
        ' DataTable expression reads as a boolean literal.
        TransDtRowFilter = "StatementID = '" + StatementID + "' AND " + colTransType + " = " & CInt(Trans_Type) & " AND " & LifeStyleAnalyzer.colExemptFlag & " = " + CStr(Exempt)
        ObjTotAmt = Me.Transaction.Compute("Sum(" + LifeStyleAnalyzer.colAmount + ")", TransDtRowFilter)

        ' Sum over no matching rows gives DBNull, which is mapped to 0 before the conversion.
        If IsDBNull(ObjTotAmt) Then
            ObjTotAmt = 0
        End If

        Return CDbl(ObjTotAmt)
    End Function

    ''' <summary>
    ''' Produces a one-row table totalling, over all statements dated in the range, the opening and
    ''' closing balances and exempt and non-exempt income and expense.
    ''' </summary>
    Public Function GetLSASummaryData(ByVal FromDate As Date, ByVal ToDate As Date) As DataTable
        ' Dates are written as MM/dd/yyyy with the invariant culture between # marks so the filter
        ' parser reads them as dates whatever the user's culture; both ends are inclusive at
        ' midnight, so a statement on ToDate with a later time of day is left out.
        Dim dr As DataRow, DateRowFilter As String = "StatementDate >= #" & FromDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# AND StatementDate <= #" & ToDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#", SDTDR As DataRow, ObjDBNull As Object = Nothing
        Dim EXIncome As Double = 0, NONExIncome As Double = 0, EXExp As Double = 0, NONExExp As Double = 0, Analysis4 As String = "", DS As DefaultSettings = ParentBO_.DefaultSettingsBO
        Dim sdv_ As DataView, SDT_ As DataTable = GetSummaryTable(), iCnt As Integer = 0

        ' Statements of every account type count; only the sign of credit card balances differs.
        sdv_ = New DataView(Statement)
        sdv_.RowFilter = DateRowFilter

        ' 1 maps to Payor and 2 maps to Receiver. Any other value, including the default 3, maps to
        ' Joint.
        Select Case LSAnalysis4
            Case 1
                Analysis4 = CDFEnum.LSAnalysisFor.Payor.ToString()
            Case 2
                Analysis4 = CDFEnum.LSAnalysisFor.Receiver.ToString()
            Case Else
                Analysis4 = CDFEnum.LSAnalysisFor.Joint.ToString()
        End Select

        SDTDR = SDT_.NewRow
        ' The row is added at once and filled in below, so the result always has exactly one row,
        ' even when no statement is in range.
        SDT_.Rows.Add(SDTDR)

        'Change Credit card Beg and End balance in postive Amt.
        Dim SelectDT As DataTable = Nothing : SelectDT = sdv_.ToTable()
        ' SelectDT is a copy made by ToTable, so negating card balances below does not change the
        ' stored statements; e.g. a card ending balance of 250 adds -250 to the sum.
        dr = Nothing
        For Each sdr As DataRow In SelectDT.Rows
            dr = Me.AccountName.Rows.Find(sdr.Item(colAcNameID))
            If Not dr Is Nothing AndAlso dr(colAcTypeID) = AccountTypeID.CreditCardAccount.ToString() Then
                sdr(colStatementBeginingBalance) = sdr(colStatementBeginingBalance) * -1
                sdr(colStatementEndingBalance) = sdr(colStatementEndingBalance) * -1
            End If
        Next

        ' With no statements in range the sum is DBNull and the balance is written as 0.
        ObjDBNull = SelectDT.Compute("Sum(" + colStatementBeginingBalance + ")", "")
        If IsDBNull(ObjDBNull) Then
            SDTDR("BeginBal") = 0
        Else
            SDTDR("BeginBal") = CDbl(ObjDBNull)
        End If

        ObjDBNull = SelectDT.Compute("Sum(" + colStatementEndingBalance + ")", "")
        If IsDBNull(ObjDBNull) Then
            SDTDR("EndBal") = 0
        Else
            SDTDR("EndBal") = CDbl(ObjDBNull)
        End If

        ' Transactions are chosen by their statement's date, not by their own transaction date.
        For iCnt = 0 To sdv_.Count - 1
            EXIncome = EXIncome + GetTransTotal(sdv_(iCnt).Item(colStatementID).ToString, CDFEnum.TransType.Income, True)
            NONExIncome = NONExIncome + GetTransTotal(sdv_(iCnt).Item(colStatementID).ToString, CDFEnum.TransType.Income, False)
            EXExp = EXExp + GetTransTotal(sdv_(iCnt).Item(colStatementID).ToString, CDFEnum.TransType.Expense, True)
            NONExExp = NONExExp + GetTransTotal(sdv_(iCnt).Item(colStatementID).ToString, CDFEnum.TransType.Expense, False)
        Next

        SDTDR("ExemptIncome") = EXIncome
        SDTDR("NonExemptIncome") = NONExIncome
        SDTDR("ExemptExp") = EXExp
        SDTDR("NonExemptExp") = NONExExp
        SDTDR("Analysis4") = Analysis4
        ' Preparer comes from the parent's default settings and the names, docket and file numbers
        ' from the parent itself.
        With ParentBO_
            SDTDR("Preparer") = DS.Preparer
            SDTDR("PayorReceiverName") = Common.GetFormattedPayorReceiverName(.Payor.Name, .Receiver.Name)
            SDTDR("DocketNum") = .DocketNum
            SDTDR("FileNum") = .FileNum
        End With

        Return SDT_
    End Function

    ''' <summary>
    ''' Returns the transactions whose statement date is in the range, with each category key
    ''' replaced by its description.
    ''' </summary>
    Public Function GetLSADetailData(ByVal FromDate As Date, ByVal ToDate As Date) As DataTable
        ' The parent() syntax reads the date from each transaction's statement through the
        ' AcStatTransID relation; dates are formatted as in GetLSASummaryData.
        Dim TransDTFilter As String = "parent(AcStatTransID).StatementDate >= #" & FromDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# AND parent(AcStatTransID).StatementDate <= #" & ToDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#", TransDT As DataTable = Nothing

        ' The selected rows come back in a separate table, so writing category text into them
        ' leaves the stored transactions as they were.
        TransDT = ElbeZa.CDF.Enum.Common.SelectIntoDataTable(TransDTFilter, Transaction)

        GetLSADetailData = Nothing
        'Update DataTable Summary Columns
        If TransDT.Rows.Count > 0 Then
            Dim crd As DataRow = Nothing
            ' The category table is fetched only when there are rows to translate, and each
            ' category is looked up by its primary key.
            GetLSADetailData = ParentBO_.GetLSACatogary
            For Each td As DataRow In TransDT.Rows
                crd = GetLSADetailData.Rows.Find(td.Item(colCategory))
                td.Item(colCategory) = crd(colDescription).ToString
            Next
        End If
        ' The return value is the transaction table; the category table assigned to the function
        ' name above is only a lookup.
        Return TransDT
    End Function

#Region "LSA Report"

    ''' <summary>
    ''' Returns one report row per statement of the account, or per the one statement when
    ''' StatementId is not Guid.Empty, each with its balances and income and expense totals.
    ''' </summary>
    Public Function GetLSAPrintStatSummaryData(ByVal ActNameID As Guid, ByVal StatementId As Guid) As DataTable
        Dim FilterData As String = colAcNameID & "= '" & ActNameID.ToString & "' "

        ' Guid.Empty means all statements of the account.
        If StatementId <> Guid.Empty Then
            FilterData += "AND " & colStatementID & "= '" & StatementId.ToString & "'"
        End If

        ' No sort is set, so rows follow the statement table's order.
        Dim sdv_ As New DataView(Statement)
        sdv_.RowFilter = FilterData

        Dim sdr As DataRow, BegBalAmt As Double = 0, EndBalAmt As Double = 0, EXExp As Double = 0, NONExExp As Double = 0, dr As DataRow, i As Int32
        Dim SDT_ As DataTable = GetSummaryTable, SelectDT As DataTable, Analysis4 As String = ""
        Dim ACDR As DataRow = Nothing

        'Add More Columns
        With SDT_.Columns
            .Add(colStatementID, System.Type.GetType("System.Guid"))
            .Add(colStatementDate, System.Type.GetType("System.DateTime"))
        End With

        Select Case LSAnalysis4
            Case 1
                Analysis4 = CDFEnum.LSAnalysisFor.Payor.ToString()
            Case 2
                Analysis4 = CDFEnum.LSAnalysisFor.Receiver.ToString()
            Case Else
                Analysis4 = CDFEnum.LSAnalysisFor.Joint.ToString()
        End Select

        'Change Credit card Beg and End balance in postive Amt.
        SelectDT = sdv_.ToTable()
        sdr = Nothing : dr = Nothing : ACDR = Nothing
        ' Each statement's four totals come from GetTransTotal: exempt and non-exempt income, then
        ' exempt and non-exempt expense.
        For i = 0 To SelectDT.Rows.Count - 1
            sdr = SelectDT.Rows(i)
            ' Despite their names, BegBalAmt and EndBalAmt hold the exempt and non-exempt income
            ' totals written below.
            BegBalAmt = Me.GetTransTotal(sdr.Item(colStatementID).ToString, CDFEnum.TransType.Income, True)
            EndBalAmt = Me.GetTransTotal(sdr.Item(colStatementID).ToString, CDFEnum.TransType.Income, False)
            EXExp = Me.GetTransTotal(sdr.Item(colStatementID).ToString, CDFEnum.TransType.Expense, True)
            NONExExp = Me.GetTransTotal(sdr.Item(colStatementID).ToString, CDFEnum.TransType.Expense, False)

            dr = SDT_.NewRow
            ' Card balances are negated on the ToTable copy only, as in GetLSASummaryData.
            ACDR = Me.AccountName.Rows.Find(sdr.Item(colAcNameID))
            If Not ACDR Is Nothing AndAlso ACDR(colAcTypeID) = AccountTypeID.CreditCardAccount.ToString() Then
                sdr(colStatementBeginingBalance) = sdr(colStatementBeginingBalance) * -1
                sdr(colStatementEndingBalance) = sdr(colStatementEndingBalance) * -1
            End If

            ' Statement ID and date let the report match these summary rows with the detail rows
            ' from GetLSAPrintStatDetailData.
            dr(colStatementID) = sdr(colStatementID)
            dr(colStatementDate) = sdr(colStatementDate)

            dr("BeginBal") = sdr(colStatementBeginingBalance)
            dr("EndBal") = sdr(colStatementEndingBalance)
            dr("ExemptIncome") = BegBalAmt
            dr("NonExemptIncome") = EndBalAmt
            dr("ExemptExp") = EXExp
            dr("NonExemptExp") = NONExExp
            dr("Analysis4") = Analysis4

            With ParentBO_
                dr("Preparer") = ParentBO_.DefaultSettingsBO.Preparer
                dr("PayorReceiverName") = Common.GetFormattedPayorReceiverName(.Payor.Name, .Receiver.Name)
                dr("DocketNum") = .DocketNum
                dr("FileNum") = .FileNum
            End With

            'Add Rows to Summary Data Table
            SDT_.Rows.Add(dr)
        Next
        ' Empty when the account has no statements that match the filter.
        Return SDT_
    End Function

    ''' <summary>
    ''' Returns the account's transactions, or only one statement's when StatementId is not
    ''' Guid.Empty, with category keys replaced by descriptions.
    ''' </summary>
    Public Function GetLSAPrintStatDetailData(ByVal ActNameID As Guid, ByVal StatementId As Guid) As DataTable
        Dim TransDT As DataTable = Nothing
        ' The account is reached through each transaction's statement via the AcStatTransID
        ' relation.
        Dim TransDTFilter As String = "parent(AcStatTransID).AccountNameID = '" & ActNameID.ToString & "' "

        If StatementId <> Guid.Empty Then
            TransDTFilter += "AND parent(AcStatTransID).StatementID = '" & StatementId.ToString & "'"
        End If

        ' A separate table is returned, so the category text written below does not change the
        ' stored transactions.
        TransDT = ElbeZa.CDF.Enum.Common.SelectIntoDataTable(TransDTFilter, Transaction)

        GetLSAPrintStatDetailData = Nothing
        'Update DataTable Summary Columns
        If TransDT.Rows.Count > 0 Then
            Dim crd As DataRow = Nothing
            ' Translation works as in GetLSADetailData: each category key is looked up by primary
            ' key in the parent's category table.
            GetLSAPrintStatDetailData = ParentBO_.GetLSACatogary
            For Each td As DataRow In TransDT.Rows
                crd = GetLSAPrintStatDetailData.Rows.Find(td.Item(colCategory))
                td.Item(colCategory) = crd(colDescription).ToString
            Next
        End If
        ' The transaction table is returned, empty when nothing matched; the category table is
        ' only used for the lookup.
        Return TransDT
    End Function
#End Region

End Class
