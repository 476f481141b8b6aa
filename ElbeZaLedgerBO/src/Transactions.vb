' Keeps a ledger's transactions in an in-memory DataTable, mirrors them to transaction nodes in
' the parent ledger's data provider, and keeps deposit and payment totals on the parent's client
' row. LoadData must run first. It either reads every existing transaction node into accepted
' rows, or builds the ledger and transactions nodes, runs a HUD or REF importer and saves through
' Update. Update walks the table's pending changes, validates added and modified rows and writes
' them as node properties through SetData. It then removes nodes for the IDs it is given, writes
' the file, accepts the changes and recomputes the totals. SaveToCache does the same validation
' and row deletes but leaves new nodes, the file write, acceptance and totals to a later Update.
Imports System.Xml

Public Class Transactions
    ''' <summary>
    ''' Stored as Int32 in the transType column and written to nodes as its number, so Deposit is
    ''' "1" and Payment is "2".
    ''' </summary>
    Enum TransType
        Deposit = 1
        Payment = 2
    End Enum
    ''' <summary>
    ''' Amounts go through this format before they are written or totalled, so 12.5 becomes "12.50".
    ''' </summary>
    Public Const CurrencyFormat As String = "0.00"
    Private Const CurrLedgerVersion As Integer = 201
    ''' <summary>
    ''' Enforced twice: as the column MaxLength, which rejects longer values, and by the truncation
    ''' applied on load, so loaded text never trips the limit.
    ''' </summary>
    Friend Const Max_Payee_Length As Integer = 40
    Friend Const Max_Memo_Length As Integer = 40
    Friend Const LedgerUri As String = "ledger"
    ''' <summary>
    ''' Both URIs are relative and are always prefixed with the parent's UriPrefix; each transaction
    ''' node sits directly under TransUri.
    ''' </summary>
    Friend Const TransUri As String = "ledger/transactions"

    Private Const TransNodeUri As String = "transaction"
    ''' <summary>
    ''' Used to build a "name=&lt;uri&gt;" criterion that addresses a node just returned by
    ''' createNode, before it has any transId property to match on.
    ''' </summary>
    Private Const NodeName As String = "name"
    Private Const TransactionsColUri As String = "transactions"

    Private Const colVersionNumber As String = "versionNumber"
    ''' <summary>
    ''' Column names double as node attribute names, except the state column: it is stateID in the
    ''' table but the attribute is read and written as "state".
    ''' </summary>
    Public Const colTransID As String = "transId"
    Public Const colTransType As String = "transType"
    Public Const colWireFlag As String = "wireFlag"
    Public Const colTransDate As String = "transDate"
    Public Const colRefNum As String = "refNum"
    Public Const colAmount As String = "amount"
    Public Const colPayee As String = "payee"
    Public Const colAddress1 As String = "address1"
    Public Const colAddress2 As String = "address2"
    Public Const colCity As String = "city"
    Public Const colState As String = "stateID"
    Public Const colZip As String = "zip"
    Public Const colMemo As String = "memo"

    ''' <summary>
    ''' Declared WithEvents so that TransDT__TableNewRow fills defaults in every row made by NewRow,
    ''' including rows built during load.
    ''' </summary>
    Private WithEvents TransDT_ As DataTable
    Private ParentBO_ As Ledger
    ''' <summary>
    ''' True only while CreateNewLedger runs, so rows the importers produce pass ValidateData
    ''' without a payee; the Finally block resets it.
    ''' </summary>
    Private ByPassPayeeNameValidation As Boolean = False

    Public Sub New(ByVal Parent As Ledger)
        ParentBO_ = Parent
        InitDataSet()
    End Sub

    ''' <summary>
    ''' Returns the live table, so callers' edits become pending changes that Update or SaveToCache
    ''' later process.
    ''' </summary>
    Public Function DataTable() As DataTable
        Return TransDT_
    End Function
    Private Sub InitDataSet()
        TransDT_ = New DataTable("Transactions")
        InitColumns(TransDT_)
    End Sub
    Private Sub InitColumns(ByVal DT As DataTable)
        Dim colPK(0) As DataColumn
        Dim TransCol As DataColumn
        With DT.Columns
            ' transId is the primary key, so Update can locate rows with Rows.Find, and adding a
            ' second row with the same ID throws.
            colPK(0) = .Add(colTransID, Type.GetType("System.Guid"))
            .Add(colTransType, Type.GetType("System.Int32"))
            .Add(colWireFlag, Type.GetType("System.Boolean"))
            .Add(colTransDate, Type.GetType("System.DateTime"))
            .Add(colRefNum, Type.GetType("System.String"))
            .Add(colAmount, Type.GetType("System.Double"))
            TransCol = .Add(colPayee, Type.GetType("System.String"))
            TransCol.MaxLength = Max_Payee_Length
            .Add(colAddress1, Type.GetType("System.String"))
            .Add(colAddress2, Type.GetType("System.String"))
            .Add(colCity, Type.GetType("System.String"))
            TransCol = .Add(colState, Type.GetType("System.String"))
            TransCol.MaxLength = 2
            .Add(colZip, Type.GetType("System.String"))
            TransCol = .Add(colMemo, Type.GetType("System.String"))
            TransCol.MaxLength = Max_Memo_Length
        End With
        DT.PrimaryKey = colPK
    End Sub
    ''' <summary>
    ''' The presence of the ledger node under the prefix decides whether transactions are read or a
    ''' new ledger is built.
    ''' </summary>
    Friend Sub LoadData()
        If ParentBO_.HUDDATAPROVIDER.isNodeExist(ParentBO_.UriPrefix & LedgerUri) Then
            LoadExistingLedgerData()
        Else
            CreateNewLedger()
        End If
    End Sub
    Private Sub CreateNewLedger()
        Dim NewNodeURI As String
        Dim LedgerDataImporter As HudLedgerCreator
        Dim RefLedgerDataImporter As RefLedgerCreator
        Try
            ' Set before the importers run; they work on the parent, and the final Update
            ' validates whatever rows are pending.
            ByPassPayeeNameValidation = True
            Select Case ParentBO_.GetFileType
                Case Ledger.FileType.HUD, Ledger.FileType.REF
                    '''HUD or REF
                    NewNodeURI = ParentBO_.HUDDATAPROVIDER.createNode(LedgerUri, ParentBO_.UriPrefix & "")
                    ' The "name=<uri>" criterion picks the ledger node just created and stamps it
                    ' with the current ledger version.
                    ParentBO_.HUDDATAPROVIDER.setNodePropertyByCriterion(ParentBO_.UriPrefix & "", NodeName & "=" & NewNodeURI, colVersionNumber, CurrLedgerVersion.ToString)
                    ' Creates the transactions collection under the ledger, which is the node
                    ' TransUri addresses from then on.
                    NewNodeURI = ParentBO_.HUDDATAPROVIDER.createNode(TransactionsColUri, ParentBO_.UriPrefix & LedgerUri)
                    If ParentBO_.GetFileType = Ledger.FileType.HUD Then
                        LedgerDataImporter = New HudLedgerCreator(ParentBO_)
                        LedgerDataImporter.StartImport()
                    Else
                        RefLedgerDataImporter = New RefLedgerCreator(ParentBO_)
                        RefLedgerDataImporter.StartImport()
                    End If
                    ' Called with Nothing, so nothing is deleted: pending rows are saved, the file
                    ' is written, changes are accepted and the totals are set.
                    ParentBO_.Transactions.Update(Nothing)
                Case Else
                    Throw New Exception("Invalid file type.")
            End Select
        Catch ex As Exception
            ' Drops any rows added before the failure so the table does not keep a partial import,
            ' then rethrows the original exception.
            TransDT_.RejectChanges()
            Throw
        Finally
            ByPassPayeeNameValidation = False
        End Try
    End Sub
    Private Sub LoadExistingLedgerData()
        Dim Index, TransCount As Long
        Dim TempDoc As XmlDocument
        Dim TypeConst As TransType
        Dim DR As DataRow
        Dim NodeData As String
        NodeData = "" '''empty
        ' Each child node is fetched by index as an XML string and parsed; its root element
        ' carries one attribute per column, and each attribute read must be present because .Value
        ' is taken from the lookup directly.
        TransCount = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(ParentBO_.UriPrefix & TransUri)
        For Index = 0 To TransCount - 1
            NodeData = ""
            NodeData = ParentBO_.HUDDATAPROVIDER.getChildNodeByIndex(ParentBO_.UriPrefix & TransUri, CInt(Index))
            TempDoc = ElbeZa.Ledger.BO.Main.getNodeAsXmlDoc(NodeData)
            ' NewRow raises TableNewRow, so defaults are set first and then overwritten by the
            ' node's attributes below.
            DR = TransDT_.NewRow
            With TempDoc.ChildNodes(0) '''property node(root)
                DR(colTransID) = .Attributes(colTransID).Value
                ' The cast accepts any numeric text, so a value such as "3" gets through and is
                ' caught by Case Else, which stops the whole load.
                TypeConst = CType(.Attributes(colTransType).Value, TransType)
                Select Case TypeConst
                    Case TransType.Deposit
                        DR(colTransType) = TransType.Deposit
                    Case TransType.Payment
                        DR(colTransType) = TransType.Payment
                    Case Else
                        '''invalid trans type
                        Throw New Exception("Invalid transaction type.")
                End Select
                ' Stored unsigned: an amount attribute of "-25.00" loads as 25, and the type
                ' column alone gives the sign.
                DR(colAmount) = Math.Abs(CDbl(.Attributes(colAmount).Value))
                ' An empty flag means False, matching SetData, which writes "" for a False wire
                ' flag.
                If String.IsNullOrEmpty(.Attributes(colWireFlag).Value) Then
                    DR(colWireFlag) = False
                Else
                    DR(colWireFlag) = .Attributes(colWireFlag).Value
                End If
                ' An empty date leaves the default date set by the TableNewRow handler in place.
                If Not String.IsNullOrEmpty(.Attributes(colTransDate).Value) Then
                    DR(colTransDate) = .Attributes(colTransDate).Value
                End If
                If Not String.IsNullOrEmpty(.Attributes(colRefNum).Value) Then
                    DR(colRefNum) = .Attributes(colRefNum).Value
                End If
                If Not String.IsNullOrEmpty(.Attributes(colPayee).Value) Then
                    ' The value is trimmed before it is cut, so a payee that is 45 characters
                    ' after trimming keeps its first 40.
                    If .Attributes(colPayee).Value.Trim.Length > Max_Payee_Length Then
                        DR(colPayee) = .Attributes(colPayee).Value.Trim.Substring(0, Max_Payee_Length)
                    Else
                        DR(colPayee) = .Attributes(colPayee).Value.Trim
                    End If
                End If
                If Not String.IsNullOrEmpty(.Attributes(colMemo).Value) Then
                    If .Attributes(colMemo).Value.Trim.Length > Max_Memo_Length Then
                        DR(colMemo) = .Attributes(colMemo).Value.Trim.Substring(0, Max_Memo_Length)
                    Else
                        DR(colMemo) = .Attributes(colMemo).Value.Trim
                    End If
                End If
                If Not String.IsNullOrEmpty(.Attributes(colAddress1).Value) Then
                    DR(colAddress1) = .Attributes(colAddress1).Value
                End If
                If Not String.IsNullOrEmpty(.Attributes(colAddress2).Value) Then
                    DR(colAddress2) = .Attributes(colAddress2).Value
                End If
                If Not String.IsNullOrEmpty(.Attributes(colCity).Value) Then
                    DR(colCity) = .Attributes(colCity).Value
                End If
                ' State is read from the "state" attribute into the stateID column, which is
                ' limited to 2 characters.
                If Not String.IsNullOrEmpty(.Attributes("state").Value) Then
                    DR(colState) = .Attributes("state").Value
                End If
                If Not String.IsNullOrEmpty(.Attributes(colZip).Value) Then
                    DR(colZip) = .Attributes(colZip).Value
                End If
            End With
            ' After the loop every loaded row is accepted, so it starts Unchanged and the first
            ' Update writes nothing for it.
            TransDT_.Rows.Add(DR)
        Next
        '''mark loaded
        TransDT_.AcceptChanges()
        '''set totals
        UpdateTotals()
    End Sub
    ''' <summary>
    ''' Cache mode: validates pending rows and applies deletes, but creates no nodes and leaves
    ''' every change pending for the next Update.
    ''' </summary>
    Public Sub SaveToCache(ByVal TransID() As Guid)
        Update(TransID, False)
    End Sub
    Public Sub Update(ByVal TransID() As Guid)
        Update(TransID, True)
    End Sub

    ''' <summary>
    ''' Reverts everything since the last AcceptChanges, including work stored through SaveToCache,
    ''' because cache mode never accepts.
    ''' </summary>
    Public Sub CancelChanges()
        TransDT_.RejectChanges()
    End Sub

    Private Sub Update(ByVal TransID() As Guid, ByVal SaveDataToFile As Boolean)
        Dim Changes As DataTable
        Dim Ret As Integer
        Dim NewTransURI As String
        Dim Row As DataRow
        Try
            ' GetChanges returns a copy holding only changed rows, or Nothing when there are none;
            ' deleted rows appear in it but match no case below.
            Changes = TransDT_.GetChanges
            If Not Changes Is Nothing Then
                For Each Row In Changes.Rows
                    Select Case Row.RowState
                        Case DataRowState.Added, DataRowState.Detached
                            '''clone code needs to validate data(careful here, can have pending deletes)
                            ValidateData(Row)
                            If SaveDataToFile Then
                                ' An empty URI from createNode is treated as failure.
                                NewTransURI = ParentBO_.HUDDATAPROVIDER.createNode(TransNodeUri, ParentBO_.UriPrefix & TransUri)
                                If String.IsNullOrEmpty(NewTransURI) Then
                                    Throw New Exception("Error adding transaction.")
                                Else
                                    ' New nodes are addressed by name because they have no transId
                                    ' yet; SetData writes transId first, so later saves can
                                    ' address the node by ID.
                                    SetData(NodeName & "=" & NewTransURI, Row)
                                End If
                            End If
                        Case DataRowState.Modified
                            ValidateData(Row)
                            If SaveDataToFile Then
                                ' Modified rows already have a node, so they are matched by their
                                ' transId property.
                                SetData(colTransID & "=" & Row(colTransID).ToString, Row)
                            End If
                    End Select
                Next
            End If
            '''process deletes
            If Not TransID Is Nothing Then
                Dim I As Integer
                For I = 0 To TransID.Length - 1
                    ' Looked up in the live table by primary key; an ID with no matching row is
                    ' skipped without error.
                    Row = TransDT_.Rows.Find(TransID(I))
                    If Not Row Is Nothing Then
                        ' Runs in cache mode too; writeHUD and AcceptChanges below are skipped
                        ' when SaveDataToFile is False.
                        If Row.RowState = DataRowState.Added Then
                            ' A row still pending from the cache has no node to remove yet.
                            Ret = 0
                        Else
                            ' A nonzero return from removeChildNode is treated as failure.
                            Ret = ParentBO_.HUDDATAPROVIDER.removeChildNode(ParentBO_.UriPrefix & TransUri, TransNodeUri, colTransID & "=" & Row(colTransID).ToString)
                        End If
                        If Ret <> 0 Then
                            Throw New Exception("Error deleting transaction.")
                        Else
                            '''remove
                            Row.Delete()
                        End If
                    End If
                Next
            End If
            '''save
            If SaveDataToFile Then
                ' A nonzero return is treated as failure; AcceptChanges runs only after this
                ' point, so on failure the table's changes stay pending.
                Ret = ParentBO_.HUDDATAPROVIDER.writeHUD(ParentBO_.FileName)
                If Ret <> 0 Then
                    Throw New Exception("Error saving ledger.")
                End If
            End If
            If SaveDataToFile Then
                ' Clears every pending change and removes the rows marked deleted above, so the
                ' next GetChanges starts empty; in cache mode the changes stay pending for Update.
                TransDT_.AcceptChanges()
            End If
            If SaveDataToFile Then
                UpdateTotals()
            End If
        Catch ex As Exception
            ' A bare Throw rethrows the caught exception with its original stack trace.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Counts and sums rows by type, rounding each amount through CurrencyFormat before adding it.
    ''' For example, deposits of 10 and 5.25 and a payment of 3.1 give DepAmt 15.25, PayAmt 3.1 and
    ''' DiffAmt 12.15. It runs after AcceptChanges, so no Deleted rows remain, whose values could
    ''' not be read. It writes to row 0 of the client table, which must exist.
    ''' </summary>
    Private Sub UpdateTotals()
        Dim DepCnt, PaymentCnt As Integer
        Dim DepAmt, PaymentAmt, DiffAmt As Double
        Dim DR As DataRow
        DepCnt = 0
        PaymentCnt = 0
        DepAmt = 0
        PaymentAmt = 0
        DiffAmt = 0
        For Each DR In DataTable.Rows
            Select Case CType(DR(colTransType), TransType)
                Case TransType.Deposit
                    DepCnt = DepCnt + 1
                    ' Format returns a string that is converted back to Double for the sum, so
                    ' each amount is rounded to two decimals first.
                    DepAmt = DepAmt + Format(Math.Abs(DR(colAmount)), CurrencyFormat)
                Case TransType.Payment
                    PaymentCnt = PaymentCnt + 1
                    PaymentAmt = PaymentAmt + Format(Math.Abs(DR(colAmount)), CurrencyFormat)
            End Select
        Next
        DiffAmt = CDbl(Format(DepAmt - PaymentAmt, CurrencyFormat))
        '''update
        With ParentBO_.Client.DataTable().Rows(0)
            .Item("DepCnt") = DepCnt
            .Item("DepAmt") = DepAmt
            .Item("PayCnt") = PaymentCnt
            .Item("PayAmt") = PaymentAmt
            .Item("DiffAmt") = DiffAmt
        End With
    End Sub
    ''' <summary>
    ''' Writes each column as a string property on the node matched by criterionName, with nulls
    ''' written as "".
    ''' </summary>
    Private Sub SetData(ByVal criterionName As String, ByVal dr As DataRow)
        Dim DP As HUDREFDATAPROVIDERLib.IHudProvider
        DP = ParentBO_.HUDDATAPROVIDER
        '''character fields
        DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colTransID, dr(colTransID).ToString)
        ' transType is written as its number; for a Payment row, CStr gives "2".
        DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colTransType, CStr(dr(colTransType)))
        DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colAmount, Format(Math.Abs(dr(colAmount)), CurrencyFormat))
        If CBool(dr(colWireFlag)) Then
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colWireFlag, dr(colWireFlag).ToString)
        Else
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colWireFlag, "")
        End If
        ' No null check is needed here, because Update calls ValidateData on each row before
        ' SetData and rejects a null date.
        DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colTransDate, CStr(dr(colTransDate)))
        If dr.IsNull(colRefNum) Then
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colRefNum, "")
        Else
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colRefNum, CStr(dr(colRefNum)))
        End If
        If dr.IsNull(colPayee) Then
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colPayee, "")
        Else
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colPayee, CStr(dr(colPayee)))
        End If
        If dr.IsNull(colMemo) Then
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colMemo, "")
        Else
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colMemo, CStr(dr(colMemo)))
        End If
        If dr.IsNull(colAddress1) Then
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colAddress1, "")
        Else
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colAddress1, CStr(dr(colAddress1)))
        End If
        If dr.IsNull(colAddress2) Then
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colAddress2, "")
        Else
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colAddress2, CStr(dr(colAddress2)))
        End If
        If dr.IsNull(colCity) Then
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colCity, "")
        Else
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colCity, CStr(dr(colCity)))
        End If
        If dr.IsNull(colState) Then
            ' Written under the "state" attribute name so that LoadExistingLedgerData reads it
            ' back into stateID.
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, "state", "")
        Else
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, "state", CStr(dr(colState)))
        End If
        If dr.IsNull(colZip) Then
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colZip, "")
        Else
            DP.setNodePropertyByCriterion(ParentBO_.UriPrefix & TransUri, criterionName, colZip, CStr(dr(colZip)))
        End If
    End Sub
    ''' <summary>
    ''' Throws on the first rule broken: the amount must be present and positive, the payee must be
    ''' non-empty unless the bypass flag is set, and the date must be present.
    ''' </summary>
    Friend Sub ValidateData(ByVal dr As DataRow)
        If dr.IsNull(colAmount) Then
            Throw New Exception("Transaction amount can not be blank.")
        ElseIf dr(colAmount) <= 0 Then
            Throw New Exception("Invalid transaction amount.")
        End If
        If Not ByPassPayeeNameValidation Then
            If dr.IsNull(colPayee) Then
                Throw New Exception("Payee/Payor can not be blank.")
            ElseIf String.IsNullOrEmpty(CStr(dr(colPayee))) Then
                Throw New Exception("Payee/Payor can not be blank.")
            End If
        End If

        If dr.IsNull(colTransDate) Then
            Throw New Exception("Transaction date can not be blank.")
        End If
    End Sub
    ''' <summary>
    ''' Fires for every NewRow and gives the row a fresh Guid, a date taken from the client's first
    ''' row, the Payment type and a False wire flag (0 converts to False).
    ''' </summary>
    Private Sub TransDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles TransDT_.TableNewRow
        With e.Row
            .Item(colTransID) = Guid.NewGuid
            .Item(colTransDate) = Main.GetTransactionDate(ParentBO_.Client.DataTable.Rows(0))
            .Item(colTransType) = TransType.Payment
            .Item(colWireFlag) = 0
        End With
    End Sub
    ''' <summary>
    ''' Copies the rows of one type into a new table with the same schema and key. The copy is
    ''' detached from the live table, so edits to it are never saved.
    ''' </summary>
    Public Function GetTransactionData(ByVal Value As TransType) As DataTable
        Dim Criteria As String
        Dim DR() As DataRow
        Dim Row As DataRow
        Dim DT As DataTable
        DT = New DataTable("DepositTrans")
        InitColumns(DT)
        ' The enum is concatenated as its number, so Payment gives the filter "transType=2".
        Criteria = colTransType & "=" & Value
        DR = DataTable.Select(Criteria)
        For Each Row In DR
            DT.ImportRow(Row)
        Next
        Return DT
    End Function
End Class
