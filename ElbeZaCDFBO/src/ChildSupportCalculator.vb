Imports ElbeZa.CDF.[Enum]
''' <summary>
''' Works in weekly figures against the NJ support table and returns annual amounts. These methods
''' overwrite the AlimonyPaidPriorMarriage row with original values adjusted by the new alimony, and
''' write the originals back once the amounts are computed.
''' </summary>
Public Class ChildSupportCalculator

    ''' <summary>
    ''' Extra share of basic support scaled by the fraction of children aged 12 to 17. Example:
    ''' basic 300 with one of two children in that range gives 300 + 300*0.146*0.5 = 321.9.
    ''' </summary>
    Private Const AgeAdjustmentFactor As Double = 0.146
    ''' <summary>
    ''' Weekly combined net income ceiling of the table. Above it no amount is computed, 0 is
    ''' returned, and a warning is built.
    ''' </summary>
    Private Const MAX_CS_TABLE_LIMIT As Integer = 3600

    Private ParentBO_ As CaseManager
    Private IXF_DT As DataTable = Nothing

    Friend Sub New(ByVal ParentBO As CaseManager)

        ParentBO_ = ParentBO

    End Sub

    ''' <summary>
    ''' Value is in Frequency units, and the result is annual child support. WarningMsg is assigned
    ''' only when income is over the table limit. Throws before touching any data when there are no
    ''' children.
    ''' </summary>
    Public Function GetChildSupportAmount(ByVal Frequency As CDFEnum.PaymentFrequency, ByVal Value As Double, ByVal PayingParty As CDFEnum.PartyType, ByRef WarningMsg As String) As Double
        Dim OverTableLimit As Boolean
        Dim Payor_Org_AlimonyPaid As Double = 0.0
        Dim Receiver_Org_AlimonyPaid As Double = 0.0
        Dim PayorNewAlimonyAmount As Double
        Dim ChildSupport As Double = 0.0
        Dim dr As DataRowView = Nothing

        PreValidateData()

        ' The original values are read before SetAlimonyAmount overwrites the same row.
        dr = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyPaidPriorMarriage)
        If Not dr Is Nothing Then
            Payor_Org_AlimonyPaid = dr("PayorValue")
            Receiver_Org_AlimonyPaid = dr("ReceiverValue")
        End If

        PayorNewAlimonyAmount = GetPayorAlimonyValue(Frequency, Value)

        SetAlimonyAmount(Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid, PayorNewAlimonyAmount, PayingParty)

        OverTableLimit = False  'table limit of $3600 per week.
        ChildSupport = GetChildSupportFromDb(PayingParty, PayorNewAlimonyAmount, OverTableLimit)
        SetAlimonyAmount(Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid, 0.0, PayingParty)

        If OverTableLimit = True Then
            WarningMsg = GetChildSupportWarningMsg("case")
        End If


        Return ChildSupport

    End Function

    Private Function GetChildSupportFromDb(ByVal PayingParty As CDFEnum.PartyType, ByVal AlimonyAmount As Double, ByRef IncomeOverLimit As Boolean) As Double
        Dim Child_Support As Double = 0.0
        Dim PayorChildSupport As Double = 0.0
        Dim Payor_DisposalIncome As Double = ParentBO_.Payor.DisposalIncome
        Dim Receiver_DisposalIncome As Double = ParentBO_.Receiver.DisposalIncome
        ' Weekly incomes are rounded to whole dollars before being summed, so the limit test uses
        ' rounded values. Example: 78000 / 52 = 1500.
        Dim ReceiverWeekly As Double = CDbl(Format(Receiver_DisposalIncome / CDFEnum.NumOfWeeksInYear, "0"))
        Dim PayorWeekly As Double = CDbl(Format(Payor_DisposalIncome / CDFEnum.NumOfWeeksInYear, "0"))

        Dim CombinedNetIncome As Double = Payor_DisposalIncome + Receiver_DisposalIncome
        Dim WeeklyIncome As Double = ReceiverWeekly + PayorWeekly

        ' Exactly 3600 per week is still inside the table.
        IncomeOverLimit = WeeklyIncome > MAX_CS_TABLE_LIMIT

        If Not IncomeOverLimit Then 'calculate only if child support data less than 
            'Table limit

            Dim NewCombinedNetIncome As Double
            Dim BasicChildSupport As Double
            Dim PayorSharePercent As Double = 0
            Dim PayorAdjustedChildsupport As Double
            Dim PayorOvernight As Integer
            Dim PayorExpenses As Integer
            Dim ReceiverExpenses As Integer

            'Here both the parties don't have any alimony left on them
            'Assume
            '1. Table amount based on parties income
            '2. The child expenses are divided equally assuming the children 
            '   are divided betweeen parties, one child with one party
            '   and other child with other party
            '3. The total child support amount from table not adjusted later on
            '   by any expense changes.
            '4. Prior to calculating the child support amount, only the alimony is
            '   adjusted.

            'calculate alimony changes
            If PayingParty = CDFEnum.PartyType.Payor Then
                'receiver pays to payor
                AlimonyAmount = AlimonyAmount * -1
            End If

            Payor_DisposalIncome = Payor_DisposalIncome + AlimonyAmount
            Receiver_DisposalIncome = Receiver_DisposalIncome - AlimonyAmount

            ' With zero combined income the share stays 0 instead of dividing by zero.
            If CombinedNetIncome <> 0 Then
                If PayingParty = CDFEnum.PartyType.Payor Then
                    PayorSharePercent = CDbl(Format(Payor_DisposalIncome / CombinedNetIncome, "0.0000"))
                Else
                    PayorSharePercent = Receiver_DisposalIncome / CombinedNetIncome
                End If
            End If


            'total number of Children
            Dim NumOfChildren As Integer

            ' PreValidateData has already required this total to be at least 1, which keeps the
            ' age-fraction division defined.
            NumOfChildren = ParentBO_.NumChildrenBelow12 + ParentBO_.ChildrenBetween12And17

            'Find the base chile support amount based on income and Num of children
            BasicChildSupport = GetBasicChildSupportAmount(CInt(WeeklyIncome), NumOfChildren)

            'adjust for age of the children
            PayorAdjustedChildsupport = BasicChildSupport + (BasicChildSupport * AgeAdjustmentFactor * (ParentBO_.ChildrenBetween12And17 / NumOfChildren))

            'adjust for over night expense only if offset method defined.
            PayorOvernight = Nothing
            ' This deduction applies only at exactly 182 or 183 payor overnights. It is 25% of the
            ' payor's share of the adjusted amount, in whole dollars.
            If ParentBO_.PayorOverNights = 182 Or ParentBO_.PayorOverNights = 183 Then
                PayorOvernight = CInt(Format(PayorAdjustedChildsupport * PayorSharePercent * 0.25, "0"))
            End If

            'expense should be calculate based on number of Children
            PayorExpenses = ParentBO_.Payor.GetExpPaid(NumOfChildren)
            ReceiverExpenses = ParentBO_.Receiver.GetExpPaid(NumOfChildren)

            'adjust for expense based on the worksheet type
            Dim PayorOverNightAdjustment As Double = Nothing
            'now based on worksheet either single or threestep, adjust the Child Support
            If ParentBO_.WorkSheetType = 1 Then  'Single worksheet

                ' Taken before expenses are added, so expenses are not scaled by overnights.
                ' Example: 321.9 * 0.37 * 30% = 35.73.
                PayorOverNightAdjustment = PayorAdjustedChildsupport * 0.37 * (ParentBO_.PayorOverNightsPercentage / 100)
                PayorAdjustedChildsupport = PayorAdjustedChildsupport + PayorExpenses + ReceiverExpenses
                PayorChildSupport = CDbl(Format(PayorAdjustedChildsupport * PayorSharePercent - PayorExpenses, "0"))

                PayorChildSupport = PayorChildSupport - PayorOverNightAdjustment
            Else  '3Step

                Dim tempValue As Integer = Nothing
                'Calculate the Child Support based on Payor and Receiver Share

                'there may be descrepency in following calculation.
                tempValue = CInt(Format(((ReceiverExpenses + PayorExpenses) * PayorSharePercent) - PayorExpenses, "0"))


                PayorOverNightAdjustment = CDbl(Format(2 * (PayorAdjustedChildsupport * 0.38) * (ParentBO_.PayorOverNightsPercentage / 100), "0"))
                Dim OneStepChildSupport As Integer = CInt((PayorOverNightAdjustment + PayorAdjustedChildsupport) * PayorSharePercent)
                PayorChildSupport = OneStepChildSupport - (PayorAdjustedChildsupport * 0.37 * (ParentBO_.PayorOverNightsPercentage / 100)) - PayorOverNightAdjustment + tempValue


            End If

            'now deduct the overnight expense
            PayorChildSupport = PayorChildSupport - PayorOvernight


            Dim BeforeAdjustmentIncome As Integer
            Dim receiverNetAfterChildSupportPayment As Integer

            ' Rounded weekly receiver income. The single worksheet then removes the receiver's
            ' share of basic support.
            BeforeAdjustmentIncome = CInt(ReceiverWeekly)


            'Child support calculated as above, assume it is based on weekly.
            'Now deduct the child support amount from receiver's income to make sure
            'receiver has at least SSR available. If not available then set the 
            ' child support amount such that receiver will have at least SSR.

            If ParentBO_.WorkSheetType = 1 Then
                'Single CS worksheet
                BeforeAdjustmentIncome = CInt(BeforeAdjustmentIncome - ((BasicChildSupport * (1 - PayorSharePercent))))
            End If

            receiverNetAfterChildSupportPayment = PayorWeekly - PayorChildSupport

            'test to make sure Receiver has SSR after Child Support payment
            Dim SSRValue As Integer = ParentBO_.TaxYearData.SelfSupportReserveAmt
            ' Clamps only when income before was above the reserve and the net after falls below
            ' it. The amount is then reset so PayorWeekly minus it equals the reserve exactly.
            If (BeforeAdjustmentIncome > SSRValue) And (receiverNetAfterChildSupportPayment < SSRValue) Then
                'some how Receiver doesn't have SSR after the child support payment
                'so deduct the difference from the child support amount
                PayorChildSupport = PayorWeekly - SSRValue
            End If

            ' convert to yearly
            PayorChildSupport = CDbl(Format(PayorChildSupport * CDFEnum.NumOfWeeksInYear, "0"))
        End If

        ' Returns 0 whenever income is over the table limit.
        Return PayorChildSupport
    End Function

    ''' <summary>
    ''' CombinedNetIncome here is weekly. Returns 0 when the table is empty, income is below the
    ''' start income, there are no children, or no row matches.
    ''' </summary>
    Private Function GetBasicChildSupportAmount(ByVal CombinedNetIncome As Integer, ByVal TotalNumOfChildren As Integer) As Integer
        Dim ChildSupportAmount As Integer = 0
        Dim Filter As String = ""
        Dim ViewDt As DataView = Nothing

        If IXF_DT Is Nothing Then
            IXF_DT = ParentBO_.GetIXFDataTable()
        End If

        Dim NumRows As Integer = IXF_DT.Rows.Count

        If NumRows > 0 Then 'some record found
            If CombinedNetIncome < ParentBO_.IXFTableStartIncome Then
                Return ChildSupportAmount
            End If

            If TotalNumOfChildren < 1 Then
                Return ChildSupportAmount
            End If

            Dim ChildColName As String = "Child"

            ' Columns run Child1 to Child6, and larger families use Child6.
            If TotalNumOfChildren > 6 Then
                TotalNumOfChildren = 6
            End If

            ChildColName += TotalNumOfChildren.ToString()

            If CombinedNetIncome > ParentBO_.IXFTableEndIncome Then

                ' Above the end income the last row is used, so that row must hold the highest
                ' income.
                ChildSupportAmount = IXF_DT.Rows(NumRows - 1)(ChildColName)
                Return ChildSupportAmount
            End If

            'there may not be a row for Combine Net Income
            '(only row for every multiple of 10 haven't found)
            'fetch next row having multiple of 10.

            'Convert Income like 579 to 580
            Dim thisIncome As Integer = Math.Round((CombinedNetIncome + 1) / 10) * 10

            ViewDt = New DataView(IXF_DT)
            ' The lookup income is income + 1 rounded to the nearest 10, with halves to even.
            ' Examples: 579 -> 580, 574 -> 580, 564 -> 560. Rows must exist at every multiple of
            ' 10.
            Filter = "Income = " & thisIncome

            ViewDt.RowFilter = Filter

            If ViewDt.Count > 0 Then
                ChildSupportAmount = ViewDt(0)(ChildColName)
            End If
        End If

        Return ChildSupportAmount
    End Function

    Private Function GetPayorAlimonyValue(ByVal Frequency As CDFEnum.PaymentFrequency, ByVal Value As Double) As Double
        Dim AlimonyValue As Double = 0.0

        Select Case Frequency
            Case CDFEnum.PaymentFrequency.Weekly
                ' Weekly is x52 and monthly is x12, each rounded to whole dollars. Any other
                ' frequency is taken as already annual.
                AlimonyValue = CDbl(Format(Value * CDFEnum.NumOfWeeksInYear, "0"))
            Case CDFEnum.PaymentFrequency.Monthly
                AlimonyValue = CDbl(Format(Value * CDFEnum.NumOfMonthsInYear, "0"))
            Case Else
                AlimonyValue = Value
        End Select
        Return AlimonyValue
    End Function

    Private Sub SetAlimonyAmount(ByVal Payor_Org_AlimonyPaid As Double, ByVal Receiver_Org_AlimonyPaid As Double, ByVal PayorAlimonyAmount As Double, ByVal PayingParty As CDFEnum.PartyType)
        Dim dr As DataRowView = Nothing


        ' A negative amount lowers the payor's value and raises the receiver's in the data item
        ' row.
        If PayingParty <> CDFEnum.PartyType.Payor Then
            'receiver pays to payor
            PayorAlimonyAmount = PayorAlimonyAmount * -1
        End If

        dr = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyPaidPriorMarriage)
        If Not dr Is Nothing Then
            dr("PayorValue") = Payor_Org_AlimonyPaid + PayorAlimonyAmount
            dr("ReceiverValue") = Receiver_Org_AlimonyPaid - PayorAlimonyAmount
        End If
    End Sub

    ''' <summary>
    ''' Runs five cases, so Alimony.Value needs at least five entries. Results are annual values.
    ''' </summary>
    Public Function GetChildSupportAmount(ByVal ReportID As CDFEnum.AliVsCSReport, ByVal Alimony As AliCSPaymentReport.PaymentCase, ByRef WarningMsg As String) As AliCSPaymentReport.PaymentCase
        Dim CS_PaymentCase As New AliCSPaymentReport.PaymentCase
        Dim Payor_Org_AlimonyPaid As Double = 0.0
        Dim Receiver_Org_AlimonyPaid As Double = 0.0
        Dim PayorNewAlimonyAmount As Double
        Dim OverTableLimit As Boolean
        Dim dr As DataRowView = Nothing
        Dim WarningStr As String = ""

        PreValidateData()

        CS_PaymentCase.Frequency = CDFEnum.PaymentFrequency.Yearly
        CS_PaymentCase.PayingParty = Alimony.PayingParty

        CS_PaymentCase.Value = New Double(4) {}
        Dim i As Integer
        Dim PayorValue As Double = 0.0

        For i = 1 To 5
            dr = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyPaidPriorMarriage)
            If Not dr Is Nothing Then
                ' Originals are captured only on the first pass, because each pass overwrites the
                ' row.
                If i = 1 Then
                    Payor_Org_AlimonyPaid = dr("PayorValue")
                    Receiver_Org_AlimonyPaid = dr("ReceiverValue")
                End If
            End If
            PayorValue = 0.0

            OverTableLimit = False
            Select Case ReportID
                Case CDFEnum.AliVsCSReport.ChildSupportByAlimony

                    PayorValue = GetPayorAlimonyValue(Alimony.Frequency, Alimony.Value(i - 1))

                    SetAlimonyAmount(Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid, PayorValue, Alimony.PayingParty)
                    CS_PaymentCase.Value(i - 1) = GetChildSupportFromDb(Alimony.PayingParty, PayorValue, OverTableLimit)

                Case CDFEnum.AliVsCSReport.AlimonyByChildSupport
                    Dim ReceiverAlimonyBudget As Double = GetPayorAlimonyValue(Alimony.Frequency, Alimony.Value(i - 1))
                    Dim CSAmount As Double = 0.0
                    Dim PrevCSAmount As Double = 0.0
                    Dim iter As Integer

                    ' Repeats until the alimony value returned equals the previous one. After 250
                    ' passes without a repeat, iter is 250 and the method throws.
                    For iter = 0 To CDFEnum.MaxLoopCnt - 1
                        PayorValue = SetReceiverAlimonyAmount((ReceiverAlimonyBudget - CSAmount), Alimony.PayingParty, Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid)
                        CSAmount = GetChildSupportFromDb(Alimony.PayingParty, PayorValue, OverTableLimit)
                        If PrevCSAmount = PayorValue Then
                            Exit For
                        End If
                        PrevCSAmount = PayorValue
                    Next

                    If iter = CDFEnum.MaxLoopCnt Then
                        SetAlimonyAmount(Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid, 0.0, Alimony.PayingParty)
                        Throw New Exception("Error computing child support. Please check data entered.")
                    End If

                    CS_PaymentCase.Value(i - 1) = CSAmount
            End Select

            ' Collects case numbers for one message, e.g. "Case 2, Case 5".
            If OverTableLimit Then
                If WarningStr.Trim().Length = 0 Then
                    WarningStr = "Case " & i
                Else
                    WarningStr += ", Case " & i
                End If
            End If
        Next
        SetAlimonyAmount(Payor_Org_AlimonyPaid, Receiver_Org_AlimonyPaid, 0.0, Alimony.PayingParty)

        If WarningStr.Trim().Length > 0 Then
            WarningMsg = GetChildSupportWarningMsg(WarningStr)
        End If


        Return CS_PaymentCase
    End Function

    Private Function GetChildSupportWarningMsg(ByVal InsertText As String) As String
        Dim WarningMsgStr As String = " where total net income is out of NJ's support tables ($" & MAX_CS_TABLE_LIMIT.ToString & "/week) range."
        Return "Child Support could not be calculated for " & InsertText & WarningMsgStr
    End Function

    Private Function SetReceiverAlimonyAmount(ByVal AlimonyReceiverBudget As Double, ByVal PayingParty As CDFEnum.PartyType, ByVal Payor_Org_AlimonyPaid As Double, ByVal Receiver_Org_AlimonyPaid As Double) As Double
        Dim Increment As Double
        Dim SignedIncrement As Double
        Dim ReceiverIncome As Double
        Dim i As Integer
        Dim dr As DataRowView = Nothing

        ' Increment starts at 0. The loop ends only when budget and income compare exactly equal
        ' as Double; otherwise it throws after 250 passes.
        For i = 0 To CDFEnum.MaxLoopCnt - 1
            If PayingParty = CDFEnum.PartyType.Payor Then
                SignedIncrement = Increment
            Else
                SignedIncrement = Increment * -1
            End If

            dr = ParentBO_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyPaidPriorMarriage)
            If Not dr Is Nothing Then
                dr("PayorValue") = Payor_Org_AlimonyPaid + SignedIncrement
                dr("ReceiverValue") = Receiver_Org_AlimonyPaid - SignedIncrement
            End If

            If PayingParty = CDFEnum.PartyType.Payor Then
                ReceiverIncome = ParentBO_.Receiver.DisposalIncome + Increment
            Else
                ReceiverIncome = ParentBO_.Payor.DisposalIncome + Increment
            End If

            If AlimonyReceiverBudget > ReceiverIncome Then
                Increment = Increment + (AlimonyReceiverBudget - ReceiverIncome)
            ElseIf AlimonyReceiverBudget < ReceiverIncome Then
                Increment = Increment - (ReceiverIncome - AlimonyReceiverBudget)
            Else
                Exit For
            End If
        Next

        If i = CDFEnum.MaxLoopCnt Then
            Throw New Exception("Error calculating values.")
        End If

        Return Increment
    End Function

    ''' <summary>
    ''' Requires at least one child. The throw happens before any data item is changed.
    ''' </summary>
    Private Sub PreValidateData()
        Dim TotalChild As Integer

        TotalChild = ParentBO_.NumChildrenBelow12 + ParentBO_.ChildrenBetween12And17
        If TotalChild <= 0 Then
            Throw New Exception("Please enter number of children in Case Information.")
        End If
        Return
    End Sub

End Class
