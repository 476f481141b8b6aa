Imports HUDREFDATAPROVIDERLib


''' <summary>
'''  This class does all the work of importing a Ledger from the HUD-1 document.
''' </summary>

Partial Friend Class HudLedgerCreator
    Inherits LedgerCreator

    ''' <summary>
    ''' The parent supplies everything the import touches: the HUD provider and UriPrefix to read
    ''' from, the Client table for names, and the Transactions table that receives rows.
    ''' </summary>
    Public Sub New(ByVal Parent As Ledger)

        MyBase.New()
        ParentBO_ = Parent
    End Sub
    Friend Overrides Sub StartImport()

        SetTransactionDate()
        ' Resetting here keeps a repeated import from carrying over the previous run's netted
        ' total.
        NettedAmount = 0
        ProcessBlock300()       ' Cash at settlement for the buyer.
        ProcessBlock500()       ' Adjustments.
        ProcessBlock600()       ' COE.
        ProcessBlock700()       ' Broker commissions.
        ProcessBlock800()       ' Firt block for more lines data.
        ProcessBlock900()       ' Prorations for the buyer.
        ProcessBlock1000()      ' Reserves.
        ProcessBlock1100()      ' Title charges.
        ProcessBlock1200(True)      ' Government recording and transfer charges.
        ProcessBlock1300()      ' Secod block for more lines data.
        ProcessBlock200()       ' Payoffs.
    End Sub

    Private Sub ProcessBlock200()
        Dim row As DataRow
        Dim amount As Double = 0
        Dim Index As Int32

        For Index = 204 To 209          ' Depends Of Settlement
            amount = GetRowAmount("n200", Index.ToString, ColAmt)

            If IsLineNetted("n200", Index.ToString) Then
                NettedAmount = CDbl(Format(NettedAmount - amount, "0.00"))
            ElseIf amount <> 0 Then
                row = ParentBO_.Transactions.DataTable.NewRow
                SetNewTransactionData(row, amount)
                ' Set Payee/Payor
                Select Case Index
                    Case 204 To 205
                        row("payee") = GetRowPayor("n200", Index.ToString)
                        SetMemo(row, GetRowDescription("n200", Index.ToString, False))
                    Case Else
                        SetPayee(row, GetRowDescription("n200", Index.ToString, True))
                End Select
                ParentBO_.Transactions.DataTable.Rows.Add(row)
            End If
        Next

        ' Index now only picks the memo text through GetRowMemo; the amount comes from the
        ' nAmtToTrust node, and the payee is the first borrower.
        Index = 201
        '------------------------------------------------------------------------------------------
        'Neteted ammounts from the deposits to pay the payoffs.
        '------------------------------------------------------------------------------------------
        amount = GetRowAmount("n200", "nAmtToTrust")

        If amount <> 0 Then
            row = ParentBO_.Transactions.DataTable.NewRow
            SetNewTransactionData(row, amount)
            SetPayee(row, CStr(ParentBO_.Client.DataTable().Rows(0).Item("Borrower1")))
            SetMemo(row, GetRowMemo(Index))
            ParentBO_.Transactions.DataTable.Rows.Add(row)
        End If

        '------------------------------------------------------------------------------------------
        'Depending on the settlement
        '------------------------------------------------------------------------------------------

        Index = 202
        ' Worked example: n202 of 1000.00 with NettedAmount 150.00 gives a lender row of 850.00;
        ' with NettedAmount 1200.00 it gives -200.00, which is still non-zero and is posted.
        amount = GetRowAmount("n200", "n" & Index.ToString)
        'Add netted amount from the deposits to reduce the amount to give to the  client.

        'need to subtract the netted amount, because the amount is already there.  The netted candidates are
        'already included in the figure.
        amount = CDbl(Format(amount - NettedAmount, "0.00"))

        If (amount) <> 0 Then
            row = ParentBO_.Transactions.DataTable.NewRow
            SetNewTransactionData(row, amount)
            Dim sLender As String = GetLenderName()
            SetPayee(row, sLender)
            SetMemo(row, GetRowMemo(Index))
            ParentBO_.Transactions.DataTable.Rows.Add(row)
        End If
    End Sub

    ''' <summary>
    ''' The n303 amount decides whether a buyer cash row exists and sets its size; the 120 and 220
    ''' totals only set the direction.
    ''' </summary>
    Private Sub ProcessBlock300()
        Dim row As DataRow
        'get the buyer's amount, to see if there is a customer funds to process.
        'if there is cash at settlement,add that additional amount into ledger as
        'customer money for the buyer.
        Dim amount As Double = GetRowAmount("", "n303")
        '------------------------------------------------------------------------------------------
        'Compare the amounts, if they are not different, then a customer money is generated for
        'the difference.
        '------------------------------------------------------------------------------------------
        If amount <> 0 Then
            row = ParentBO_.Transactions.DataTable.NewRow
            Dim buyerAmount As Double = GetRowAmount("n100", "n120")
            Dim sellerAmount As Double = GetRowAmount("n200", "n220")
            Dim diffAmount As Double
            Dim memo As String
            Dim payee As String
            ' Example: a buyer total of 250000.00 and a seller total of 240000.00 give 10000.00,
            ' so the memo says "from buyer"; a negative difference switches it to "to buyer".
            diffAmount = CDbl(Format(buyerAmount - sellerAmount, "0.00"))
            SetNewTransactionData(row, diffAmount)
            ' The amount set from diffAmount is replaced by the absolute n303 value, so the row's
            ' size never depends on the 120 and 220 totals.
            row(colAmt) = Format(System.Math.Abs(amount), "0.00")
            payee = CStr(ParentBO_.Client.DataTable().Rows(0).Item("Borrower1"))
            SetPayee(row, payee)
            memo = "Cash at settlement from buyer"
            If diffAmount < 0 Then
                memo = "Cash at settlement to buyer"
            End If

            SetMemo(row, memo)
            ParentBO_.Transactions.DataTable.Rows.Add(row)
        End If

    End Sub

    Private Sub ProcessBlock500()
        Dim row As DataRow
        Dim amount As Double = 0
        Dim Index As Int32
        '------------------------------------------------------------------------------------------
        'Recording adjustments.
        '------------------------------------------------------------------------------------------
        For Index = 504 To 505       ' Recording fee.
            amount = GetRowAmount("n500", Index.ToString, ColAmt)
            If amount <> 0 Then
                row = ParentBO_.Transactions.DataTable.NewRow
                ' Every block-500 row, like the other non-netted charge rows, has its amount
                ' scaled by MakePaymentRec before it is stored.
                SetNewTransactionData(row, amount * MakePaymentRec)
                SetMemo(row, GetRowDescription("n500", Index.ToString, False))
                row("payee") = GetRowPayor("n500", Index.ToString)
                ParentBO_.Transactions.DataTable.Rows.Add(row)
            End If
        Next

        For Index = 506 To 509
            amount = GetRowAmount("n500", Index.ToString, ColAmt)
            ' Need to check if the line is a deposit candidate. 500 block line
            ' Index - 300 equals to the corresponding 200 block deposit candidate line.
            ' is NETTED , if yes, insert a negtive amount line at Block 200,if no
            ' insert it in Block 500.
            If IsLineNetted("n200", (Index - 300).ToString) Then ' minus 300 to point at the 200 block line.
                ' Added here and subtracted in ProcessBlock200, so a pair netted on both sides
                ' leaves NettedAmount unchanged.
                NettedAmount = CDbl(Format(NettedAmount + amount, "0.00"))
            ElseIf amount <> 0 Then
                row = ParentBO_.Transactions.DataTable.NewRow
                SetNewTransactionData(row, amount * MakePaymentRec)
                SetPayee(row, GetRowDescription("n500", Index.ToString, True))
                ParentBO_.Transactions.DataTable.Rows.Add(row)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors ProcessBlock300 for the seller: n603 sets the amount, the 500 and 400 totals set the
    ''' direction, and the seller's first name is the payee.
    ''' </summary>
    Private Sub ProcessBlock600()
        Dim row As DataRow
        'get the buyer's amount, to see if there is a customer funds to process.
        'if there is cash at settlement,add that additional amount into ledger as
        'customer money for the buyer.
        Dim amount As Double = GetRowAmount("", "n603")
        '------------------------------------------------------------------------------------------
        'Compare the amounts, if they are not different, then a customer money is generated for
        'the difference.
        '------------------------------------------------------------------------------------------
        If amount <> 0 Then
            row = ParentBO_.Transactions.DataTable.NewRow
            Dim sellerAmount As Double = GetRowAmount("n400", "n420")
            Dim buyerAmount As Double = GetRowAmount("n500", "n520")
            Dim diffAmount As Double
            Dim memo As String
            Dim payee As String
            ' Example: 520 of 30000.00 and 420 of 25000.00 give 5000.00, so the memo says "from
            ' seller"; zero or a negative difference keeps "to seller".
            diffAmount = CDbl(Format(buyerAmount - sellerAmount, "0.00"))
            SetNewTransactionData(row, diffAmount)
            row(colAmt) = Format(System.Math.Abs(amount), "0.00")
            payee = CStr(ParentBO_.Client.DataTable().Rows(0).Item("Seller1"))
            SetPayee(row, payee)
            memo = "Cash at settlement to seller"
            If diffAmount > 0 Then
                memo = "Cash at settlement from seller"
            End If
            SetMemo(row, memo)
            ParentBO_.Transactions.DataTable.Rows.Add(row)
        End If
    End Sub

    Private Sub ProcessBlock700()
        Dim amount As Double
        Dim buyerAmount As Double
        Dim sellerAmount As Double
        Dim row As DataRow
        Dim lineIndex As String
        Dim Index As Int32
        Dim rowAmount As Double = 0

        For Index = 701 To 702          ' Broker commissions
            buyerAmount = GetRowAmount("n700", Index.ToString, ColAmt)
            ' The nAmtTo node holds the part of this commission paid out of the 200 block, and the
            ' two branches below use it differently.
            amount = GetRowAmount("n200", "nAmtTo" & Index.ToString)
            ' When netted, the whole commission joins NettedAmount and only the nAmtTo part is
            ' posted, without MakePaymentRec; otherwise the remainder is posted. For example,
            ' 6000.00 with nAmtTo 2000.00 posts 4000.00.
            If IsLineNetted("n700", Index.ToString) Then
                NettedAmount = CDbl(Format(NettedAmount + buyerAmount, "0.00"))
                If amount <> 0 Then
                    row = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(row, amount)
                    SetPayee(row, GetRowDescription("n700", Index.ToString, True))
                    SetMemo(row, GetRowMemo(Index))
                    ParentBO_.Transactions.DataTable.Rows.Add(row)
                End If
            Else
                buyerAmount = CDbl(Format(buyerAmount - amount, "0.00"))
                If buyerAmount <> 0 Then
                    row = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(row, buyerAmount * MakePaymentRec)
                    SetPayee(row, GetRowDescription("n700", Index.ToString, True))
                    SetMemo(row, GetRowMemo(Index))
                    ParentBO_.Transactions.DataTable.Rows.Add(row)
                End If
            End If
        Next

        lineIndex = "704"

        buyerAmount = GetRowAmount("n700", lineIndex, ColBuyerFund)
        sellerAmount = GetRowAmount("n700", lineIndex, ColSellerFund)
        rowAmount = CDbl(Format(buyerAmount + sellerAmount, "0.00"))

        '------------------------------------------------------------------------------------------
        amount = GetRowAmount("n200", "nAmtTo" & lineIndex) ' second broker commission payoff
        '------------------------------------------------------------------------------------------

        If IsLineNetted("n700", lineIndex) Then
            NettedAmount = CDbl(Format(NettedAmount + rowAmount, "0.00"))
            If amount <> 0 Then
                row = ParentBO_.Transactions.DataTable.NewRow
                SetNewTransactionData(row, amount)
                row("payee") = GetRowPayor("n700", lineIndex)
                SetMemo(row, GetRowDescription("n700", lineIndex, False))
                ParentBO_.Transactions.DataTable.Rows.Add(row)
            End If
        Else
            ' Example: a buyer share of 300.00 plus a seller share of 200.00 with nAmtTo704 of
            ' 100.00 posts 400.00.
            rowAmount = CDbl(Format(rowAmount - amount, "0.00"))
            If rowAmount <> 0 Then

                row = ParentBO_.Transactions.DataTable.NewRow
                SetNewTransactionData(row, rowAmount * MakePaymentRec)
                row("payee") = GetRowPayor("n700", lineIndex)
                SetMemo(row, GetRowDescription("n700", lineIndex, False))
                ParentBO_.Transactions.DataTable.Rows.Add(row)
            End If
        End If
    End Sub

    Private Sub ProcessBlock800()
        Dim row As DataRow
        Dim sLender As String
        Dim Index As Int32
        Dim moreCount As Int32
        Dim rowAmount As Double = 0
        Dim buyerAmount As Double
        Dim sellerAmount As Double
        Dim isN812Line As Boolean = False
        Dim sN812Option As String

        Index = 812
        moreCount = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(ParentBO_.UriPrefix & "n800/more")

        If (moreCount <= 0) Then
            Index = 813
        End If

        isN812Line = False
        For IndexString As Int32 = 801 To Index     ' Depends Of Settlement
            buyerAmount = GetRowAmount("n800", IndexString.ToString, ColBuyerFund)
            sellerAmount = GetRowAmount("n800", IndexString.ToString, ColSellerFund)
            rowAmount = CDbl(Format(buyerAmount + sellerAmount, "0.00"))
            If IsLineNetted("n800", IndexString.ToString) Then
                NettedAmount = CDbl(Format(NettedAmount + rowAmount, "0.00"))
            ElseIf rowAmount <> 0 Then
                isN812Line = False
                Select Case IndexString
                    Case 812
                        sN812Option = ParentBO_.HUDDATAPROVIDER.getNodePropertyValue(ParentBO_.UriPrefix & "n800", "n812Option")
                        If (sN812Option.Trim = "1") Then ' Split the 812 line in case of other fee.
                            NettedAmount = CDbl(Format(NettedAmount - rowAmount, "0.00"))
                        Else
                            isN812Line = True
                        End If
                End Select

                If Not isN812Line Then
                    row = ParentBO_.Transactions.DataTable.NewRow
                    SetNewTransactionData(row, rowAmount * MakePaymentRec)
                    Select Case IndexString
                        ' The payee depends on the line group: the lender for 801 and 802, the
                        ' description for 803 to 805 and 812, and the line's payor for the rest.
                        Case 801 To 802         ' Lender's service charge.
                            sLender = GetLenderName()
                            SetPayee(row, sLender)
                            SetMemo(row, GetRowMemo(IndexString))
                        Case 803 To 805, 812    ' Misc charges.
                            SetPayee(row, GetRowDescription("n800", IndexString.ToString, True))
                            SetMemo(row, GetRowMemo(IndexString))
                        Case Else
                            row("payee") = GetRowPayor("n800", IndexString.ToString)
                            SetMemo(row, GetRowDescription("n800", IndexString.ToString, False))
                    End Select
                    ParentBO_.Transactions.DataTable.Rows.Add(row)
                End If
            End If
        Next

        ' Process <more> lines.
        If moreCount > 0 Then
            ProcessMoreData("n800", moreCount)
        End If
    End Sub

    Private Sub ProcessBlock1300()
        Dim moreCount As Int32
        Dim Index As Int32
        Dim row As DataRow
        Dim buyerAmount As Double
        Dim sellerAmount As Double
        Dim rowAmount As Double = 0

        Index = 1305
        moreCount = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(ParentBO_.UriPrefix & "n1300/more")

        If (moreCount <= 0) Then
            Index = 1306
        End If

        For lineIndex As Int32 = 1301 To Index
            buyerAmount = GetRowAmount("n1300", lineIndex.ToString, ColBuyerFund)
            sellerAmount = GetRowAmount("n1300", lineIndex.ToString, ColSellerFund)
            rowAmount = CDbl(Format(buyerAmount + sellerAmount, "0.00"))
            If IsLineNetted("n1300", lineIndex.ToString) Then
                NettedAmount = CDbl(Format(NettedAmount + rowAmount, "0.00"))
            ElseIf rowAmount <> 0 Then
                row = ParentBO_.Transactions.DataTable.NewRow
                SetNewTransactionData(row, rowAmount * MakePaymentRec)
                Select Case lineIndex
                    Case 1301 To 1302
                        SetPayee(row, GetRowDescription("n1300", lineIndex.ToString, True))
                        SetMemo(row, GetRowMemo(lineIndex))
                    Case Else
                        row("payee") = GetRowPayor("n1300", lineIndex.ToString)
                        SetMemo(row, GetRowDescription("n1300", lineIndex.ToString, False))
                End Select
                ParentBO_.Transactions.DataTable.Rows.Add(row)
            End If
        Next

        ' Process <more> lines.
        If moreCount > 0 Then
            ProcessMoreData("n1300", moreCount)
        End If
    End Sub


End Class
