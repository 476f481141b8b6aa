' Turns the numbered lines of a settlement statement into rows of
' ParentBO_.Transactions.DataTable. It reads each line through ParentBO_.HUDDATAPROVIDER by node
' path. Each block routine walks a fixed range of line numbers and, for most blocks, adds the
' borrowerFund and sellerFund values. A line marked net only adds its total to the shared
' NettedAmount. Any other line with a non-zero total becomes one row with date, type, absolute
' amount, payee and memo. Blocks that have extra items under a "/more" child stop one line early
' and pass those items to ProcessMoreData; a subclass's StartImport must set the date and reset
' NettedAmount before the blocks, and must read NettedAmount only after them.
Imports System.Math
Imports System.Xml

Public MustInherit Class LedgerCreator
#Region " Class Variables"
    ''' <summary>
    ''' Owning ledger; it supplies the data provider, the URI prefix of every node path, the Client
    ''' table and the Transactions table that receives each new row. It must be set before any
    ''' method here runs.
    ''' </summary>
    Protected ParentBO_ As Ledger
    ''' <summary>
    ''' Set by SetTransactionDate and stamped on every new row by SetNewTransactionData, so it must
    ''' be set before any block runs.
    ''' </summary>
    Protected TransactionDate As Date
    Protected Const TRUE_STRING As String = "1"
    ''' <summary>
    ''' Leading words removed, case-insensitively, from descriptions and payors before they become a
    ''' payee; the trailing space is part of the match, so "fromage" is left alone.
    ''' </summary>
    Private Const c_FROM As String = "from "
    Private Const c_TO As String = "to "

    'Used to sign transaction amount: for settlement statement positive amt is 
    'disbursement and receipt is negative but in ledger receipt is positive
    Protected MakePaymentRec As Double = -1
    ''' <summary>
    ''' Running two-decimal total of every line whose net flag is set; those lines get no row of
    ''' their own. All block routines of one import share it, so it must be zeroed before the first
    ''' block and read only after the last.
    ''' </summary>
    Protected NettedAmount As Double = 0

#End Region

#Region " FINAL NODE VALUES"

    ''' <summary>
    ''' Property read from the root node at UriPrefix alone; its value is the lender name used as a
    ''' payee.
    ''' </summary>
    Private Const ColLenderName As String = "f_LenderName"
    Private Const ColDescription As String = "description"
    Private Const ColPayor As String = "payor"
    ''' <summary>
    ''' Per-line flag; any text CBool turns into True, such as "1", marks the line as netted.
    ''' </summary>
    Private Const ColNet As String = "net"

#End Region

#Region " MORE FIELDS "

    ''' <summary>
    ''' Appended to a block path to reach its list of extra items, e.g. UriPrefix &amp; "n900" &amp;
    ''' "/more".
    ''' </summary>
    Protected Const MoreNodeTag As String = "/more"
    ''' <summary>
    ''' Separator between block and line number in a node path: "n900" &amp; "/n" &amp; "901" gives
    ''' "n900/n901".
    ''' </summary>
    Protected Const SlashN As String = "/n"
    Protected Const ColAmt As String = "amount"
    Protected Const ColBuyerFund As String = "borrowerFund"
    Protected Const ColSellerFund As String = "sellerFund"
    'downpayment
    Protected Const colMonth As String = "months"
    Protected Const colAt As String = "at"
    'recording fees  
    'city/county tax state tax
    Protected Const colDeed As String = "deed"
    Protected Const colMortgage As String = "mortgage"
    Protected Const colRelease As String = "release"

#End Region

#Region " Block 900 methods"
    Protected Sub ProcessBlock900()
        Dim Amount As Double
        Dim MoreNodeCnt As Integer
        Dim EndAt As Integer
        Dim CurRow As Integer
        Dim NewRow As DataRow
        Dim PayTo As String
        Dim BuyerFund As Double
        Dim SellerFund As Double

        Dim FundsTotal As Double = 0

        EndAt = 904
        MoreNodeCnt = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(ParentBO_.UriPrefix & "n900" & MoreNodeTag)
        If MoreNodeCnt <= 0 Then
            EndAt = 905
        End If

        For CurRow = 901 To EndAt
            BuyerFund = GetRowAmount("n900", CurRow.ToString, ColBuyerFund)
            SellerFund = GetRowAmount("n900", CurRow.ToString, ColSellerFund)
            ' Formatting to "0.00" and converting back keeps totals at two decimals, e.g. 100.5 +
            ' 20.25 gives 120.75.
            FundsTotal = Format(BuyerFund + SellerFund, "0.00")

            ' A netted line only adds to NettedAmount and never produces a row, even when its
            ' total is zero.
            If Me.IsLineNetted("n900", CurRow.ToString) Then
                NettedAmount = Format(NettedAmount + FundsTotal, "0.00")
            Else
                ' Lines whose total is zero produce no row.
                If (FundsTotal <> 0) Then
                    NewRow = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(NewRow, FundsTotal * MakePaymentRec)

                    Select Case CurRow
                        Case 901
                            'Payee -name of the Lender, Memo use 'Interest'
                            PayTo = GetLenderName()
                            SetPayee(NewRow, PayTo)
                            SetMemo(NewRow, GetRowMemo(CurRow))
                        Case 902, 903
                            'Get data from 902, annd  903 lines
                            'Payee- use description minus - From, To etc and Memo - use row description
                            SetPayee(NewRow, GetRowDescription("n900", CurRow.ToString, True))
                            SetMemo(NewRow, GetRowMemo(CurRow))
                        Case Else
                            'Payee - use payor, Memo use description
                            NewRow.Item("payee") = GetRowPayor("n900", CurRow.ToString)
                            SetMemo(NewRow, GetRowDescription("n900", CurRow.ToString))
                    End Select
                    ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
                End If
            End If
        Next

        If (MoreNodeCnt > 0) Then
            'process more data 
            Me.ProcessMoreData("n900", MoreNodeCnt)
        End If
    End Sub
#End Region

#Region " BLOCK 1000 PROCESSING"
    ''' <summary>
    ''' Reads every line from 1001 to 1008 and has no extra-item list. The payee of every row is the
    ''' lender name, fetched once before the loop.
    ''' </summary>
    Protected Sub ProcessBlock1000()
        Dim Amount As Double
        Dim NewRow As DataRow
        Dim BuyerFund As Double
        Dim SellerFund As Double
        Dim PayTo As String
        Dim FundsTotal As Double = 0
        Const LastRowNum As Integer = 1008
        Const ParentUri As String = "n1000"

        PayTo = GetLenderName()
        For CurRow As Integer = 1001 To LastRowNum
            BuyerFund = GetRowAmount(ParentUri, CurRow.ToString, ColBuyerFund)
            SellerFund = GetRowAmount(ParentUri, CurRow.ToString, ColSellerFund)
            FundsTotal = Format(BuyerFund + SellerFund, "0.00")

            If Me.IsLineNetted(ParentUri, CurRow.ToString) Then
                NettedAmount = Format(NettedAmount + FundsTotal, "0.00")
            Else
                If (FundsTotal <> 0) Then
                    NewRow = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(NewRow, FundsTotal * MakePaymentRec)
                    'Payee
                    SetPayee(NewRow, PayTo)

                    Select Case CurRow
                        Case 1001, 1002, 1003, 1004, 1005
                            Dim Memo As String
                            Memo = GetRowMemo(CurRow)
                            'Payee - name of the Lender, Memo use 'Interest'2 rows # of months at $4400.00/mo

                            With ParentBO_.HUDDATAPROVIDER
                                ' The memo becomes the fixed label plus months and rate, e.g.
                                ' "Hazard ins 2 mo at $100.00 /mo". SetMemo then cuts it to 40
                                ' characters.
                                Memo &= " " & .getNodePropertyValue(ParentBO_.UriPrefix & ParentUri & "/n" & CurRow.ToString, colMonth)
                                Memo &= " mo at $" & .getNodePropertyValue(ParentBO_.UriPrefix & ParentUri & "/n" & CurRow.ToString, colAt)
                                Memo &= " /mo"
                            End With
                            SetMemo(NewRow, Memo)
                        Case 1008
                            SetMemo(NewRow, GetRowMemo(CurRow))
                        Case Else
                            SetMemo(NewRow, GetRowDescription(ParentUri, CurRow.ToString))
                    End Select

                    ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
                End If
            End If
        Next

    End Sub
#End Region

#Region " BLOCK 1100 PROCESSING"
    Protected Sub ProcessBlock1100()
        Dim Amount As Double
        Dim MoreNodeCnt As Integer
        Dim EndAt As Integer
        Dim CurRow As Integer
        Dim NewRow As DataRow
        Dim BuyerFund As Double
        Dim SellerFund As Double
        Dim FundsTotal As Double = 0

        'Get data from lines 1101 - 1108 
        'Payee- use description minus - From, To etc and Memo - use row description
        For CurRow = 1101 To 1108
            BuyerFund = GetRowAmount("n1100", CurRow.ToString, ColBuyerFund)
            SellerFund = GetRowAmount("n1100", CurRow.ToString, ColSellerFund)
            FundsTotal = Format(BuyerFund + SellerFund, "0.00")

            If Me.IsLineNetted("n1100", CurRow.ToString) Then
                NettedAmount = Format(NettedAmount + FundsTotal, "0.00")
            Else
                If (FundsTotal <> 0) Then
                    NewRow = ParentBO_.Transactions.DataTable.NewRow
                    Select Case CurRow
                        Case 1107
                            If BuyerFund <> 0 AndAlso SellerFund <> 0 Then
                                ' Example: buyer 300.00 and seller 200.00 give a 300.00 Payment
                                ' here and a 200.00 Payment below, both with the same payee and
                                ' memo.
                                SetNewTransactionData(NewRow, BuyerFund * MakePaymentRec)
                                SetPayee(NewRow, GetRowDescription("n1100", CurRow.ToString, True))
                                SetMemo(NewRow, GetRowMemo(CurRow))
                                ParentBO_.Transactions.DataTable.Rows.Add(NewRow)

                                ' Second row for the seller share; its payee, memo and Add come
                                ' from the common code after the Select.
                                NewRow = ParentBO_.Transactions.DataTable.NewRow
                                SetNewTransactionData(NewRow, SellerFund * MakePaymentRec)
                            Else
                                SetNewTransactionData(NewRow, FundsTotal * MakePaymentRec)
                            End If
                        Case Else
                            SetNewTransactionData(NewRow, FundsTotal * MakePaymentRec)
                    End Select

                    SetPayee(NewRow, GetRowDescription("n1100", CurRow.ToString, True))
                    SetMemo(NewRow, GetRowMemo(CurRow))
                    ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
                End If
            End If
        Next

        EndAt = 1112
        MoreNodeCnt = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(ParentBO_.UriPrefix & "n1100" & MoreNodeTag)
        If MoreNodeCnt <= 0 Then
            EndAt = 1113
        End If

        For CurRow = 1111 To EndAt
            BuyerFund = GetRowAmount("n1100", CurRow.ToString, ColBuyerFund)
            SellerFund = GetRowAmount("n1100", CurRow.ToString, ColSellerFund)
            FundsTotal = Format(BuyerFund + SellerFund, "0.00")
            If Me.IsLineNetted("n1100", CurRow.ToString) Then
                NettedAmount = Format(NettedAmount + FundsTotal, "0.00")
            Else

                If (FundsTotal <> 0) Then
                    NewRow = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(NewRow, FundsTotal * MakePaymentRec)

                    'Get data from  1111 - 1112 lines
                    'Payee - use payor, Memo use description
                    NewRow.Item("payee") = GetRowPayor("n1100", CurRow.ToString)
                    SetMemo(NewRow, GetRowDescription("n1100", CurRow.ToString))

                    ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
                End If
            End If
        Next

        If (MoreNodeCnt > 0) Then
            'process more data 
            Me.ProcessMoreData("n1100", MoreNodeCnt)
        End If
    End Sub
#End Region

#Region " BLOCK 1200 PROCESSING"

    Protected Sub ProcessBlock1200(ByVal GetMemoExtraInfoFor1201To1203 As Boolean)
        Dim Amount As Double
        Dim MoreNodeCnt As Integer
        Dim EndAt As Integer
        Dim CurRow As Integer
        Dim NewRow As DataRow
        Dim BuyerFund As Double
        Dim SellerFund As Double

        'Get data from  1201 - 1202 lines
        'Payee - use payor, Memo use description
        Dim FundsTotal As Double = 0

        EndAt = 1204
        MoreNodeCnt = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(ParentBO_.UriPrefix & "n1200" & MoreNodeTag)
        If MoreNodeCnt <= 0 Then
            EndAt = 1205
        End If

        For CurRow = 1201 To EndAt
            BuyerFund = GetRowAmount("n1200", CurRow.ToString, ColBuyerFund)
            SellerFund = GetRowAmount("n1200", CurRow.ToString, ColSellerFund)
            FundsTotal = Format(BuyerFund + SellerFund, "0.00")

            If Me.IsLineNetted("n1200", CurRow.ToString) Then
                NettedAmount = Format(NettedAmount + FundsTotal, "0.00")
            Else
                If (FundsTotal <> 0) Then
                    NewRow = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(NewRow, FundsTotal * MakePaymentRec)
                    'Payee - use payor, Memo use description
                    NewRow.Item("payee") = GetRowPayor("n1200", CurRow.ToString)
                    Select Case CurRow
                        Case 1201, 1202, 1203
                            Dim MemoForRec As String
                            MemoForRec = GetRowMemo(CurRow)
                            If GetMemoExtraInfoFor1201To1203 Then
                                With ParentBO_.HUDDATAPROVIDER
                                    MemoForRec &= " (Deed, Mort"
                                    If CurRow = 1201 Then
                                        MemoForRec &= ", Release)"
                                    Else
                                        MemoForRec &= ")"
                                    End If
                                End With
                            End If
                            SetMemo(NewRow, MemoForRec)
                        Case Else
                            SetMemo(NewRow, GetRowDescription("n1200", CurRow.ToString))
                    End Select
                    ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
                End If
            End If
        Next

        If (MoreNodeCnt > 0) Then
            'process more data 
            Me.ProcessMoreData("n1200", MoreNodeCnt)
        End If
    End Sub
#End Region

#Region " Common Methods -CREATE TRANSACTION "

    ''' <summary>
    ''' Fills the columns that every new row needs. The sign of TransAmt picks the type, and only
    ''' its absolute value is stored, formatted to two decimals; e.g. -45.5 gives Payment and
    ''' "45.50".
    ''' </summary>
    Protected Sub SetNewTransactionData(ByVal NewRow As DataRow, ByVal TransAmt As Double)
        NewRow.Item("transDate") = TransactionDate
        NewRow.Item("transType") = GetTransType(TransAmt)
        NewRow.Item(ColAmt) = Format(Math.Abs(TransAmt), "0.00")
    End Sub

    ''' <summary>
    ''' Negative amounts are payments; zero and positive amounts are deposits.
    ''' </summary>
    Protected Function GetTransType(ByVal TransAmount As Double) As Transactions.TransType
        If TransAmount < 0 Then
            Return Transactions.TransType.Payment
        Else
            Return Transactions.TransType.Deposit
        End If
    End Function

    'Check PayTo length and assign to Payee
    Protected Sub SetPayee(ByVal NewRow As DataRow, ByVal PayTo As String)
        ' Trims first and then keeps at most 40 characters, so a 45-character name keeps its first
        ' 40.
        If PayTo.Trim.Length > 40 Then
            NewRow.Item("payee") = PayTo.Trim.Substring(0, 40)
        Else
            NewRow.Item("payee") = PayTo.Trim()
        End If
    End Sub

    'Check memo length and assign
    Protected Sub SetMemo(ByVal NewRow As DataRow, ByVal Value As String)
        ' Same trim-then-40-character rule as SetPayee.
        If Value.Trim.Length > 40 Then
            NewRow.Item("memo") = Value.Trim.Substring(0, 40)
        Else
            NewRow.Item("memo") = Value.Trim
        End If
    End Sub


    ''' <summary>
    ''' Reads the line's net property. A blank or whitespace value means not netted; any other value
    ''' goes through CBool, so "1" or "True" means netted and "0" does not. Text that CBool cannot
    ''' convert throws.
    ''' </summary>
    Protected Function IsLineNetted(ByVal BlockUri As String, ByVal RowNum As String) As Boolean
        Dim lineIsNetted As String = ""
        IsLineNetted = False
        lineIsNetted = ParentBO_.HUDDATAPROVIDER.getNodePropertyValue(ParentBO_.UriPrefix & BlockUri & Me.SlashN & RowNum, Me.ColNet)
        If Not String.IsNullOrEmpty(lineIsNetted.Trim) Then
            If CBool(lineIsNetted) Then IsLineNetted = True
        End If
    End Function

    ''' <summary>
    ''' Same rule for an extra-item node, reading the attribute directly. A missing attribute means
    ''' not netted.
    ''' </summary>
    Protected Function IsLineNetted(ByVal NodeXML As System.Xml.XmlNode) As Boolean
        Dim lineIsNetted As String = ""
        IsLineNetted = False
        If NodeXML.Attributes(ColNet) IsNot Nothing Then
            lineIsNetted = NodeXML.Attributes(ColNet).Value
            If Not String.IsNullOrEmpty(lineIsNetted.Trim) Then
                If CBool(lineIsNetted) Then IsLineNetted = True
            End If
        End If
    End Function


    ''' <summary>
    ''' Reads the lender name from the root node at UriPrefix and returns it trimmed.
    ''' </summary>
    Protected Function GetLenderName() As String
        GetLenderName = ""
        GetLenderName = ParentBO_.HUDDATAPROVIDER.getNodePropertyValue(ParentBO_.UriPrefix & "", Me.ColLenderName)
        Return GetLenderName.Trim
    End Function

    ''' <summary>
    ''' Reads the line's description. With ExcludeFromTo, a leading "from " and then a leading "to "
    ''' are each removed once, ignoring case, so "From First Bank" gives "First Bank". The result is
    ''' not trimmed here; SetPayee does that.
    ''' </summary>
    Protected Function GetRowDescription(ByVal ParentUri As String, ByVal RowNum As String, Optional ByVal ExcludeFromTo As Boolean = False) As String

        GetRowDescription = ParentBO_.HUDDATAPROVIDER.getNodePropertyValue(ParentBO_.UriPrefix & ParentUri & Me.SlashN & RowNum.ToString, Me.ColDescription)

        If ExcludeFromTo Then
            If GetRowDescription.StartsWith(Me.c_FROM, StringComparison.CurrentCultureIgnoreCase) Then
                GetRowDescription = GetRowDescription.Substring(Me.c_FROM.Length)
            End If
            If GetRowDescription.StartsWith(Me.c_TO, StringComparison.CurrentCultureIgnoreCase) Then
                GetRowDescription = GetRowDescription.Substring(Me.c_TO.Length)
            End If
        End If
        Return GetRowDescription
    End Function

    ''' <summary>
    ''' Reads the payor, strips the from/to prefixes, and returns it trimmed and cut to 40
    ''' characters, ready to store as the payee.
    ''' </summary>
    Protected Function GetRowPayor(ByVal ParentUri As String, ByVal RowNum As String) As String
        GetRowPayor = ParentBO_.HUDDATAPROVIDER.getNodePropertyValue(ParentBO_.UriPrefix & ParentUri & Me.SlashN & RowNum.ToString(), Me.ColPayor)
        Me.ClearPayeePrefix(GetRowPayor)
        If GetRowPayor.Trim.Length > 40 Then
            Return GetRowPayor.Trim.Substring(0, 40)
        Else
            Return GetRowPayor.Trim
        End If

    End Function

    ''' <summary>
    ''' ByRef, so it rewrites the caller's string. "from " is checked before "to ", so "from to X"
    ''' becomes "X".
    ''' </summary>
    Private Sub ClearPayeePrefix(ByRef Payee As String)
        If Payee.StartsWith(Me.c_FROM, StringComparison.CurrentCultureIgnoreCase) Then
            Payee = Payee.Substring(Me.c_FROM.Length)
        End If
        If Payee.StartsWith(Me.c_TO, StringComparison.CurrentCultureIgnoreCase) Then
            Payee = Payee.Substring(Me.c_TO.Length)
        End If
    End Sub


#End Region

#Region " Common Methods -GET AMOUNT ROUTINE"

    ''' <summary>
    ''' Reads one numeric property of a line. A blank value yields 0; any other value goes through
    ''' CDbl and is rounded to two decimals. Non-numeric text makes CDbl throw.
    ''' </summary>
    Protected Function GetRowAmount(ByVal ParentUri As String, ByVal RowNum As String, ByVal ColumnName As String) As Double
        Dim RowAmount As String
        RowAmount = ""
        GetRowAmount = 0
        RowAmount = ParentBO_.HUDDATAPROVIDER.getNodePropertyValue(ParentBO_.UriPrefix & ParentUri & Me.SlashN & RowNum, ColumnName)
        If Not String.IsNullOrEmpty(RowAmount.Trim) Then
            If CDbl(RowAmount.Trim) <> 0 Then
                GetRowAmount = Format(CDbl(RowAmount.Trim), "0.00")
            End If
        End If
    End Function

    ''' <summary>
    ''' Same conversion for a property held on the block node itself, with no line number. Block
    ''' 1600 uses it for its totals.
    ''' </summary>
    Protected Function GetRowAmount(ByVal ParentUri As String, ByVal ColumnName As String) As Double
        Dim RowAmount As String
        RowAmount = ""
        GetRowAmount = 0
        RowAmount = ParentBO_.HUDDATAPROVIDER.getNodePropertyValue(ParentBO_.UriPrefix & ParentUri, ColumnName)
        If Not String.IsNullOrEmpty(RowAmount.Trim) Then
            If CDbl(RowAmount.Trim) <> 0 Then

                GetRowAmount = Format(CDbl(RowAmount.Trim), "0.00")
            End If
        End If
    End Function
#End Region

#Region " More Methods"
    ''' <summary>
    ''' Processes more items for a given parent node
    ''' </summary>
    ''' <param name="ParentUri">The parent node</param>
    ''' <param name="MoreCnt">The number of more items</param>
    ''' <remarks>More items for the parent</remarks>
    Protected Sub ProcessMoreData(ByVal ParentUri As String, ByVal MoreCnt As Integer)
        Dim i As Integer
        Dim BuyerFund As Double
        Dim SellerFund As Double
        Dim FundVal As String = ""
        Dim PayTo As String
        Dim XMLTxt As String
        Dim Xdoc As XmlDocument
        Dim NewRow As DataRow
        Dim FundsTotal As Double = 0

        ' Item indexes run from 0 to MoreCnt - 1, matching the count the caller read from the same
        ' "/more" node.
        For i = 0 To (MoreCnt - 1)
            BuyerFund = 0
            SellerFund = 0
            FundVal = ""
            XMLTxt = ""
            ' Each extra item comes back as XML text and is parsed, so its attributes can be read
            ' directly.
            XMLTxt = ParentBO_.HUDDATAPROVIDER.getChildNodeByIndex(ParentBO_.UriPrefix & ParentUri & Me.MoreNodeTag, i)
            Xdoc = Main.getNodeAsXmlDoc(XMLTxt)
            ' A document with no first child has nothing to read, and the item is skipped.
            If Not Xdoc.ChildNodes(0) Is Nothing Then
                With Xdoc.ChildNodes(0)

                    ' A missing or blank fund attribute leaves that side at zero.
                    If .Attributes(Me.ColBuyerFund) IsNot Nothing Then
                        FundVal = .Attributes(Me.ColBuyerFund).Value.Trim
                        If Not String.IsNullOrEmpty(FundVal) Then
                            If CDbl(FundVal) <> 0 Then
                                BuyerFund = Format(CDbl(FundVal), "0.00")
                            End If
                        End If
                    End If

                    If .Attributes(Me.ColSellerFund) IsNot Nothing Then
                        FundVal = .Attributes(Me.ColSellerFund).Value.Trim
                        If Not String.IsNullOrEmpty(FundVal) Then
                            If CDbl(FundVal) <> 0 Then
                                SellerFund = Format(CDbl(FundVal), "0.00")
                            End If
                        End If
                    End If

                    FundsTotal = Format(BuyerFund + SellerFund, "0.00")

                    ' Netted extra items add to NettedAmount exactly like netted fixed lines.
                    If Me.IsLineNetted(Xdoc.ChildNodes(0)) Then
                        NettedAmount = Format(NettedAmount + FundsTotal, "0.00")
                    Else

                        If (FundsTotal <> 0) Then
                            NewRow = ParentBO_.Transactions.DataTable.NewRow
                            Me.SetNewTransactionData(NewRow, FundsTotal * Me.MakePaymentRec)

                            ' Without a payor or description attribute, the payee or memo column
                            ' is left unset.
                            If .Attributes(ColPayor) IsNot Nothing Then
                                PayTo = .Attributes(ColPayor).Value.Trim
                                Me.ClearPayeePrefix(PayTo)
                                Me.SetPayee(NewRow, PayTo)
                            End If
                            If .Attributes(ColDescription) IsNot Nothing Then
                                Me.SetMemo(NewRow, .Attributes(ColDescription).Value.Trim)
                            End If
                            ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
                        End If
                    End If

                End With
            End If
        Next
    End Sub
#End Region

#Region "Block 1600 Methods"

    Protected Function GetRowMemo(ByVal RowNum As Integer) As String
        GetRowMemo = ""
        Select Case RowNum
            Case 201
                Return "Deposit/earnest money"
            Case 202, 1600
                Return "Loan proceeds"
            Case 701, 702
                Return "Sales/Broker's Commission"
            Case 801
                Return "Loan origination fee"
            Case 802
                Return "Loan discount"
            Case 803
                Return "Appraisal fee"
            Case 804
                Return "Credit report"
            Case 805
                Return "Lender’s inspection fee"
            Case 806
                Return "Mortgage insurance application fee"
            Case 807
                Return "Mortgage broker fee"
            Case 812
                Return "Yield premium spread"
            Case 901
                Return "Interest"
            Case 902
                Return "Mortgage Insurance Premium"
            Case 903
                Return "Hazard Insurance Premium"
            Case 1001
                Return "Hazard ins"
            Case 1002
                Return "Mortgage ins"
            Case 1003
                Return "City prop tax"
            Case 1004
                Return "County prop tax"
            Case 1005
                Return "Annual assessment"
            Case 1008
                Return "Aggregate assessment"
            Case 1101
                Return "Settlement or closing fee"
            Case 1102
                Return "Abstract or title search"
            Case 1103
                Return "Title examination"
            Case 1104
                Return "Title insurance binder"
            Case 1105
                Return "Document preparation"
            Case 1106
                Return "Notary fees"
            Case 1107
                Return "Attorney's fees"
            Case 1108
                Return "Title insurance"
            Case 1201
                Return "Recording fees"
            Case 1202
                Return "City/county tax/stamps"
            Case 1203
                Return "State tax/stamps"
            Case 1301
                Return "Survey"
            Case 1302
                Return "Pest inspection"
            Case 1303
                Return "Architectural/Engineering services"
            Case 1304
                Return "Building permit"
        End Select

    End Function

#End Region

#Region " Main methods "

    ''' <summary>
    ''' Takes the date from the first Client row, so that table must hold a row. It must run before
    ''' any block creates rows.
    ''' </summary>
    Protected Sub SetTransactionDate()
        TransactionDate = Main.GetTransactionDate(ParentBO_.Client.DataTable.Rows(0))
    End Sub

    ''' <summary>
    ''' Each subclass decides which blocks run and in what order.
    ''' </summary>
    Friend MustOverride Sub StartImport()

#End Region

End Class
