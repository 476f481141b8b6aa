' Implements electronic clearing for Capital One statements in two stages. ImportStatement checks
' that the file exists and passes it to a BAI2 reader built from the constructor's values, which
' fills the electronic deposit and payment tables. AutoMatch then pairs those rows with the book's
' deposit and payment tables in a fixed order: internal transfers first, then payments, then
' deposits. A match sets ClearFlag on the electronic row and Cleared on the book row. A row that
' stays unmatched gets an ErrDesc message.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Linq
Imports ElbeZa.Data.ETB
Imports ElbeZa.ETB.Common
Imports System.Xml.Serialization

Namespace ZalnoDorEClearing
    Friend Class CapitalOneEClearing
        Implements ElbeZa.Data.ETB.BO.ZalnoDorEClearing.IEClearing

        ''' <summary>
        ''' The four constructor values are kept only to build the BAI2 reader in ImportStatement.
        ''' </summary>
        Private server_ As ElbeZa.Data.IDataServer.IDataServer
        Private BankID_ As Guid
        Private StatementDate_ As Date
        Private currentUser_ As DataTable

        Public Sub New(ByVal server As ElbeZa.Data.IDataServer.IDataServer, ByVal BankID As Guid, ByVal StatementDate As Date, ByVal user As DataTable)
            server_ = server
            currentUser_ = user
            Me.BankID_ = BankID
            Me.StatementDate_ = StatementDate
        End Sub

        ''' <summary>
        ''' Return bank specific filename extension filter for the File Open Dialog Box.
        ''' </summary>
        Public Function GetFileExtFilter() As String Implements ElbeZa.Data.ETB.BO.ZalnoDorEClearing.IEClearing.GetFileExtFilter
            ' Follows the file dialog filter format of a description, a pipe, then the pattern, so
            ' only .dat files are listed.
            Return "Capital One Bank Statement (*.dat)|*.dat"
        End Function

        ''' <summary>
        ''' This function imports the bank statement and populates the deposit and withdrawal tables.
        ''' </summary>
        Public Sub ImportStatement(ByVal FileName As String) Implements ElbeZa.Data.ETB.BO.ZalnoDorEClearing.IEClearing.ImportStatement
            If Not File.Exists(FileName) Then
                Throw New Exception(FileName & " does not exist.")
            End If
            ' The bank number tells the shared BAI2 reader which bank's layout it is reading.
            Dim baiI2 As iECFormat = New BAI2(server_, BankID_, StatementDate_, currentUser_)
            baiI2.ReadStatement(FileName, EClearing.EBankNum.CapitalOneBAI2)
        End Sub

        ''' <summary>
        ''' This function performs automatch
        ''' </summary>
        Public Sub AutoMatch(ByRef EPayments As DataTable, ByRef PayemntsDT As DataTable, ByRef EDeposits As DataTable, ByRef DepsoitsDT As DataTable) Implements IEClearing.AutoMatch
            ''First find all the Internal Transfers and mark them as matched
            StatementInternalTransferMatch(EDeposits, EPayments, True)
            ' Internal transfers are matched first, so rows they clear are skipped here, because
            ' both MatchPayments and MatchDeposits ignore rows whose ClearFlag is already set.
            MatchPayments(EPayments, PayemntsDT)
            MatchDeposits(EDeposits, DepsoitsDT)
        End Sub

        ''' <summary>
        ''' Pairs uncleared electronic deposits with uncleared electronic payments of equal absolute
        ''' amount on the same TransDate and marks both as cleared. With MatchCode True, only bank
        ''' codes 278 (deposits) and 578 (payments) qualify. With False, any code qualifies and the
        ''' ErrDesc value gets the suffix " 2". Only rows with a null CheckNo take part.
        ''' </summary>
        Private Sub StatementInternalTransferMatch(ByRef EDeposits As DataTable, ByRef EPayments As DataTable, ByVal MatchCode As Boolean)
            Dim ErrDescValue As String = "Internal Transfer Match"
            Dim rFilter As String = ""

            Dim tEVTSTDep As New DataView(EDeposits)
            Dim tEVTSTPay As New DataView(EPayments)

            If MatchCode = False Then
                ErrDescValue = ErrDescValue & " 2"
            End If

            If MatchCode = True Then
                rFilter = "BankTransCode = '278' AND "
            End If
            ' Concatenating the Boolean gives the text "ClearFlag = False".
            rFilter = rFilter & "ClearFlag = " & False
            ' Isnull swaps a null CheckNo for the placeholder text, so this keeps only rows with
            ' no check number.
            rFilter = rFilter & " AND Isnull(CheckNo,'Null Column') = 'Null Column' "
            tEVTSTDep.RowFilter = rFilter

            rFilter = ""
            If MatchCode = True Then
                rFilter = "BankTransCode = '578' AND "
            End If
            rFilter = rFilter & "ClearFlag = " & False
            rFilter = rFilter & " AND Isnull(CheckNo,'Null Column') = 'Null Column' "
            tEVTSTPay.RowFilter = rFilter

            Dim tHead As DataView = Nothing
            Dim tHighFC As DataView = Nothing

            ' The side with fewer rows drives the outer loop, and each of its rows scans the
            ' larger side. If either side is empty, nothing is matched.
            If tEVTSTDep.Count > 0 AndAlso tEVTSTPay.Count > 0 Then
                If tEVTSTDep.Count <= tEVTSTPay.Count Then
                    tHead = tEVTSTDep
                    tHighFC = tEVTSTPay
                Else
                    tHead = tEVTSTPay
                    tHighFC = tEVTSTDep
                End If

            End If

            If Not tHead Is Nothing AndAlso Not tHighFC Is Nothing Then
                Dim X As Integer = 0
                Dim y As Integer = 0
                Dim tAmount As Double
                Dim tTDate As Date
                ' The ClearFlag test inside the loop skips rows already cleared by an earlier
                ' pairing.
                For X = tHead.Count - 1 To 0 Step -1
                    If Not tHead(X).Item("ClearFlag") Then
                        tAmount = Math.Abs(tHead(X).Item("Amount"))
                        tTDate = tHead(X).Item("TransDate")
                        For y = 0 To tHighFC.Count - 1
                            If Not tHighFC(y).Item("ClearFlag") Then
                                ' Amounts are compared as absolute values, so a deposit of 150.00
                                ' and a payment of -150.00 dated the same day pair up.
                                If tAmount = Math.Abs(tHighFC(y).Item("Amount")) Then
                                    If tTDate = tHighFC(y).Item("TransDate") Then
                                        tHead(X).Item("ErrDesc") = ErrDescValue
                                        tHead(X).Item("ClearFlag") = True

                                        tHighFC(y).Item("ErrDesc") = ErrDescValue
                                        tHighFC(y).Item("ClearFlag") = True
                                        ' Only the first matching row on the larger side is used,
                                        ' so each row pairs at most once.
                                        Exit For
                                    Else
                                        Continue For
                                    End If
                                Else
                                    Continue For
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' This function marks the deposit matches in the electronic clearing deposit table after finding a match in the deposits table.
        ''' </summary>
        ''' <param name="EDeposits">Electronic Clearing deposits table</param>
        Private Sub MatchDeposits(ByRef EDeposits As DataTable, ByRef DepositsDT As DataTable)
            For Each erow As DataRow In EDeposits.Rows
                If Not erow("ClearFlag") Then
                    MatchRow(erow, DepositsDT, MatchType.Deposit)
                End If
            Next
        End Sub

        ''' <summary>
        ''' This function marks the payment matches in the electronic clearing payment table after finding a match in the payments table.
        ''' </summary>
        ''' <param name="EPayments">Electronic clearing payments table</param>
        Private Sub MatchPayments(ByRef EPayments As DataTable, ByRef PaymentsDT As DataTable)
            For Each erow As DataRow In EPayments.Rows
                If Not erow("ClearFlag") Then
                    ' Check-type payments go only through MatchCheck. Other payments whose CheckNo
                    ' is numeric and positive try MatchCheck first and, if still uncleared, fall
                    ' back to matching by date and amount.
                    If erow("TransactionTypeID") = Transaction.TransType.Check Then
                        MatchCheck(erow, PaymentsDT)
                    Else
                        If IsNumeric(erow("CheckNo")) Then
                            If erow("CheckNo") > 0 Then
                                MatchCheck(erow, PaymentsDT)
                            End If
                        End If
                        If Not erow("ClearFlag") Then
                            ' If MatchCheck failed, ErrDesc already holds its message. MatchRow
                            ' keeps that message unless it finds a cleared book row, which
                            ' replaces it, or a match, which clears it.
                            MatchRow(erow, PaymentsDT, MatchType.Payment)
                        End If
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' This function match the checks issues.
        ''' </summary>
        ''' <param name="EClearingCheckRow">Electronic clearing check row</param>
        ''' <param name="BankPayments">Payments table</param>
        Private Sub MatchCheck(ByRef EClearingCheckRow As DataRow, ByRef BankPayments As DataTable)
            ' Searches unlinked check payments whose RefNo equals the electronic CheckNo and whose
            ' amount equals the absolute electronic amount. This assumes book payment amounts are
            ' stored positive.
            For Each bankpaymentRow As DataRow In BankPayments.Rows
                If bankpaymentRow.IsNull("LinkedTransID") Then
                    If bankpaymentRow("TransactionTypeID") = Transaction.TransType.Check Then
                        If EClearingCheckRow("CheckNo") = bankpaymentRow("RefNo") Then
                            If Math.Abs(EClearingCheckRow("Amount")) = bankpaymentRow("Amount") Then
                                ' A matching book check that is already cleared only records a
                                ' message, and the search goes on in case an uncleared duplicate
                                ' follows.
                                If bankpaymentRow("Cleared") Then
                                    EClearingCheckRow("ErrDesc") = "Check has already been marked as cleared/reconciled."
                                Else
                                    EClearingCheckRow("ClearFlag") = True
                                    EClearingCheckRow("ErrDesc") = DBNull.Value
                                    bankpaymentRow("Cleared") = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' The fallback message is written only when nothing else was set, so an "already
            ' cleared" note, or any message already on the row, is kept.
            If EClearingCheckRow.IsNull("ErrDesc") Then
                EClearingCheckRow("ErrDesc") = "No matching transaction found."
            End If
        End Sub

        ''' <summary>
        ''' This function result in the search of a banks transaction table for a match.  The banks transactions are checked
        ''' for corresponding amount and date.
        ''' </summary>
        ''' <param name="EClearingRow">The electronic clearing row</param>
        ''' <param name="BankTransactions">A banks transactions table</param>
        Private Sub MatchRow(ByRef EClearingRow As DataRow, ByRef BankTransactions As DataTable, ByVal Matching As MatchType)
            ' Matches on the same calendar day and on an amount compared as two-decimal text.
            ' Payments compare by absolute value, for example -25.50 becomes 25.50 against a book
            ' amount of 25.50. Deposits keep their sign.
            Dim ECAmount As Double
            For Each bankrow As DataRow In BankTransactions.Rows
                ' Formatting to "0.00" and converting back to Double rounds the electronic amount
                ' to cents before comparing.
                ECAmount = Format(EClearingRow("Amount"), "0.00")

                'Electronic Clearing Amount Formated to 2 Decimal - Round clearing amount so that it compares to just 2 decimal 
                'Condtion statment abs ECAmount if Paymenst
                If Matching = MatchType.Payment Then
                    ECAmount = Format(Math.Abs(ECAmount), "0.00")
                End If

                'Checks that the Bank Transactions is not linked
                If bankrow.IsNull("LinkedTransID") Then
                    If Matching = MatchType.Payment Then
                        If bankrow("TransactionTypeID") = Transaction.TransType.Check Then
                            ' Book checks are skipped for payments because checks are matched by
                            ' number in MatchCheck.
                            Continue For
                        End If
                    End If

                    'Electrionic Clearing Date and Bank Clearing Date Difference
                    If DateDiff(DateInterval.Day, EClearingRow("TransDate"), bankrow("TransDate")) = 0 Then
                        If Format(ECAmount, "0.00") = Format(bankrow("Amount"), "0.00") Then
                            ' As in MatchCheck, a cleared book row only records a message and the
                            ' loop keeps looking for an uncleared one.
                            If bankrow("Cleared") Then
                                EClearingRow("ErrDesc") = "Bank Transaction has already been marked as cleared/reconciled."
                            Else
                                EClearingRow("ClearFlag") = True
                                EClearingRow("ErrDesc") = DBNull.Value
                                bankrow("Cleared") = True
                                Exit Sub
                            End If
                        End If
                    End If
                End If

            Next
            ' If no book row matched, or only cleared ones did, the row stays uncleared and keeps
            ' whatever ErrDesc it already had.
            If EClearingRow.IsNull("ErrDesc") Then
                EClearingRow("ErrDesc") = "No matching transaction found."
            End If
        End Sub

    End Class
End Namespace
