''' <summary>
''' Builds ledger rows from a Purchase's closing-cost groups. Subclasses choose the block order
''' and supply the 1100-group limits.
''' </summary>
Public MustInherit Class LedgerCreator
    Protected TransactionDate As DateTime
    Protected ParentBO_ As Purchase
    ''' <summary>
    ''' Multiplier that turns a charge into a negative amount, which SetNewTransactionData
    ''' records as a withdrawal. For example, a 150 fee becomes -150, a Withdraw of 150.00.
    ''' </summary>
    Protected MakePaymentRec As Double = -1
    ''' <summary>
    ''' Running total of every line marked Net. Callers reset it before an import; the
    ''' loan-proceeds row subtracts it at the end.
    ''' </summary>
    Protected NettedAmount As Double = 0.0
    Friend MustOverride Sub StartImport()
    ''' <summary>
    ''' Last fixed line number of 1109 onward. One more line is processed when the More view is
    ''' empty.
    ''' </summary>
    Protected MustOverride ReadOnly Property GetGroup1100MaxRowNum() As Integer
    Protected MustOverride ReadOnly Property Get1101Payor() As String

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub
    ''' <summary>
    ''' Must run before any row is built, because every row takes this date.
    ''' </summary>
    Protected Sub SetTransactionDate()
        TransactionDate = ParentBO_.GetTransactionDate
    End Sub

    Protected Sub ProcessBlock800()
        Dim BorrowerAmt As Double = 0.0, SellerAmt As Double = 0.0
        Dim Net As Boolean
        Dim DescPayNetBS As DescPayorNetBorroSeller
        Dim NewRow As DataRow = Nothing
        Dim Payor As String = ""
        Dim Description As String = ""

        Dim MoreCount As Integer = 0
        Dim MaxLine As Integer = 810
        Dim CurrAmt As Double
        DescPayNetBS = Nothing
        ' The count is taken from the view, so it counts only the rows that the view's filter lets
        ' through. The same count later decides whether ProcessMoreData runs.
        MoreCount = ParentBO_.Group800.More.DataView.Count
        If MoreCount <= 0 Then
            MaxLine = MaxLine + 1
        End If
        Dim I As Integer
        For I = 803 To MaxLine
            DescPayNetBS = Nothing
            With ParentBO_.Group800
                Select Case I
                    Case 803
                        DescPayNetBS = .Line3
                        Description = GetRowMemo(I)
                    Case 804
                        DescPayNetBS = .Line4
                        Description = GetRowMemo(I)
                    Case 805
                        DescPayNetBS = .Line5
                        Description = GetRowMemo(I)
                    Case 806
                        DescPayNetBS = .Line6
                        Description = GetRowMemo(I)
                    Case 807
                        DescPayNetBS = .Line7
                        Description = GetRowMemo(I)
                    Case 808
                        DescPayNetBS = .Line8
                        ' From 808 onward the memo is the text entered on the line itself, because
                        ' GetRowMemo has no entry for these numbers.
                        Description = DescPayNetBS.Description
                    Case 809
                        DescPayNetBS = .Line9
                        Description = DescPayNetBS.Description
                    Case 810
                        DescPayNetBS = .Line10
                        Description = DescPayNetBS.Description
                    Case 811
                        DescPayNetBS = .Line11
                        Description = DescPayNetBS.Description
                End Select
                With DescPayNetBS
                    BorrowerAmt = .BorrowerAmt
                    SellerAmt = .SellerAmt
                    Net = .Net
                    Payor = .Payor
                End With
            End With
            ' Format returns a string that converts back to Double, so the sum is rounded to
            ' two decimals. For example, 100.1 + 25.257 gives 125.36.
            CurrAmt = Format(BorrowerAmt + SellerAmt, "0.00")

            ' Netted lines never create a row. Otherwise a zero amount, which reads as False,
            ' is skipped.
            If Net Then
                ' The running total is rounded to two decimals after each addition, so many small
                ' netted lines cannot leave long fractional tails.
                NettedAmount = Format(NettedAmount + CurrAmt, "0.00")
            ElseIf CurrAmt Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                ' For example, CurrAmt 125.36 becomes -125.36, which SetNewTransactionData records
                ' as a Withdraw of 125.36.
                SetNewTransactionData(NewRow, CurrAmt * MakePaymentRec)
                ' The payee passes through GetCleanPayorValue: a leading "from " or "to " is
                ' stripped, then the text is trimmed and cut to 40 characters.
                NewRow.Item("payee") = GetCleanPayorValue(Payor)
                SetMemo(NewRow, Description)
                ' Rows are added as each line is read, so ledger order follows line order, and any
                ' More rows come after the fixed lines.
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Next
        If MoreCount > 0 Then
            ProcessMoreData(ParentBO_.Group800.More.DataView)
        End If
    End Sub
    Protected Sub ProcessBlock900()
        Dim BorrowerAmt As Double = 0.0, SellerAmt As Double = 0.0
        Dim Net As Boolean
        Dim DescPayNetBS As DescPayorNetBorroSeller
        Dim NewRow As DataRow = Nothing
        Dim Payor As String = ""
        Dim Description As String = ""

        Dim MoreCount As Integer = 0
        Dim MaxLine As Integer = 904
        Dim CurrAmt As Double
        Dim I As Integer

        MoreCount = ParentBO_.Group900.More.DataView.Count
        If MoreCount <= 0 Then
            ' Setting 905 directly has the same effect as the +1 used in the other blocks: the
            ' last fixed line is posted only when the More view is empty.
            MaxLine = 905
        End If

        For I = 901 To MaxLine
            DescPayNetBS = Nothing
            With ParentBO_.Group900
                Select Case I
                    Case 901
                        ' The amounts and Net flag of Line1BorrowerPayor are still used. Only its
                        ' payee is replaced by the lender name.
                        DescPayNetBS = .Line1BorrowerPayor
                        With DescPayNetBS
                            ' The interest line is always paid to the lender, whatever
                            ' Line1BorrowerPayor holds.
                            Payor = GetLenderName()
                            Description = GetRowMemo(I)
                        End With
                    Case 902
                        DescPayNetBS = .Line2
                        With DescPayNetBS
                            Payor = .Payor
                            Description = GetRowMemo(I)
                        End With
                    Case 903
                        DescPayNetBS = .Line3
                        With DescPayNetBS
                            Payor = .Payor
                            Description = GetRowMemo(I)
                        End With
                    Case 904
                        DescPayNetBS = .Line4
                        With DescPayNetBS
                            Payor = .Payor
                            Description = .Description
                        End With
                    Case 905
                        DescPayNetBS = .Line5
                        With DescPayNetBS
                            Payor = .Payor
                            Description = .Description
                        End With
                End Select
            End With
            ' The amounts are read after the Select. All five line numbers assign DescPayNetBS, so
            ' this With always has an object.
            With DescPayNetBS
                BorrowerAmt = .BorrowerAmt
                SellerAmt = .SellerAmt
                Net = .Net
            End With
            CurrAmt = Format(BorrowerAmt + SellerAmt, "0.00")

            If Net Then
                NettedAmount = Format(NettedAmount + CurrAmt, "0.00")
            ElseIf CurrAmt Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, CurrAmt * MakePaymentRec)
                NewRow.Item("payee") = GetCleanPayorValue(Payor)
                SetMemo(NewRow, Description)
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Next

        If MoreCount > 0 Then
            ProcessMoreData(ParentBO_.Group900.More.DataView)
        End If
    End Sub
    ''' <summary>
    ''' Handles block 1000 as a single line, 1001, read from separate amount and Net properties.
    ''' There is no loop and no More view, so no extra escrow rows are posted here.
    ''' </summary>
    Protected Sub ProcessBlock1000()
        Dim BorrowerAmt As Double = 0.0, SellerAmt As Double = 0.0
        Dim Net As Boolean
        Dim NewRow As DataRow = Nothing
        Dim Description As String = ""
        Dim Payor As String = ""
        Dim PaymentTotal As Double = 0.0


        With ParentBO_.Group1000
            BorrowerAmt = .Line1BorrowerAmount
            SellerAmt = .Line1SellerAmount
            Net = .Line1Net
            ' The escrow line is always paid to the lender.
            Payor = GetLenderName()
            Description = GetRowMemo(1001)
        End With
        ' As in the other blocks, a netted amount only grows NettedAmount, and a zero total after
        ' rounding posts no row.
        PaymentTotal = Format(BorrowerAmt + SellerAmt, "0.00")
        If Net Then
            NettedAmount = Format(NettedAmount + PaymentTotal, "0.00")
        ElseIf PaymentTotal Then
            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
            SetNewTransactionData(NewRow, PaymentTotal * MakePaymentRec)
            NewRow.Item("payee") = GetCleanPayorValue(Payor)
            SetMemo(NewRow, Description)
            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
        End If
    End Sub
    Protected Sub ProcessBlock1100()
        ' Starts at zero on each call, so included amounts never carry over from an earlier
        ' import. The two helpers receive it ByRef and add to it.
        Dim AmtIncludedIn1101 As Double = 0.0
        ProcessLine1102To1104(AmtIncludedIn1101)
        ProcessLine1109To1111(AmtIncludedIn1101)
        ' Runs last on purpose: both calls above add included borrower amounts into
        ' AmtIncludedIn1101, and this line posts only what remains. For example, a total of
        ' 900 with 400 included from 1102 and 100 from 1109 posts 400.
        ProcessLine1101(AmtIncludedIn1101)
    End Sub
    Private Sub ProcessLine1101(ByVal AmtIncludedIn1101 As Double)
        Dim BorrowerAmt As Double = 0.0, SellerAmt As Double = 0.0
        Dim Net As Boolean
        Dim NewRow As DataRow = Nothing
        Dim DescPayNetBS As DescPayorNetBorroSeller
        Dim Description As String = ""
        Dim Payor As String = ""
        Dim PaymentTotal As Double = 0.0

        DescPayNetBS = ParentBO_.Group1100.Line1
        Payor = Get1101Payor
        With DescPayNetBS
            BorrowerAmt = .BorrowerAmt
            SellerAmt = .SellerAmt
            Net = .Net
            Description = GetRowMemo(1101)
        End With
        PaymentTotal = Format(BorrowerAmt + SellerAmt, "0.00")
        If Net Then
            NettedAmount = Format(NettedAmount + PaymentTotal, "0.00")
        ElseIf PaymentTotal - AmtIncludedIn1101 Then
            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
            ' If the included amounts exceed the total, the product is positive and the row
            ' becomes a Deposit. For example, a total of 300 with 400 included gives (300 - 400) *
            ' -1 = 100, a Deposit of 100.
            SetNewTransactionData(NewRow, (PaymentTotal - AmtIncludedIn1101) * MakePaymentRec)
            NewRow.Item("payee") = GetCleanPayorValue(Payor)
            SetMemo(NewRow, Description)
            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
        End If
    End Sub
    Private Sub ProcessLine1102To1104(ByRef AmtIncludedIn1101 As Double)
        Dim BorrowerAmt As Double = 0.0, SellerAmt As Double = 0.0
        Dim Net As Boolean
        Dim NewRow As DataRow = Nothing
        Dim DescPayNetBS As DescPayorNetBorroSeller
        Dim Description As String = ""
        Dim Payor As String = ""
        Dim PaymentTotal As Double = 0.0
        Dim I As Integer
        For I = 1102 To 1104
            DescPayNetBS = Nothing
            With ParentBO_.Group1100
                Select Case I
                    Case 1102
                        DescPayNetBS = .Line2
                        Payor = .Line2.Payor
                    Case 1103
                        DescPayNetBS = .Line3
                        Payor = .Line3.Payor
                    Case 1104
                        DescPayNetBS = .Line4
                        Payor = .Line1.Payor
                End Select
            End With
            With DescPayNetBS
                ' An included 1104 drops its borrower share and adds nothing to
                ' AmtIncludedIn1101. Included 1102 and 1103 borrower amounts are counted
                ' toward 1101 and still posted on their own line.
                If I = 1104 And .Include Then
                    BorrowerAmt = 0.0
                Else
                    BorrowerAmt = .BorrowerAmt
                    If .Include Then
                        ' This is counted even when the line is netted, so 1101 is reduced
                        ' either way.
                        AmtIncludedIn1101 += BorrowerAmt
                    End If
                End If
                SellerAmt = .SellerAmt
                Net = .Net
                ' The memo for all three lines comes from GetRowMemo, so text typed on these lines
                ' is not used.
                Description = GetRowMemo(I)
            End With
            ' Only this total is rounded. The split rows below pass the raw shares, which
            ' SetNewTransactionData then formats to two decimals.
            PaymentTotal = Format(BorrowerAmt + SellerAmt, "0.00")
            If Net Then
                NettedAmount = Format(NettedAmount + PaymentTotal, "0.00")
            ElseIf PaymentTotal Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                Select Case I
                    Case 1102
                        ' When both shares of 1102 are non-zero it becomes two rows, borrower
                        ' then seller, with the same payee and memo. The seller row is
                        ' finished by the shared code after the Select.
                        If BorrowerAmt AndAlso SellerAmt Then
                            SetNewTransactionData(NewRow, BorrowerAmt * MakePaymentRec)
                            NewRow.Item("payee") = GetCleanPayorValue(Payor)
                            SetMemo(NewRow, Description)
                            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)

                            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                            ' For example, borrower 200 and seller 50 give a Withdraw of 200 and
                            ' then this Withdraw of 50, rather than a single 250 row.
                            SetNewTransactionData(NewRow, SellerAmt * MakePaymentRec)
                        Else
                            ' If either share is zero, 1102 posts one row of the rounded total,
                            ' like 1103 and 1104.
                            SetNewTransactionData(NewRow, PaymentTotal * MakePaymentRec)
                        End If
                    Case Else
                        SetNewTransactionData(NewRow, PaymentTotal * MakePaymentRec)
                End Select
                ' This finishes the single row, or the seller row when 1102 was split.
                NewRow.Item("payee") = GetCleanPayorValue(Payor)
                SetMemo(NewRow, Description)
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Next
    End Sub
    Private Sub ProcessLine1109To1111(ByRef AmtIncludedIn1101 As Double)
        Dim BorrowerAmt As Double = 0.0, SellerAmt As Double = 0.0
        Dim Net As Boolean
        Dim NewRow As DataRow = Nothing
        Dim DescPayNetBS As DescPayorNetBorroSeller
        Dim Description As String = ""
        Dim Payor As String = ""
        Dim MoreCount As Integer = 0
        ' GetGroup1100MaxRowNum plus one must not exceed 1112. Later numbers match no Case, so
        ' DescPayNetBS stays Nothing and the With block below fails.
        Dim MaxLine As Integer = GetGroup1100MaxRowNum
        Dim CurrAmt As Double
        Dim I As Integer
        MoreCount = ParentBO_.Group1100.More.DataView.Count

        ' For example, if GetGroup1100MaxRowNum is 1111, an empty More view processes 1109 to
        ' 1112, while one or more More rows limit the loop to 1109 to 1111.
        If MoreCount <= 0 Then
            MaxLine = MaxLine + 1
        End If

        For I = 1109 To MaxLine
            DescPayNetBS = Nothing
            With ParentBO_.Group1100
                Select Case I
                    Case 1109
                        DescPayNetBS = .Line9
                    Case 1110
                        DescPayNetBS = .Line10
                    Case 1111
                        DescPayNetBS = .Line11
                    Case 1112
                        DescPayNetBS = .Line12
                End Select
            End With
            With DescPayNetBS
                BorrowerAmt = .BorrowerAmt
                ' The amount is counted whether or not the line is netted or zero. A zero borrower
                ' amount simply adds nothing.
                If .Include Then
                    AmtIncludedIn1101 += BorrowerAmt
                End If
                SellerAmt = .SellerAmt
                Net = .Net
                Payor = .Payor
                Description = .Description
            End With
            CurrAmt = Format(BorrowerAmt + SellerAmt, "0.00")
            If Net Then
                NettedAmount = Format(NettedAmount + CurrAmt, "0.00")
            ElseIf CurrAmt Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, CurrAmt * MakePaymentRec)
                NewRow.Item("payee") = GetCleanPayorValue(Payor)
                SetMemo(NewRow, Description)
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Next
        If MoreCount > 0 Then
            ' LastLine is not posted here; only its included borrower amount is counted.
            ' ProcessMoreData does not touch AmtIncludedIn1101, so this is the only inclusion
            ' added when More rows exist.
            If ParentBO_.Group1100.LastLine.Include Then
                AmtIncludedIn1101 += ParentBO_.Group1100.LastLine.BorrowerAmt
            End If
            ' Called without Included, so the borrower amounts of extra 1100 rows are posted in
            ' full and are not counted toward 1101.
            ProcessMoreData(ParentBO_.Group1100.More.DataView)
        End If
    End Sub
    Protected Sub ProcessBlock1200()
        Dim BorrowerAmt As Double = 0.0, SellerAmt As Double = 0.0
        Dim Net As Boolean
        Dim NewRow As DataRow = Nothing
        Dim DescPayNetBS As DescPayorNetBorroSeller
        Dim Description As String = ""
        Dim Payor As String = ""
        Dim PaymentTotal As Double = 0.0
        Dim MoreCount As Integer = 0
        Dim MaxLine As Integer = 1206
        DescPayNetBS = Nothing
        MoreCount = ParentBO_.Group1200.More.DataView.Count
        If MoreCount <= 0 Then
            MaxLine = MaxLine + 1
        End If
        Dim I As Integer
        For I = 1201 To MaxLine
            ' All seven line numbers match a Case, and each Case sets every amount, flag, payor
            ' and description, so no value from the previous pass is reused.
            With ParentBO_.Group1200
                Select Case I
                    Case 1201
                        With .Line1
                            BorrowerAmt = .BorrowerAmt
                            SellerAmt = .SellerAmt
                            Net = .Net
                            Payor = .Payor
                        End With
                        Description = GetRowMemo(I)
                    Case 1202
                        With .Line2
                            BorrowerAmt = .BorrowerAmt
                            SellerAmt = .SellerAmt
                            Net = .Net
                        End With
                        Payor = .Line1.Payor
                        Description = GetRowMemo(I)
                    Case 1203
                        With .Line3
                            BorrowerAmt = .BorrowerAmt
                            SellerAmt = .SellerAmt
                            Net = .Net
                            Payor = .Payor
                        End With
                        Description = GetRowMemo(I)
                    Case 1204
                        With .Line4
                            BorrowerAmt = .BorrowerAmt
                            SellerAmt = .SellerAmt
                            Net = .Net
                        End With
                        Payor = .Line3.Payor
                        Description = GetRowMemo(I)
                    Case 1205
                        With .Line5
                            BorrowerAmt = .BorrowerAmt
                            SellerAmt = .SellerAmt
                            Net = .Net
                        End With
                        Payor = .Line3.Payor
                        Description = GetRowMemo(I)
                    Case 1206
                        With .Line6
                            ' The borrower share of 1206 is never posted, whatever the line holds.
                            ' Only the seller share reaches the ledger or NettedAmount.
                            BorrowerAmt = 0.0
                            SellerAmt = .SellerAmt
                            Net = .Net
                            Description = .Description
                        End With
                        ' Any value of L6IncludeTo other than L1 sends the row to the Line3 payee.
                        If .L6IncludeTo = grp1200.IncludeToLine.L1 Then
                            Payor = .Line1.Payor
                        Else
                            Payor = .Line3.Payor
                        End If
                    Case 1207
                        With .Line7
                            BorrowerAmt = 0.0
                            SellerAmt = .SellerAmt
                            Net = .Net
                            Description = .Description
                        End With
                        If .L7IncludeTo = grp1200.IncludeToLine.L1 Then
                            Payor = .Line1.Payor
                        Else
                            Payor = .Line3.Payor
                        End If
                End Select
            End With
            ' For example, a 1206 line with borrower 80 and seller 20 posts a Withdraw of 20.
            PaymentTotal = Format(BorrowerAmt + SellerAmt, "0.00")
            If Net Then
                NettedAmount = Format(NettedAmount + PaymentTotal, "0.00")
            ElseIf PaymentTotal Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, PaymentTotal * MakePaymentRec)
                NewRow.Item("payee") = GetCleanPayorValue(Payor)
                SetMemo(NewRow, Description)
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Next
        If MoreCount > 0 Then
            ' Included = True drops the borrower amount of every extra 1200 row, matching 1206
            ' and 1207.
            ProcessMoreData(ParentBO_.Group1200.More.DataView, True)
        End If
    End Sub

    Protected Sub ProcessBlock1300()
        Dim BorrowerAmt As Double = 0.0, SellerAmt As Double = 0.0
        Dim Net As Boolean
        Dim NewRow As DataRow = Nothing
        Dim DescPayNetBS As DescPayorNetBorroSeller
        Dim Description As String = ""
        Dim Payor As String = ""
        Dim MoreCount As Integer = 0
        Dim MaxLine As Integer = 1307
        Dim CurrAmt As Double
        Dim I As Integer

        MoreCount = ParentBO_.Group1300.More.DataView.Count
        If MoreCount <= 0 Then
            ' Assigning 1308 directly is the same as the +1 step in other blocks.
            MaxLine = 1308
        End If

        For I = 1302 To MaxLine
            DescPayNetBS = Nothing
            With ParentBO_.Group1300
                Select Case I
                    Case 1302
                        DescPayNetBS = .Line2
                    Case 1303
                        DescPayNetBS = .Line3
                    Case 1304
                        DescPayNetBS = .Line4
                    Case 1305
                        DescPayNetBS = .Line5
                    Case 1306
                        DescPayNetBS = .Line6
                    Case 1307
                        DescPayNetBS = .Line7
                    Case 1308
                        DescPayNetBS = .Line8
                End Select
            End With
            ' Each number from 1302 to 1308 assigns DescPayNetBS above, so this With never sees
            ' Nothing.
            With DescPayNetBS
                BorrowerAmt = .BorrowerAmt
                SellerAmt = .SellerAmt
                Net = .Net
                Payor = .Payor
                Description = .Description
            End With
            CurrAmt = Format(BorrowerAmt + SellerAmt, "0.00")
            If Net Then
                NettedAmount = Format(NettedAmount + CurrAmt, "0.00")
            ElseIf CurrAmt Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, CurrAmt * MakePaymentRec)
                NewRow.Item("payee") = GetCleanPayorValue(Payor)
                SetMemo(NewRow, Description)
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Next
        If MoreCount > 0 Then
            ProcessMoreData(ParentBO_.Group1300.More.DataView)
        End If
    End Sub
    ''' <summary>
    ''' Posts one row per non-zero Amount in the lender items view, in view order. Payee and memo go
    ''' through the same cleaning and 40-character limits as the closing-cost rows.
    ''' </summary>
    Protected Sub ProcessAdditionalLenderTransactions()
        Dim NewRow As DataRow = Nothing
        Dim Payor As String = ""
        Dim Description As String = ""
        Dim Amount As Double = 0.0
        Dim DataView As System.Data.DataView
        DataView = ParentBO_.GroupLenderItems.GetDataView
        ' This holds the row count, not an index. The loop therefore runs from 0 to count - 1, and
        ' an empty view posts nothing.
        Dim lastIndex As Integer = DataView.Count
        If lastIndex > 0 Then
            Dim I As Integer
            For I = 0 To lastIndex - 1
                ' These amounts keep their stored sign and skip MakePaymentRec, so a positive
                ' value is a deposit. They are never netted and do not change NettedAmount.
                Amount = DataView(I).Item("Amount")
                If Amount Then
                    ' ToString turns a DBNull payor or description into an empty string before
                    ' cleaning.
                    Payor = DataView(I).Item("Payor").ToString
                    Description = DataView(I).Item("Description").ToString
                    NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                    SetNewTransactionData(NewRow, Amount)
                    NewRow.Item("payee") = GetCleanPayorValue(Payor)
                    SetMemo(NewRow, Description)
                    ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Posts the free-form extra rows of a block. A null AmountB or AmountS counts as 0, and a
    ''' null NetFlag means not netted. Included discards the borrower amount.
    ''' </summary>
    Protected Sub ProcessMoreData(ByVal DV As System.Data.DataView, Optional ByVal Included As Boolean = False)
        Dim BorrowerAmt As Double = 0.0, SellerAmt As Double = 0.0
        Dim Net As Boolean
        Dim NewRow As DataRow = Nothing
        Dim Description As String = ""
        Dim Payor As String = ""
        Dim CurrAmt As Double = 0.0
        Dim DR As DataRow
        Dim DRV As DataRowView
        ' Rows are read through the view, so its RowFilter and row-state filter apply here.
        For Each DRV In DV
            DR = DRV.Row
            ' Values are reset for each row, so a null cell reads as 0 or False instead of keeping
            ' the previous row's value.
            BorrowerAmt = 0.0
            SellerAmt = 0.0
            Net = False
            If Not (DR.IsNull("AmountB")) Then
                ' With Included, a non-null AmountB is ignored. For example, AmountB 40 and
                ' AmountS 10 post a Withdraw of 10.
                If Included Then
                    BorrowerAmt = 0.0
                Else
                    BorrowerAmt = DR.Item("AmountB")
                End If
            End If
            If Not (DR.IsNull("AmountS")) Then
                SellerAmt = DR.Item("AmountS")
            End If
            ' For example, AmountB 40 with a null AmountS and NetFlag gives CurrAmt 40, posted as
            ' a Withdraw of 40.
            CurrAmt = Format(BorrowerAmt + SellerAmt, "0.00")
            If Not (DR.IsNull("NetFlag")) Then
                ' A non-null NetFlag is converted to Boolean. When true, the amount goes only into
                ' NettedAmount and no row is written.
                Net = DR.Item("NetFlag")
            End If
            If Net Then
                NettedAmount = Format(NettedAmount + CurrAmt, "0.00")
            ElseIf CurrAmt Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, CurrAmt * MakePaymentRec)
                ' Appending "" turns a DBNull payor or description into an empty string.
                Payor = DR.Item("Payor") & ""
                NewRow.Item("payee") = GetCleanPayorValue(Payor)
                Description = DR.Item("Description") & ""
                SetMemo(NewRow, Description)
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Next
    End Sub
    ''' <summary>
    ''' The sign of TransAmt picks the type, and the stored amount is always positive. Zero
    ''' would be a Deposit, but callers skip zero amounts.
    ''' </summary>
    Protected Sub SetNewTransactionData(ByVal NewRow As DataRow, ByVal TransAmt As Double)
        ' This is the date stored by SetTransactionDate. Before that call it is the DateTime
        ' default.
        NewRow.Item("transDate") = TransactionDate
        NewRow.Item("transType") = GetTransType(TransAmt)
        ' The amount is written as a two-decimal string of the absolute value. For example,
        ' -125.356 is stored as 125.36 with type Withdraw.
        NewRow.Item("amount") = Format(Math.Abs(TransAmt), "0.00")
    End Sub
    ''' <summary>
    ''' A negative amount gives Withdraw. Zero and positive amounts give Deposit.
    ''' </summary>
    Protected Function GetTransType(ByVal TransAmount As Double) As Constants.TransType
        If TransAmount < 0.0 Then
            Return Constants.TransType.Withdraw
        End If
        Return Constants.TransType.Deposit
    End Function
    ''' <summary>
    ''' Trims and cuts to 40 characters but does not strip "from " or "to ", unlike
    ''' GetCleanPayorValue.
    ''' </summary>
    Protected Sub SetPayee(ByVal NewRow As DataRow, ByVal PayTo As String)
        ' The text is trimmed before it is measured, so surrounding spaces do not count toward the
        ' 40 characters.
        If PayTo.Trim.Length > 40 Then
            NewRow.Item("payee") = PayTo.Trim.Substring(0, 40)
        Else
            NewRow.Item("payee") = PayTo.Trim
        End If
    End Sub

    ''' <summary>
    ''' Memo is trimmed and cut to 40 characters. An empty value stays empty.
    ''' </summary>
    Protected Sub SetMemo(ByVal NewRow As DataRow, ByVal Value As String)
        ' For example, a 45-character description with no surrounding spaces keeps its first 40
        ' characters.
        If Value.Trim.Length > 40 Then
            NewRow.Item("memo") = Value.Trim.Substring(0, 40)
        Else
            NewRow.Item("memo") = Value.Trim
        End If
    End Sub
    ''' <summary>
    ''' Without ExcludeFromTo the text comes back unchanged: no trimming and no length limit.
    ''' </summary>
    Protected Function GetCleanDescriptionValue(ByVal Description As String, Optional ByVal ExcludeFromTo As Boolean = False) As String
        ' With ExcludeFromTo, "from " is removed first and "to " second. So "from to Bank" becomes
        ' "Bank", but "to from Bank" becomes "from Bank".
        Dim RetVal As String = Description
        If ExcludeFromTo Then
            If RetVal.StartsWith("from ", StringComparison.CurrentCultureIgnoreCase) Then
                RetVal = RetVal.Substring("from ".Length)
            End If
            If RetVal.StartsWith("to ", StringComparison.CurrentCultureIgnoreCase) Then
                RetVal = RetVal.Substring("to ".Length)
            End If
        End If
        Return RetVal
    End Function
    ''' <summary>
    ''' Strips a leading "from " and then "to ", case-insensitively, then trims and keeps at
    ''' most 40 characters. For example, "To City Water" becomes "City Water". Leading spaces
    ''' stop the strip, because trimming happens after it.
    ''' </summary>
    Protected Function GetCleanPayorValue(ByVal Payor As String) As String
        Dim Payee As String = Payor
        ' The prefix is stripped before trimming, then the result is trimmed and limited to 40
        ' characters.
        ClearPayeePrefix(Payee)
        If Payee.Trim.Length > 40 Then
            Return Payee.Trim.Substring(0, 40)
        End If
        Return Payee.Trim
    End Function
    ''' <summary>
    ''' ByRef lets the caller's variable receive the shortened text. As in GetCleanDescriptionValue,
    ''' "from " is checked before "to ", so only that order strips both.
    ''' </summary>
    Private Sub ClearPayeePrefix(ByRef Payee As String)
        If Payee.StartsWith("from ", StringComparison.CurrentCultureIgnoreCase) Then
            Payee = Payee.Substring("from ".Length)
        End If
        If Payee.StartsWith("to ", StringComparison.CurrentCultureIgnoreCase) Then
            Payee = Payee.Substring("to ".Length)
        End If
    End Sub
    Protected Function GetLenderName() As String
        Return ParentBO_.Lender.Name1
    End Function

    ''' <summary>
    ''' Fixed memo text for numbered statement lines. Any number not listed returns an empty
    ''' string.
    ''' </summary>
    Protected Function GetRowMemo(ByVal RowNum As Integer) As String
        ' Numbers with no Case keep this empty string. Those lines either pass their own
        ' description or post with an empty memo.
        Dim RetVal As String = ""
        Select Case RowNum
            Case 201
                RetVal = "Deposit/earnest money"
            Case 202, 1600
                RetVal = "Loan proceeds"
            Case 504
                RetVal = "Payoff of first mortgage loan"
            Case 505
                RetVal = "Payoff of second mortgage loan"
            Case 701, 702
                RetVal = "Sales/Broker's Commission"
            Case 803
                RetVal = "Adjusted loan origination fee"
            Case 804
                RetVal = "Appraisal fee"
            Case 805
                RetVal = "Credit report"
            Case 806
                RetVal = "Tax service fee"
            Case 807
                RetVal = "Flood certification"
            Case 901 'Label this "Per diem interest from 10/25/93 to 10/31/93 ($4.29/day)" as known in Blk1 of the HUD1A form
                RetVal = "Interest"
            Case 902
                RetVal = "Mortgage Insurance Premium"
            Case 903
                ' The apostrophe is a typographic character, not ASCII, and it is stored in the
                ' memo as written.
                RetVal = "Homeowner’s insurance premium"
            Case 1001
                RetVal = "Escrow deposited with lender"
                'Block 11
            Case 1101
                RetVal = "Title charges"
            Case 1102
                RetVal = "Settlement or closing fee"
            Case 1103
                RetVal = "Owner’s title insurance premium"
            Case 1104
                RetVal = "Lender’s title insurance premium"
            'Block 12
            Case 1201, 1202
                RetVal = "Govt recording charges"
            Case 1203
                RetVal = "Property transfer taxes"
            Case 1204
                RetVal = "City/county tax/stamps"
            Case 1205
                RetVal = "State tax/stamps"
        End Select
        Return RetVal
    End Function
End Class
