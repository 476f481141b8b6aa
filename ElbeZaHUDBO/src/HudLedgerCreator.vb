Imports ElbeZa.HUD.Common
''' <summary>
''' Turns the settlement groups of the parent Purchase into rows of the ledger Transactions table.
''' It uses the base-class helpers SetNewTransactionData, SetPayee, SetMemo and GetRowMemo, and the
''' NettedAmount field shared by every block method.
''' </summary>
Public Class HudLedgerCreator
    Inherits LedgerCreator

#Region " Global Variables "
    'Global Variables
#End Region
#Region " Custructor "
    'Class Constructor
    Friend Sub New(ByVal Parent As Purchase)
        ' Only forwards the parent to the base class; no state of this class is set here.
        MyBase.New(Parent)
    End Sub
#End Region
#Region " Methods "

    Friend Overrides Sub StartImport()
        ' Called before any block creates a row.
        SetTransactionDate()
        ' NettedAmount is a field that accumulates across all blocks. It is reset here so a
        ' second import starts from zero.
        NettedAmount = 0

        ProcessBlock300()
        ProcessBlock500()
        ProcessBlock600()
        ProcessBlock700()
        ProcessBlock800()
        ProcessBlock900()
        ProcessBlock1000()
        ProcessBlock1100()
        ProcessBlock1200()
        ProcessBlock1300()
        ProcessBlock200()

        ProcessAdditionalLenderTransactions()

        ' Saved once, after every block has added its rows.
        ParentBO_.LedgerBO.Transactions.SaveToCache(Nothing)
    End Sub

    Private Sub ProcessBlock200()
        Dim AmountToProcess As Double = 0
        Dim NewRow As DataRow = Nothing
        Dim PayToMemo As String = ""
        Dim Description As String = ""
        Dim NetFlag As Boolean = False
        Dim TotalNumOfRows As Integer = 0
        Dim RowNum As Integer = 208
#Region " Process Group 200 Work Sheet "
        TotalNumOfRows = ParentBO_.Group200.More.DataView.Count
        If TotalNumOfRows <= 0 Then RowNum += 1
        For i As Integer = 204 To RowNum
            Description = ""
            With ParentBO_.Group200
                Select Case i
                    Case 204
                        NetFlag = False
                        Dim Line As DescAmt = .Line4
                        AmountToProcess = Line.Amount
                        Description = Line.Description
                        Line = Nothing
                        PayToMemo = .Line4Payee
                    Case 205
                        NetFlag = False
                        Dim Line As DescAmt = .Line5
                        AmountToProcess = Line.Amount
                        Description = Line.Description
                        Line = Nothing
                        PayToMemo = .Line5Payee
                    Case 206
                        Dim Line As DescAmt = .Line6
                        AmountToProcess = Line.Amount
                        PayToMemo = Line.Description
                        Line = Nothing
                        NetFlag = .Line6Net
                    Case 207
                        Dim Line As DescAmt = .Line7
                        AmountToProcess = Line.Amount
                        PayToMemo = Line.Description
                        Line = Nothing
                        NetFlag = .Line7Net
                    Case 208
                        Dim Line As DescAmt = .Line8
                        AmountToProcess = Line.Amount
                        PayToMemo = Line.Description
                        Line = Nothing
                        NetFlag = .Line8Net
                    Case 209
                        Dim Line As DescAmt = .Line9
                        AmountToProcess = Line.Amount
                        PayToMemo = Line.Description
                        Line = Nothing
                        NetFlag = .Line9Net
                End Select
            End With
            ' Called once per fixed line, even when its amount is zero; Process200Row skips zero
            ' amounts that are not netted.
            Process200Row(NetFlag, AmountToProcess, Description, PayToMemo)
        Next
        ' Each More row supplies its own net flag, amount and description, and the description
        ' becomes the payee. A DBNull in NetFlag or amount makes CBool or CDbl throw.
        For Each MoreRow As DataRowView In ParentBO_.Group200.More.DataView
            Process200Row(CBool(MoreRow("NetFlag")), CDbl(MoreRow("amount")), "", MoreRow("Description").ToString)
        Next

#End Region

        ' Any nonzero amount to trust is posted to the borrower with the row 201 memo, whatever
        ' its sign.
        AmountToProcess = ParentBO_.Group200.AmountToTrust
        If AmountToProcess <> 0 Then
            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
            SetNewTransactionData(NewRow, AmountToProcess)
            SetPayee(NewRow, ParentBO_.Borrower.Name1)
            SetMemo(NewRow, GetRowMemo(201))
            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
        End If

        ' Example: Line2Amount 200000.00 with NettedAmount 1500.00 posts 198500.00 to the lender.
        ' With NettedAmount -250.00 it posts 200250.00. A zero result posts nothing.
        AmountToProcess = ParentBO_.Group200.Line2Amount
        'Making sure that we do not pay the lender his own money.
        AmountToProcess = CDbl(Format(AmountToProcess - NettedAmount, "0.00"))
        If AmountToProcess <> 0 Then
            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
            SetNewTransactionData(NewRow, AmountToProcess)
            ' The lender name comes from the base class and is used as the payee of row 202.
            PayToMemo = GetLenderName()
            SetPayee(NewRow, PayToMemo)
            SetMemo(NewRow, GetRowMemo(202))
            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
        End If
    End Sub

    Private Sub Process200Row(ByVal Netted As Boolean, ByVal TransAmt As Double, _
                            ByVal Description As String, ByVal PayTo As String)
        Dim NewRow As DataRow = Nothing
        If Netted Then
            ' Formatting to "0.00" and converting back rounds the running total to cents after
            ' each step. For example, 0.1 + 0.2 is kept as 0.30 instead of 0.30000000000000004.
            NettedAmount = CDbl(Format(NettedAmount - TransAmt, "0.00"))
        Else
            ' Zero amounts never create a row.
            If TransAmt <> 0 Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, TransAmt)
                SetMemo(NewRow, Description)
                NewRow("payee") = GetCleanPayorValue(PayTo)
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        End If
    End Sub

    Private Sub ProcessBlock300()
        Dim AmountToProcess As Double = 0
        Dim NewRow As DataRow = Nothing
        AmountToProcess = ParentBO_.Group300.Line303Amount
        If AmountToProcess <> 0 Then
            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
            Dim tB As Double = 0
            Dim tC As Double = 0
            tB = ParentBO_.Group100.Line20Amount
            tC = ParentBO_.Group200.Line20Amount
            Dim TransAmount As Double = CDbl(Format(tB - tC, "0.00"))
            SetNewTransactionData(NewRow, TransAmount)
            Dim Payee As String = ParentBO_.Borrower.Name1
            SetPayee(NewRow, Payee)
            Dim PayToMemo As String = "Funds at settlement from buyer"
            If TransAmount < 0 Then
                PayToMemo = "Funds at settlement to buyer"
            End If
            SetMemo(NewRow, PayToMemo)
            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
        End If
    End Sub

    Private Sub ProcessBlock500()
        Call ProcessLine504to505()
        Call ProcessLine506to509()
    End Sub

    ''' <summary>
    ''' Each of the two lines has its own payee field, and its memo comes from the row number. A
    ''' zero amount posts nothing.
    ''' </summary>
    Private Sub ProcessLine504to505()
        Dim AmountToProcess As Double = 0
        Dim NewRow As DataRow = Nothing
        Dim Payee As String = ""
        Dim PayToMemo As String = ""
        For RowNum As Integer = 504 To 505
            Select Case RowNum
                Case 504
                    AmountToProcess = ParentBO_.Group500.Line4.Amount
                    Payee = ParentBO_.Group500.Line4Payee
                    PayToMemo = GetRowMemo(RowNum)
                Case 505
                    AmountToProcess = ParentBO_.Group500.Line5.Amount
                    Payee = ParentBO_.Group500.Line5Payee
                    PayToMemo = GetRowMemo(RowNum)
            End Select
            If AmountToProcess <> 0 Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                ' Block 500 amounts are multiplied by MakePaymentRec. Block 200 rows and
                ' retained amounts are not.
                SetNewTransactionData(NewRow, AmountToProcess * MakePaymentRec)
                SetMemo(NewRow, PayToMemo)
                NewRow("payee") = GetCleanPayorValue(Payee)
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Next
    End Sub

    Private Sub ProcessLine506to509()
        Dim AmountToProcess As Double = 0
        Dim NewRow As DataRow = Nothing
        Dim Description As String = ""
        Dim NetFlag As Boolean = False
        Dim TotalNumOfRows As Integer = 0
        Dim RowNum As Integer = 508
#Region " Process Group 500 Work Sheet "
        Dim Lines As DescAmt = Nothing
        TotalNumOfRows = ParentBO_.Group500.More.DataView.Count
        If TotalNumOfRows <= 0 Then RowNum += 1
        For i As Integer = 506 To RowNum
            With ParentBO_.Group500
                Select Case i
                    Case 506
                        Lines = .Line6
                    Case 507
                        Lines = .Line7
                    Case 508
                        Lines = .Line8
                    Case 509
                        Lines = .Line9
                End Select
            End With
            With Lines
                AmountToProcess = .Amount
                Description = .Description
            End With
            ' The line description is passed as the payee, and no memo is set for these rows.
            Process506To509AndMoreRow(NetFlag, AmountToProcess, Description)
        Next
        ' More rows carry their own NetFlag, so these rows are the only place in block 500 where
        ' netting can happen.
        For Each MoreRow As DataRowView In ParentBO_.Group500.More.DataView
            Process506To509AndMoreRow(CBool(MoreRow("NetFlag")), CDbl(MoreRow("amount")), MoreRow("Description").ToString)
        Next
#End Region
    End Sub

    Private Sub Process506To509AndMoreRow(ByVal Netted As Boolean, ByVal TransAmt As Double, _
                            ByVal PayTo As String)
        Dim NewRow As DataRow = Nothing
        If Netted Then
            ' Netted block 500 rows only add to NettedAmount and write no transaction.
            NettedAmount = CDbl(Format(NettedAmount + TransAmt, "0.00"))
        Else
            If TransAmt <> 0 Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, TransAmt * MakePaymentRec)
                SetPayee(NewRow, GetCleanDescriptionValue(PayTo, True))
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like block 300, but for the seller, with the sign reversed: the amount is Group500
    ''' Line20 minus Group400 Line20. Example: 12000.00 - 200000.00 = -188000.00 is posted as "to
    ''' seller", and a positive result is posted as "from seller". A zero difference keeps the "to
    ''' seller" memo.
    ''' </summary>
    Private Sub ProcessBlock600()
        Dim AmountToProcess As Double = 0
        Dim NewRow As DataRow = Nothing
        AmountToProcess = ParentBO_.Group600.Line603Amount
        If AmountToProcess <> 0 Then
            NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
            Dim tB As Double = 0
            Dim tC As Double = 0
            tB = ParentBO_.Group400.Line20Amount
            tC = ParentBO_.Group500.Line20Amount
            Dim TransAmount As Double = CDbl(Format(tC - tB, "0.00"))
            SetNewTransactionData(NewRow, TransAmount)
            Dim Payee As String = ParentBO_.Seller.Name1
            SetPayee(NewRow, Payee)
            Dim PayToMemo As String = "Funds at settlement to seller"
            If TransAmount > 0 Then
                PayToMemo = "Funds at settlement from seller"
            End If
            SetMemo(NewRow, PayToMemo)
            ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
        End If
    End Sub

    Private Sub ProcessBlock700()
        ProcessLine701to702()
        ProcessLine704()
    End Sub

    ''' <summary>
    ''' For both lines, the payee is the line description cleaned with GetCleanDescriptionValue(...,
    ''' True), and the memo comes from the row number.
    ''' </summary>
    Private Sub ProcessLine701to702()
        Dim AmountToProcess As Double = 0
        Dim RetainedAmount As Double = 0
        Dim NewRow As DataRow = Nothing
        Dim Description As String = ""
        Dim NetFlag As Boolean = False
        For RowNum As Integer = 701 To 702
            With ParentBO_.Group700
                Select Case RowNum
                    Case 701
                        Dim Line As DescAmt = .Line1
                        AmountToProcess = Line.Amount
                        Description = Line.Description
                        Line = Nothing
                        RetainedAmount = ParentBO_.Group200.Retained701Amount
                        NetFlag = .Line1Net
                    Case 702
                        Dim Line As DescAmt = .Line2
                        AmountToProcess = Line.Amount
                        Description = Line.Description
                        Line = Nothing
                        RetainedAmount = ParentBO_.Group200.Retained702Amount
                        NetFlag = .Line2Net
                End Select
            End With
            ' On a netted line the full amount joins NettedAmount and only the retained part
            ' is posted. Otherwise the retained part is taken off the posted amount. Example:
            ' 6000.00 with 1000.00 retained posts 1000.00 when netted and 5000.00 when not.
            If NetFlag Then
                NettedAmount = CDbl(Format(NettedAmount + AmountToProcess, "0.00"))
                If RetainedAmount <> 0 Then
                    NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                    ' The retained part is posted as is, without MakePaymentRec.
                    SetNewTransactionData(NewRow, RetainedAmount)
                    SetPayee(NewRow, GetCleanDescriptionValue(Description, True))
                    SetMemo(NewRow, GetRowMemo(RowNum))
                    ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
                End If
            Else
                ' If more is retained than the line amount, the result is negative and is still
                ' posted. Example: 500.00 - 600.00 gives -100.00, which is then multiplied by
                ' MakePaymentRec.
                AmountToProcess = CDbl(Format(AmountToProcess - RetainedAmount, "0.00"))
                If AmountToProcess <> 0 Then
                    NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                    SetNewTransactionData(NewRow, AmountToProcess * MakePaymentRec)
                    SetPayee(NewRow, GetCleanDescriptionValue(Description, True))
                    SetMemo(NewRow, GetRowMemo(RowNum))
                    ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
                End If
            End If
        Next
    End Sub

    Private Sub ProcessLine704()
        Dim BorrowerAmt As Double = 0
        Dim NetFlag As Boolean = False
        Dim RetainedAmount As Double = 0
        Dim NewRow As DataRow = Nothing
        Dim Description As String = ""
        Dim SellerAmt As Double = 0
        Dim Payor As String = ""
        Dim AmountToProcess As Double = 0
        Dim Line As DescPayorNetBorroSeller = ParentBO_.Group700.Line4
        BorrowerAmt = Line.BorrowerAmt
        SellerAmt = Line.SellerAmt
        NetFlag = Line.Net
        Payor = Line.Payor
        Description = Line.Description
        Line = Nothing
        ' Borrower and seller shares are combined before netting or posting. Example: 300.00 +
        ' 200.00 gives 500.00.
        AmountToProcess = CDbl(Format(BorrowerAmt + SellerAmt, "0.00"))
        RetainedAmount = ParentBO_.Group200.Retained704Amount
        If NetFlag Then
            NettedAmount = CDbl(Format(NettedAmount + AmountToProcess, "0.00"))
            If RetainedAmount <> 0 Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, RetainedAmount)
                NewRow("payee") = GetCleanPayorValue(Payor)
                SetMemo(NewRow, GetCleanDescriptionValue(Description, False))
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        Else
            ' Example: combined 500.00 with 150.00 retained posts 350.00 times MakePaymentRec.
            ' With 500.00 retained the result is zero and no row is added.
            AmountToProcess = CDbl(Format(AmountToProcess - RetainedAmount, "0.00"))
            If AmountToProcess <> 0 Then
                NewRow = ParentBO_.LedgerBO.Transactions.DataTable.NewRow
                SetNewTransactionData(NewRow, AmountToProcess * MakePaymentRec)
                NewRow("payee") = GetCleanPayorValue(Payor)
                SetMemo(NewRow, GetCleanDescriptionValue(Description, False))
                ParentBO_.LedgerBO.Transactions.DataTable.Rows.Add(NewRow)
            End If
        End If
    End Sub

#End Region
#Region " Properties "
    'Class properties
    Protected Overrides ReadOnly Property GetGroup1100MaxRowNum() As Integer
        Get
            'HUD1-A and 1.10
            Return 1110
        End Get
    End Property

    Protected Overrides ReadOnly Property Get1101Payor() As String
        Get
            Return ParentBO_.Group1100.Line1.Payor
        End Get
    End Property
#End Region
End Class
