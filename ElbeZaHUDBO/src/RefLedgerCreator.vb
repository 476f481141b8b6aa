''' <summary>
''' Builds ledger transaction rows from a Purchase's settlement data by overriding the base import.
''' StartImport sets the transaction date, clears the netted total and runs the block processors in
''' a fixed order, then any additional lender transactions, and finally saves the transaction table
''' to cache. Block 1500 turns each fixed line into a payment row or adds it to the netted total.
''' Block 1600 then posts buyer funds, the loan amount less that netted total, and the net
''' disbursement. Two overridden properties supply block 1100 settings to the base class.
''' </summary>
Public Class RefLedgerCreator

    Inherits LedgerCreator
    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    Friend Overrides Sub StartImport()
        SetTransactionDate()
        ' Must be zeroed here because ProcessBlock1500 adds to it and ProcessBlock1600 subtracts
        ' it from the loan amount, so 1500 has to run before 1600.
        NettedAmount = 0.0
        ProcessBlock800()
        ProcessBlock900()
        ProcessBlock1000()
        ProcessBlock1100()
        ProcessBlock1200()
        ProcessBlock1300()
        ProcessBlock1500()
        ProcessBlock1600()
        ProcessAdditionalLenderTransactions()
        ' Runs only after every block has added its rows, so the cache receives the full set in
        ' one save.
        ParentBO_.LedgerBO.Transactions.SaveToCache(Nothing)
    End Sub
    Private Sub ProcessBlock1500()
        Dim Amount As Double = 0.0
        Dim Net As Boolean
        Dim NewRow As DataRow = Nothing, DescPayNetBS As DescPayorNetBorroSeller
        Dim Payor As String = "", Description As String = ""
        Dim MoreCount As Integer = 0
        Dim MaxLine As Integer = 1515
        ' Extra rows beyond the fifteen fixed lines are counted up front and handled by
        ' ProcessMoreData after the loop.
        MoreCount = ParentBO_.Group1500.More.DataView.Count
        Dim I As Integer
        ' Each number from 1501 to 1515 maps to the matching LineN (1501 to Line1, 1515 to
        ' Line15).
        For I = 1501 To MaxLine
            DescPayNetBS = Nothing
            With ParentBO_.Group1500
                Select Case I
                    Case 1501
                        DescPayNetBS = .Line1
                    Case 1502
                        DescPayNetBS = .Line2
                    Case 1503
                        DescPayNetBS = .Line3
                    Case 1504
                        DescPayNetBS = .Line4
                    Case 1505
                        DescPayNetBS = .Line5
                    Case 1506
                        DescPayNetBS = .Line6
                    Case 1507
                        DescPayNetBS = .Line7
                    Case 1508
                        DescPayNetBS = .Line8
                    Case 1509
                        DescPayNetBS = .Line9
                    Case 1510
                        DescPayNetBS = .Line10
                    Case 1511
                        DescPayNetBS = .Line11
                    Case 1512
                        DescPayNetBS = .Line12
                    Case 1513
                        DescPayNetBS = .Line13
                    Case 1514
                        DescPayNetBS = .Line14
                    Case 1515
                        DescPayNetBS = .Line15
                End Select
            End With
            With DescPayNetBS
                ' Lines flagged Include contribute zero, so they neither net nor create a row.
                If .Include Then
                    Amount = 0.0
                Else
                    ' Format returns a two-decimal string that converts back to Double, rounding
                    ' the amount to cents.
                    Amount = Format(.BorrowerAmt, "0.00")
                End If

                Net = .Net
                Payor = .Payor
                Description = .Description
            End With
            ' Netted lines only accumulate; for example 100.10 and 50.25 give NettedAmount 150.35.
            ' A non-zero Double counts as True, so zero amounts add no row.
            If Net Then
                NettedAmount = Format(NettedAmount + Amount, "0.00")
            ElseIf Amount Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, Amount * MakePaymentRec)
                NewRow.Item("payee") = GetCleanPayorValue(Payor)
                SetMemo(NewRow, Description)
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Next
        If MoreCount > 0 Then
            ProcessMoreData(ParentBO_.Group1500.More.DataView)
        End If
    End Sub
    Private Sub ProcessBlock1600()
        Dim NewRow As DataRow = Nothing
        Dim Amount As Double = 0.0
        Amount = ParentBO_.Group1600.BorrowerPaidAmount
        ' A zero amount skips the row, and a negative amount flips the memo to funds going to the
        ' buyer.
        If Amount Then
            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
            SetNewTransactionData(NewRow, Amount)
            SetPayee(NewRow, ParentBO_.Borrower.Name1)
            Dim SMemo As String = "Funds at settlement from buyer"
            If Amount < 0 Then
                SMemo = "Funds at settlement to buyer"
            End If
            SetMemo(NewRow, SMemo)

            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
        End If
        Amount = ParentBO_.Group1600.LoanAmount
        ' Netted 1500 charges reduce the lender's posted amount, e.g. loan 200000 minus netted
        ' 1500.25 gives 198499.75, rounded to cents.
        Amount = Format(Amount - NettedAmount, "0.00")
        If Amount Then
            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
            SetNewTransactionData(NewRow, Amount)
            SetPayee(NewRow, GetLenderName())
            SetMemo(NewRow, GetRowMemo(1600))
            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
        End If
        Amount = ParentBO_.Group1600.AmountToBorrower
        If Amount Then
            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
            ' Same MakePaymentRec multiplier as the 1500 payment rows; a negative amount changes
            ' the memo to money from the buyer.
            SetNewTransactionData(NewRow, Amount * MakePaymentRec)
            SetPayee(NewRow, ParentBO_.Borrower.Name1)
            Dim SMemo As String = "Net disbursement to buyer"
            If Amount < 0 Then
                SMemo = "Net disbursement from buyer"
            End If
            SetMemo(NewRow, SMemo)
            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
        End If
    End Sub
    Protected Overrides ReadOnly Property GetGroup1100MaxRowNum() As Integer
        Get
            ' Upper row number the base class uses for group 1100.
            Return 1111
        End Get
    End Property
    Protected Overrides ReadOnly Property Get1101Payor() As String
        Get
            ' The 1101 payor is read from group 1100's Line3, not Line1.
            Return ParentBO_.Group1100.Line3.Payor
        End Get
    End Property

End Class
