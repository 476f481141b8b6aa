''' <summary>
''' Builds the ledger transactions for one settlement by calling the shared block routines in a
''' fixed order: date first, then NettedAmount reset, then blocks 800 through 1500, and block 1600
''' last. Blocks 800 and 1500 read a single amount column (borrowerFund and amount), while 900 to
''' 1300 add both fund columns. Every block before 1600 adds its netted lines to NettedAmount. Block
''' 1600 then subtracts that total from the loan amount, so the call order in StartImport matters.
''' Block 1200 is called without the extra memo details.
''' </summary>
Class RefLedgerCreator
    Inherits LedgerCreator

    ''' <summary>
    ''' ParentBO_ must be set here, because every inherited routine reaches the ledger through it.
    ''' </summary>
    Public Sub New(ByVal Parent As Ledger)
        Me.ParentBO_ = Parent
    End Sub

    Friend Overrides Sub StartImport()
        ' The date comes first so every row gets it. NettedAmount is zeroed so a second import
        ' does not carry over the netted total of the first.
        SetTransactionDate()
        NettedAmount = 0
        ProcessBlock800()
        ProcessBlock900()
        ProcessBlock1000()
        ProcessBlock1100()
        ProcessBlock1200(False)
        ProcessBlock1300()
        ProcessBlock1500()
        ' Block 1600 runs last because it subtracts the NettedAmount gathered by all blocks before
        ' it.
        ProcessBlock1600()
    End Sub

#Region " BLOCK 1600 PROCESSING "

    ''' <summary>
    ''' Creates up to three rows from totals held on the n1600 node itself: cash at settlement, loan
    ''' proceeds less netted lines, and the n1604 value. Each row is skipped when its amount is
    ''' zero.
    ''' </summary>
    Private Sub ProcessBlock1600()
        Const BlockRowNum As Integer = 1600
        Dim NewRow As DataRow
        Dim ParentUri As String = "n" & BlockRowNum.ToString
        Dim Amount As Double
        Dim TransMemo As String


        Amount = GetRowAmount(ParentUri, "cash")
        If Amount <> 0 Then
            NewRow = ParentBO_.Transactions.DataTable.NewRow
            ' There is no sign flip here: positive cash becomes a Deposit from the buyer and
            ' negative cash a Payment to the buyer.
            SetNewTransactionData(NewRow, Amount)
            SetPayee(NewRow, CType(ParentBO_.Client.DataTable.Rows(0).Item("Borrower1"), String))
            TransMemo = "Cash at settlement from buyer"
            If Amount < 0 Then
                TransMemo = "Cash at settlement to buyer"
            End If
            SetMemo(NewRow, TransMemo)
            ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
        End If

        Amount = GetRowAmount(ParentUri, ColAmt)
        ' Example: amount 150000 and NettedAmount 2500 give a 147500.00 Deposit to the lender with
        ' memo "Loan proceeds". If the netted lines exceed the amount, the row becomes a Payment.
        Amount = CType(Format(Amount - NettedAmount, "0.00"), Double)
        If Amount <> 0 Then
            NewRow = ParentBO_.Transactions.DataTable.NewRow
            SetNewTransactionData(NewRow, Amount)
            SetPayee(NewRow, GetLenderName)
            SetMemo(NewRow, GetRowMemo(BlockRowNum))
            ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
        End If

        Amount = GetRowAmount(ParentUri, "n1604")
        If Amount <> 0 Then
            NewRow = ParentBO_.Transactions.DataTable.NewRow
            ' The sign is flipped here: a positive value becomes a Payment labelled as paid to the
            ' buyer, and a negative one a Deposit from the buyer.
            SetNewTransactionData(NewRow, Amount * MakePaymentRec)
            SetPayee(NewRow, CType(ParentBO_.Client.DataTable.Rows(0).Item("Borrower1"), String))
            TransMemo = "Net disbursement to buyer"
            If Amount < 0 Then
                TransMemo = "Net disbursement from buyer"
            End If
            SetMemo(NewRow, TransMemo)
            ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
        End If
    End Sub

#End Region

#Region " BLOCK 800 PROCESSING"

    ''' <summary>
    ''' Reads only the borrowerFund column in this block. It stops at 810 when extra items exist and
    ''' otherwise reads 811 too.
    ''' </summary>
    Private Sub ProcessBlock800()
        Dim Amount As Double
        Dim MoreNodeCnt As Integer
        Dim EndAt As Integer
        Dim CurRow As Integer
        Dim NewRow As DataRow
        Dim PayTo As String = ""

        'Block 800
        EndAt = 810
        MoreNodeCnt = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(ParentBO_.UriPrefix & "n800" & MoreNodeTag)
        If MoreNodeCnt <= 0 Then
            EndAt = 811
        End If

        For CurRow = 801 To EndAt
            Amount = GetRowAmount("n800", CurRow.ToString, ColBuyerFund)
            If Me.IsLineNetted("n800", CurRow.ToString) Then
                NettedAmount = Format(NettedAmount + Amount, "0.00")
            Else

                If (Amount <> 0) Then
                    NewRow = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(NewRow, Amount * MakePaymentRec)

                    Select Case CurRow
                        Case 801, 802, 803, 804, 805, 806, 807
                            'Block 800          801 - 807
                            'Get data from  801, 802, 803, 804, 805, 806, 807 lines
                            'Payee- use description minus - From, To etc and Memo - use row description
                            SetPayee(NewRow, GetRowDescription("n800", CurRow.ToString, True))
                            SetMemo(NewRow, GetRowMemo(CurRow))
                        Case Else
                            'Payee - use payor, Memo use description
                            NewRow.Item("payee") = GetRowPayor("n800", CurRow.ToString)
                            SetMemo(NewRow, GetRowDescription("n800", CurRow.ToString))

                    End Select

                    ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
                End If
            End If
        Next

        If (MoreNodeCnt > 0) Then
            'process more data 
            Me.ProcessMoreData("n800", MoreNodeCnt)
        End If

    End Sub

#End Region

#Region " BLOCK 1300 PROCESSING"

    Private Sub ProcessBlock1300()
        Dim Amount As Double
        Dim MoreNodeCnt As Integer
        Dim EndAt As Integer
        Dim CurRow As Integer
        Dim NewRow As DataRow
        Dim PayTo As String = ""
        Dim BuyerFund As Double
        Dim SellerFund As Double
        Dim FundsTotal As Double = 0

        EndAt = 1306
        MoreNodeCnt = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(ParentBO_.UriPrefix & "n1300" & MoreNodeTag)
        If MoreNodeCnt <= 0 Then
            EndAt = 1307
        End If

        For CurRow = 1301 To EndAt
            BuyerFund = GetRowAmount("n1300", CurRow.ToString, ColBuyerFund)
            SellerFund = GetRowAmount("n1300", CurRow.ToString, ColSellerFund)
            FundsTotal = Format(BuyerFund + SellerFund, "0.00")

            If Me.IsLineNetted("n1300", CurRow.ToString) Then
                NettedAmount = Format(NettedAmount + FundsTotal, "0.00")
            Else
                If FundsTotal <> 0 Then
                    NewRow = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(NewRow, FundsTotal * MakePaymentRec)

                    Select Case CurRow
                        Case 1301, 1302, 1303, 1304
                            'Get data from 1301 thru 1304 lines
                            'Payee- use description minus - From, To etc and Memo - use row description
                            SetPayee(NewRow, GetRowDescription("n1300", CurRow.ToString, True))
                            SetMemo(NewRow, GetRowMemo(CurRow))
                        Case Else
                            'Payee - use payor, Memo use description
                            NewRow.Item("payee") = GetRowPayor("n1300", CurRow.ToString)
                            SetMemo(NewRow, GetRowDescription("n1300", CurRow.ToString))
                    End Select
                    ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
                End If
            End If
        Next

        If (MoreNodeCnt > 0) Then
            'process more data 
            Me.ProcessMoreData("n1300", MoreNodeCnt)
        End If
    End Sub

#End Region

#Region " BLOCK 1500 PROCESSING"

    ''' <summary>
    ''' BLOCK 1500 PROCESSING: Sellers Reductions in Amount Due to Seller Borrower
    ''' </summary>
    Private Sub ProcessBlock1500()
        Dim Amount As Double
        Dim MoreNodeCnt As Integer
        Dim EndAt As Integer
        Dim CurRow As Integer
        Dim NewRow As DataRow
        Const LastRowNum As Integer = 1515
        'Block 1500               501 - 515
        'Get data from  1501 - 1515 lines
        'Payee - use payor, Memo use description

        MoreNodeCnt = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(ParentBO_.UriPrefix & "n1500" & MoreNodeTag)

        ' All fifteen lines from 1501 to 1515 are read from the amount column with no early stop,
        ' and any extra items follow.
        For CurRow = 1501 To LastRowNum
            Amount = GetRowAmount("n1500", CurRow.ToString, ColAmt)
            If Me.IsLineNetted("n1500", CurRow.ToString) Then
                NettedAmount = Format(NettedAmount + Amount, "0.00")
            Else
                If (Amount <> 0) Then
                    NewRow = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(NewRow, Amount * MakePaymentRec)
                    'Payee - use payor, Memo use description
                    NewRow.Item("payee") = GetRowPayor("n1500", CurRow.ToString)
                    SetMemo(NewRow, GetRowDescription("n1500", CurRow.ToString, False))
                    ParentBO_.Transactions.DataTable.Rows.Add(NewRow)
                End If
            End If
        Next

        If (MoreNodeCnt > 0) Then
            'process more data 
            Me.ProcessMoreData("n1500", MoreNodeCnt)
        End If
    End Sub

#End Region

End Class
