' Imports an OFX bank statement for the catch-all bank number and auto-matches imported electronic
' payment and deposit rows against the book's bank transactions. ImportStatement hands the file to
' an OFX reader built from the constructor's server, bank, date and user. AutoMatch matches
' payments, then deposits. Payments try check-number matching first and fall back to same-day,
' same-amount matching. Results are written into the passed DataTables: ClearFlag and ErrDesc on
' imported rows, and Cleared on bank rows, so a bank row claimed once is reported as already
' cleared to every later row.
Namespace ZalnoDorEClearing

    Friend Class AllOtherBanks
        Implements ElbeZa.Data.ETB.BO.ZalnoDorEClearing.IEClearing

        ''' <summary>
        ''' Constructor values are used only to build the OFX reader in ImportStatement; matching
        ''' ignores them.
        ''' </summary>
        Private server_ As IDataServer
        Private BankID_ As Guid
        Private StatementDate_ As Date
        Private currentUser_ As DataTable

        Public Sub New(ByVal server As IDataServer, ByVal BankID As Guid, ByVal StatementDate As Date, ByVal user As DataTable)

            server_ = server
            currentUser_ = user
            BankID_ = BankID
            StatementDate_ = StatementDate
        End Sub

        Public Function GetFileExtFilter() As String Implements IEClearing.GetFileExtFilter

            ' Filter in "description|pattern" form, as a file dialog takes it.
            Return "OFX Bank Statement (*.ofx)|*.ofx"
        End Function

        Public Sub ImportStatement(ByVal FileName As String) Implements IEClearing.ImportStatement

            Dim ItemOrFile = FileName

            If System.IO.File.Exists(ItemOrFile) = False Then _
                Throw New Exception(ItemOrFile & " does not exist.")

            Dim Statement As iECFormat = New OFX(server_, BankID_, StatementDate_, currentUser_)

            ' The AllOthers bank number tells the reader which bank layout applies.
            Statement.ReadStatement(ItemOrFile, EClearing.EBankNum.AllOthers)

        End Sub

        Public Sub AutoMatch(ByRef EPayments As System.Data.DataTable, _
                    ByRef PayemntsDT As System.Data.DataTable, _
                    ByRef EDeposits As System.Data.DataTable, _
                    ByRef DepsoitsDT As System.Data.DataTable) Implements IEClearing.AutoMatch

            Me.MatchPayments(EPayments, PayemntsDT)
            Me.MatchDeposits(EDeposits, DepsoitsDT)

        End Sub

        Private Sub MatchDeposits(ByRef EDeposits As DataTable, ByRef DepositsDT As DataTable)

            For Each EDRow As DataRow In EDeposits.Rows
                ' Rows cleared earlier are skipped, so running AutoMatch again only retries
                ' unmatched rows.
                If Not EDRow("ClearFlag") Then
                    Me.MatchRow(EDRow, DepositsDT, MatchType.Deposit)
                End If
            Next
        End Sub

        Private Sub MatchPayments(ByRef EPayments As DataTable, ByRef PaymentsDT As DataTable)

            For Each EPRow As DataRow In EPayments.Rows
                If Not EPRow("ClearFlag") Then
                    ' Check-type rows try only check-number matching. Other rows try it only when
                    ' CheckNo is a positive number, then fall back to date and amount.
                    If EPRow("TransactionTypeID") = ElbeZa.Data.ETB.BO.Transaction.TransType.Check Then
                        Me.MatchCheck(EPRow, PaymentsDT)
                    Else
                        If IsNumeric(EPRow("CheckNo")) AndAlso EPRow("CheckNo") > 0 Then
                            MatchCheck(EPRow, PaymentsDT)
                        End If

                        ' Re-read because MatchCheck may have just cleared this row.
                        If Not EPRow("ClearFlag") Then
                            Me.MatchRow(EPRow, PaymentsDT, MatchType.Payment)
                        End If
                    End If
                End If
            Next

        End Sub
        Private Sub MatchCheck(ByRef EClearingCheckRow As DataRow, ByRef BankPayments As DataTable)

            For Each BPRow As DataRow In BankPayments.Rows
                'Added condition null check on LinkedTransID
                If BPRow.IsNull("LinkedTransID") AndAlso _
                    BPRow("TransactionTypeID") = ElbeZa.Data.ETB.BO.Transaction.TransType.Check Then
                    ' Only unlinked check rows qualify. CheckNo must equal RefNo, and the absolute
                    ' imported amount must equal the stored one, so an imported -50.00 matches a
                    ' stored 50.00.
                    If EClearingCheckRow("CheckNo") = BPRow("RefNo") Then
                        If Math.Abs(EClearingCheckRow("Amount")) = BPRow("Amount") Then

                            ' An already-cleared hit records a message but keeps scanning, so a
                            ' later uncleared duplicate can still claim the row.
                            If BPRow("Cleared") Then
                                EClearingCheckRow("ErrDesc") = _
                                "Check has already been marked as cleared/reconciled."
                            Else
                                EClearingCheckRow("ClearFlag") = True
                                EClearingCheckRow("ErrDesc") = DBNull.Value

                                BPRow("Cleared") = True
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next

            ' Set only when no message exists, so "already cleared" is not overwritten.
            If EClearingCheckRow.IsNull("ErrDesc") Then EClearingCheckRow("ErrDesc") = "No matching transaction found."
        End Sub

        Private Sub MatchRow(ByRef EClearingRow As DataRow, ByRef BankTransactions As DataTable, ByVal Matching As MatchType)

            Dim EPRowAmount As Double

            For Each BPRow As DataRow In BankTransactions.Rows
                ' The amount goes through two-decimal text and back to Double. Payments then drop
                ' their sign, so -12.50 becomes 12.50.
                EPRowAmount = Format(EClearingRow("Amount"), "0.00")
                If Matching = MatchType.Payment Then
                    EPRowAmount = Format(Math.Abs(EPRowAmount), "0.00")
                End If

                'Condition null check added on LinkedTransID
                If BPRow.IsNull("LinkedTransID") Then
                    ' Payments never match check-type bank rows here, which leaves checks to
                    ' MatchCheck.
                    If Matching = MatchType.Payment AndAlso BPRow("TransactionTypeID") = ElbeZa.Data.ETB.BO.Transaction.TransType.Check Then
                        'this is a payment and BPRow is a check so skip this match
                    Else
                        ' Both dates must fall on the same calendar day; the time of day is
                        ' ignored.
                        If DateDiff(DateInterval.Day, EClearingRow("TransDate"), BPRow("TransDate")) = 0 Then
                            ' Comparison is on two-decimal text, so 12.5 and 12.50 both read
                            ' "12.50".
                            If Format(EPRowAmount, "0.00") = Format(BPRow("Amount"), "0.00") Then
                                If BPRow("Cleared") Then
                                    EClearingRow("ErrDesc") = _
                                    "Bank Transaction has already been marked as cleared/reconciled."
                                Else
                                    EClearingRow("ClearFlag") = True
                                    EClearingRow("ErrDesc") = DBNull.Value

                                    BPRow("Cleared") = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            ' Rows with no qualifying candidate get this message, as in MatchCheck.
            If EClearingRow.IsNull("ErrDesc") Then EClearingRow("ErrDesc") = "No matching transaction found."
        End Sub

    End Class

End Namespace
