' Gathers the ledger side of a purchase case. It owns a Transactions object that holds deposit and
' payment rows, along with a sub-account number and a version number, and turns these into report
' data, field values, a text export and XML. Its report table is filled from the parent Purchase
' each time ClientDataTable is read, while GetFieldData, ExportToTrust and Save all read the
' transaction rows through TransBO_. Setting SubAccountNum or VersionNumber to a different value
' marks the shared CaseManager dirty. Save expects CaseManager's TextWriter to be open where a
' ledger element belongs, and it closes every element it opens.
Option Strict Off
Option Explicit On 

Imports System.Data
Imports System.Math
Imports System.IO

Public Class Ledger

#Region " Constants "

    Private Const colFileNum As String = "FileNum"
    Private Const colSettlementDate As String = "SettlementDate"
    Private Const colFundingDate As String = "FundingDate"
    Private Const colClientID As String = "ClientID"
    Private Const colBorrower1 As String = "Borrower1"
    Private Const colBorrower2 As String = "Borrower2"
    Private Const colSeller1 As String = "Seller1"
    Private Const colSeller2 As String = "Seller2"
    Private Const colPropAddress As String = "PAddress"
    Private Const colPropCity As String = "PCity"
    Private Const colPropState As String = "PState"
    Private Const colPropZip As String = "PZip"
    Private Const colSubAcctNo As String = "subAcctNo"
    Private Const colDepCnt As String = "DepCnt"
    Private Const colDepAmt As String = "DepAmt"
    Private Const colPayCnt As String = "PayCnt"
    Private Const colPayAmt As String = "PayAmt"
    Private Const colDiffAmt As String = "DiffAmt"
#End Region

    ''' <summary>
    ''' Written as the versionNumber attribute by Save, and stays "201" until VersionNumber is set.
    ''' </summary>
    Private versionNumber_ As String = "201"

    'Data Values
    Private DepositCnt As String = "DCnt"
    ''' <summary>
    ''' These strings and DiffAmt below are the only tags GetFieldData accepts; any other tag makes
    ''' it throw.
    ''' </summary>
    Private DepositTot As String = "DTot"
    Private PaymentCnt As String = "PCnt"
    Private PaymentTot As String = "PTot"
    Private DiffAmt As String = "Diff"
    Private CaseManager_ As CaseManager
    Private ParentBO_ As Purchase
    ''' <summary>
    ''' Holds only the Transactions table; the Client report table is kept apart in ClientDT_.
    ''' </summary>
    Private dsetLedger_ As DataSet
    Private WithEvents TransBO_ As Transactions

    Private SubAcctNo_ As String = ""
    ''' <summary>
    ''' WithEvents lets ClientDT__TableNewRow give each new report row its Guid key.
    ''' </summary>
    Private WithEvents ClientDT_ As System.Data.DataTable

    ''' <summary>
    ''' Parent's Manager is copied before the tables are built, so it must already be set.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        CaseManager_ = Parent.Manager
        ParentBO_ = Parent
        InitDataSet()
    End Sub
#Region " BO Properties "

    Public ReadOnly Property GetDataSet() As DataSet
        Get
            Return dsetLedger_
        End Get
    End Property
#End Region

#Region "Report Data Table "

    ''' <summary>
    ''' Each read builds a row from the parent's current values, appends it and commits it, so the
    ''' table gains one row per read.
    ''' </summary>
    Public ReadOnly Property ClientDataTable() As System.Data.DataTable
        Get
            LoadReportData()
            Return ClientDT_
        End Get
    End Property
#End Region

#Region " Sub BOs "
    ''' <summary>
    '''  BO: Case.Ledger.Transactions
    ''' </summary>
    Public ReadOnly Property Transactions() As Transactions
        Get
            Return TransBO_
        End Get
    End Property
#End Region

    Public Property SubAccountNum() As String
        Get
            Return SubAcctNo_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks the case dirty; assigning the same value leaves the dirty
            ' flag alone.
            If SubAcctNo_ <> Value Then
                CaseManager_.MarkDirty = True
                SubAcctNo_ = Value
            End If
        End Set
    End Property

    Public Property VersionNumber() As String
        Get
            Return versionNumber_
        End Get
        Set(ByVal Value As String)
            If versionNumber_ <> Value Then
                CaseManager_.MarkDirty = True
                versionNumber_ = Value
            End If
        End Set
    End Property

    Private Sub InitDataSet()
        ' Create and configure the Data Table and add it to the dataset
        dsetLedger_ = New DataSet
        CreateReportTable()

        ' The Transactions object is given the Purchase, not this Ledger, and its table becomes
        ' the only table in the dataset.
        TransBO_ = New Transactions(ParentBO_)
        dsetLedger_.Tables.Add(TransBO_.DataTable)
    End Sub

    ''' <summary>
    ''' The Client table is keyed on a Guid column. Settlement and funding dates are stored as text,
    ''' so a missing date can be DBNull while a present one carries the formatted date.
    ''' </summary>
    Private Sub CreateReportTable()
        Dim coll(0) As DataColumn
        ClientDT_ = New System.Data.DataTable("Client")
        With ClientDT_.Columns
            coll(0) = .Add(colClientID, System.Type.GetType("System.Guid"))
            .Add(colFileNum, System.Type.GetType("System.String"))
            .Add(colSettlementDate, System.Type.GetType("System.String"))
            .Add(colFundingDate, System.Type.GetType("System.String"))
            .Add(colBorrower1, System.Type.GetType("System.String"))
            .Add(colBorrower2, System.Type.GetType("System.String"))
            .Add(colSeller1, System.Type.GetType("System.String"))
            .Add(colSeller2, System.Type.GetType("System.String"))
            .Add(colPropAddress, System.Type.GetType("System.String"))
            .Add(colPropCity, System.Type.GetType("System.String"))
            .Add(colPropState, System.Type.GetType("System.String"))
            .Add(colPropZip, System.Type.GetType("System.String"))
            .Add(colSubAcctNo, System.Type.GetType("System.String"))
            .Add(colDepCnt, System.Type.GetType("System.Int32"))
            .Add(colDepAmt, System.Type.GetType("System.Double"))
            .Add(colPayCnt, System.Type.GetType("System.Int32"))
            .Add(colPayAmt, System.Type.GetType("System.Double"))
            .Add(colDiffAmt, System.Type.GetType("System.Double"))
        End With
        ClientDT_.PrimaryKey = coll
    End Sub

    Private Sub LoadReportData()
        ' NewRow raises TableNewRow, so the ClientID key is already filled before any other column
        ' is set here.
        Dim row As DataRow = ClientDT_.NewRow
        With ParentBO_
            row.Item(colFileNum) = .GroupB.FileNum

            With .SettlementAgent
                ' Date.MinValue stands for no date. It is kept when the date is flagged absent and
                ' also when the stored date equals it, and either way the column becomes DBNull.
                ' CStr formats a present date by the current culture.
                Dim dtSettlement As Date = Date.MinValue
                If .SettlementDateExists Then dtSettlement = CType(.SettlementDate, Date)
                If dtSettlement = Date.MinValue Then
                    row.Item(colSettlementDate) = System.DBNull.Value
                Else
                    row.Item(colSettlementDate) = CStr(dtSettlement)
                End If

                Dim dtFunding As Date = Date.MinValue
                If .FundingDateExists Then dtFunding = CType(.FundingDate, Date)
                If dtFunding = Date.MinValue Then
                    row.Item(colFundingDate) = System.DBNull.Value
                Else
                    row.Item(colFundingDate) = CStr(dtFunding)
                End If
            End With

            row.Item(colBorrower1) = .Borrower.Name1
            row.Item(colBorrower2) = .Borrower.Name2
            row.Item(colSeller1) = .Seller.Name1
            row.Item(colSeller2) = .Seller.Name2

            With .PropertyLocation.Address
                row.Item(colPropAddress) = .Address1
                row.Item(colPropCity) = .City
                row.Item(colPropState) = .State
                row.Item(colPropZip) = .Zip
            End With

            row.Item(colSubAcctNo) = SubAccountNum
        End With

        ' AcceptChanges leaves the new row Unchanged, so report consumers see no pending edits.
        ClientDT_.Rows.Add(row)
        ClientDT_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Writes a fixed layout: borrower name, property address line and seller name, then a blank
    ''' line, then exactly five deposit slots, then every payment. With two deposits, two lines are
    ''' written and three blank lines fill the remaining slots; deposits past the fifth are left
    ''' out.
    ''' </summary>
    Public Sub ExportToTrust(ByVal FileName As String)
        Using sWriter As StreamWriter = File.CreateText(FileName)
            sWriter.WriteLine(ParentBO_.Borrower.Name1)
            sWriter.WriteLine(ParentBO_.PropertyLocation.Address.Address1)
            sWriter.WriteLine(ParentBO_.Seller.Name1)
            sWriter.WriteLine()

            Dim cnt As Int32 = 0
            Dim rowDep As DataRow
            For Each rowDep In TransBO_.GetTransactionData(Constants.TransType.Deposit).Rows
                cnt += 1
                sWriter.WriteLine(GetRowTextData(rowDep))
                If cnt >= 5 Then Exit For
            Next

            'Fill in the blank spaces  
            Dim f As Int32
            For f = 1 To (5 - cnt)
                sWriter.WriteLine()
            Next

            Dim rowPay As DataRow
            For Each rowPay In TransBO_.GetTransactionData(Constants.TransType.Payment).Rows
                sWriter.WriteLine(GetRowTextData(rowPay))
            Next

            ' The Using block disposes the writer as well, so the file is closed even if a write
            ' throws.
            sWriter.Flush()
            sWriter.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Default property keyed by tag. Counts come from fresh filtered copies of the transactions
    ''' and amounts from GetTotal, formatted with grouping, two decimals and parentheses for
    ''' negatives. With deposits of 1000 and payments of 1250.5, "Diff" gives "(250.50)". A valid
    ''' tag always sets ReturnValue, so only an unmatched tag reaches the exception.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim ReturnValue As String = Nothing
            Dim Deposit As Double = 0
            Dim Payment As Double = 0
            Select Case FieldName
                Case DepositCnt
                    ReturnValue = CStr(TransBO_.GetTransactionData(Constants.TransType.Deposit).Rows.Count)
                Case PaymentCnt
                    ReturnValue = CStr(TransBO_.GetTransactionData(Constants.TransType.Payment).Rows.Count)
                Case DepositTot
                    Deposit = GetTotal(Constants.TransType.Deposit)
                    ReturnValue = Format(Deposit, "#,##0.00;(#,##0.00)")
                Case PaymentTot
                    Payment = GetTotal(Constants.TransType.Payment)
                    ReturnValue = Format(Payment, "#,##0.00;(#,##0.00)")
                Case DiffAmt
                    Deposit = GetTotal(Constants.TransType.Deposit)
                    Payment = GetTotal(Constants.TransType.Payment)
                    ReturnValue = Format(Deposit - Payment, "#,##0.00;(#,##0.00)")
            End Select
            If ReturnValue Is Nothing Then
                Throw New Exception("Led." & FieldName & " Not an valid field tag.")
            Else
                Return ReturnValue
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sums the raw amount of each row of that type. UpdateTotals in Transactions instead adds
    ''' absolute values rounded to cents, so the two can differ for negative or sub-cent amounts.
    ''' With no rows the result is 0.
    ''' </summary>
    Private Function GetTotal(ByVal Value As Constants.TransType) As Double
        Dim Total As Double = 0
        Dim rowTrans As DataRow
        For Each rowTrans In TransBO_.GetTransactionData(Value).Rows
            Total += rowTrans("amount")
        Next
        Return Total
    End Function

    ''' <summary>
    ''' Builds one fixed-width export line. The date is formatted dd-MMM-yy. Payee and memo are
    ''' trimmed, then cut or left-aligned to 30 characters; refNum is right-aligned to 6, and the
    ''' amount as 0.00 is right-aligned to 12. A refNum of "1234" becomes "  1234" and an amount of
    ''' 1500 becomes "     1500.00". A text longer than its width keeps only its first characters.
    ''' </summary>
    Private Function GetRowTextData(ByVal row As DataRow) As String
        Dim rowData As String = ""
        Dim strValue As String = ""
        Dim dtValue As Date = CDate(row("transDate"))
        rowData = Format(dtValue, "dd-MMM-yy")
        strValue = CStr(row("payee") & "")
        ' Length is tested after trimming, so surrounding spaces never count toward the
        ' 30-character limit.
        If strValue.Trim.Length >= 30 Then
            strValue = strValue.Trim.Substring(0, 30)
        Else
            strValue = strValue.Trim.PadRight(30)
        End If
        rowData &= strValue
        strValue = CStr(row("memo") & "")
        If strValue.Trim.Length >= 30 Then
            strValue = strValue.Trim.Substring(0, 30)
        Else
            strValue = strValue.Trim.PadRight(30)
        End If
        rowData &= strValue
        strValue = CStr(row("refNum") & "")
        If strValue.Trim.Length >= 6 Then
            strValue = strValue.Trim.Substring(0, 6)
        Else
            strValue = strValue.Trim.PadLeft(6)
        End If
        rowData &= strValue
        strValue = Format(row("amount"), "0.00")
        If strValue.Trim.Length >= 12 Then
            strValue = strValue.Trim.Substring(0, 12)
        Else
            strValue = strValue.Trim.PadLeft(12)
        End If
        rowData &= strValue

        Return rowData
    End Function

    ''' <summary>
    ''' Fires for every NewRow on the report table and gives each row a new Guid primary key.
    ''' </summary>
    Private Sub ClientDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles ClientDT_.TableNewRow
        With e.Row
            .Item(colClientID) = Guid.NewGuid
        End With
    End Sub

#Region " Data I/O "
    ''' <summary>
    ''' Writes a ledger element with subAcctNum and versionNumber attributes, then a transactions
    ''' element holding one transaction element per row of the live table. Null optional columns
    ''' become empty attributes, and the stateID column is written under the name state.
    ''' </summary>
    Public Sub Save()
        CaseManager_.TextWriter.WriteStartElement("ledger")

        'Add Attributes
        CaseManager_.TextWriter.WriteAttributeString("subAcctNum", SubAccountNum)
        CaseManager_.TextWriter.WriteAttributeString("versionNumber", versionNumber_)

        'Create transaction table
        CaseManager_.TextWriter.WriteStartElement("transactions")
        Dim row As DataRow
        For Each row In TransBO_.DataTable.Rows
            CaseManager_.TextWriter.WriteStartElement("transaction")

            CaseManager_.TextWriter.WriteAttributeString("amount", CStr(row.Item("amount")))
            CaseManager_.TextWriter.WriteAttributeString("transType", CStr(row.Item("transType")))
            CaseManager_.TextWriter.WriteAttributeString("transId", row.Item("transId").ToString)
            ' A set flag is written as its Boolean text; a false flag is written as an empty
            ' attribute.
            If CType(row.Item("wireFlag"), Boolean) Then
                CaseManager_.TextWriter.WriteAttributeString("wireFlag", row.Item("wireFlag").ToString)
            Else
                CaseManager_.TextWriter.WriteAttributeString("wireFlag", "")
            End If

            CaseManager_.TextWriter.WriteAttributeString("transDate", CStr(row.Item("transDate")))
            If row.IsNull("refNum") Then
                CaseManager_.TextWriter.WriteAttributeString("refNum", "")
            Else
                CaseManager_.TextWriter.WriteAttributeString("refNum", CStr(row.Item("refNum")))
            End If
            If row.IsNull("payee") Then
                CaseManager_.TextWriter.WriteAttributeString("payee", "")
            Else
                CaseManager_.TextWriter.WriteAttributeString("payee", CStr(row.Item("payee")))
            End If
            If row.IsNull("memo") Then
                CaseManager_.TextWriter.WriteAttributeString("memo", "")
            Else
                CaseManager_.TextWriter.WriteAttributeString("memo", CStr(row.Item("memo")))
            End If
            If row.IsNull("address1") Then
                CaseManager_.TextWriter.WriteAttributeString("address1", "")
            Else
                CaseManager_.TextWriter.WriteAttributeString("address1", CStr(row.Item("address1")))
            End If
            If row.IsNull("address2") Then
                CaseManager_.TextWriter.WriteAttributeString("address2", "")
            Else
                CaseManager_.TextWriter.WriteAttributeString("address2", CStr(row.Item("address2")))
            End If
            If row.IsNull("city") Then
                CaseManager_.TextWriter.WriteAttributeString("city", "")
            Else
                CaseManager_.TextWriter.WriteAttributeString("city", CStr(row.Item("city")))
            End If
            If row.IsNull("stateID") Then
                CaseManager_.TextWriter.WriteAttributeString("state", "")
            Else
                CaseManager_.TextWriter.WriteAttributeString("state", CStr(row.Item("stateID")))
            End If
            If row.IsNull("zip") Then
                CaseManager_.TextWriter.WriteAttributeString("zip", "")
            Else
                CaseManager_.TextWriter.WriteAttributeString("zip", CStr(row.Item("zip")))
            End If

            CaseManager_.TextWriter.WriteEndElement()
        Next

        ' Closes transactions and then ledger, matching the two start elements above.
        CaseManager_.TextWriter.WriteEndElement()
        CaseManager_.TextWriter.WriteEndElement()
    End Sub
#End Region
End Class
