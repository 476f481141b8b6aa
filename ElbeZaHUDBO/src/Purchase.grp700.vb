''' <summary>
''' Holds a sale price, a rate, a total brokerage and the percentage used to split that total
''' between Line1_ and Line2_, plus two payor lines. With auto-calc on, changing the price, rate or
''' flag sets the total to SalePrice*Rate/100. UpdateBrokerage rounds the total and gives Line1_
''' that percentage of it, Line2_ the remainder, and Line3_ the whole total as its seller amount.
''' While Manager.LoadingData is set, setters only store values and raise no recalculation or
''' events. Save writes everything as an n700 element, and GetFieldData returns the same values as
''' display strings.
''' </summary>
Public Class grp700

    ''' <summary>
    ''' Supplies the Manager whose LoadingData flag, MarkDirty flag and TextWriter every member
    ''' relies on.
    ''' </summary>
    Private ParentBO_ As Purchase

    Public Event UserNeedRefresh()

    ''' <summary>
    ''' Forwarded from Line3_ or Line4_, and only outside data loading.
    ''' </summary>
    Friend Event BorrowerAmountChanged()
    Friend Event SellerAmountChanged()

    Private SaleAmt_ As Double = 0
    Private FeeRate_ As Double = 0
    Private TotBrokersAmt_ As Double = 0
    Private BrokerAmtCalc_ As Boolean = False
    Private Percent701_ As Double = 0
    Private ConcessionPctFlag_ As Boolean = False

    ''' <summary>
    ''' Declared WithEvents so the AmountChanged handlers below can keep Line1 and Line2 adding up
    ''' to the total.
    ''' </summary>
    WithEvents Line1_ As DescAmt
    WithEvents Line2_ As DescAmt

    Private L1Net_ As Boolean = False
    Private L2Net_ As Boolean = False

    WithEvents Line3_ As DescPayorNetBorroSeller
    WithEvents Line4_ As DescPayorNetBorroSeller

    ''' <summary>
    ''' Set to True only while UpdateBrokerage writes the line amounts; the Finally block clears it
    ''' even if a line setter throws.
    ''' </summary>
    Private BrokerageOr701PctChanged_ As Boolean = False

    Friend Sub New(ByVal Parent As Purchase)

        ParentBO_ = Parent
        Line1_ = New DescAmt(ParentBO_)
        Line2_ = New DescAmt(ParentBO_)
        Line3_ = New DescPayorNetBorroSeller(ParentBO_)
        Line4_ = New DescPayorNetBorroSeller(ParentBO_)

        '/// 6/9/07 Change Adjust Default Values
        BrokerAmtCalc_ = True
        ' At 100 percent the whole brokerage goes to Line1_, and Line2_ gets zero until the
        ' percentage is lowered.
        Percent701_ = 100
        ConcessionPctFlag_ = True

        Line3_.Payor = "to "
        Line4_.Payor = "to "

    End Sub

    ''' <summary>
    ''' Pushes the flag to the parent's manager, so a change in this group marks the whole document
    ''' dirty.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            ParentBO_.Manager.MarkDirty = value
        End Set
    End Property

    Public Property SalePrice() As Double

        Get
            Return SaleAmt_

        End Get

        Set(ByVal Value As Double)

            ' Writing the same value again neither marks the document dirty nor recalculates.
            If SaleAmt_ <> Value Then
                MarkDirty = True
                SaleAmt_ = Value
                ' While loading, the price is only stored, so the saved TotalBrokerage is not
                ' replaced by a recomputed price*rate.
                If ParentBO_.Manager.LoadingData = False Then CalculateBrokerageAmount()

            End If
        End Set
    End Property

    Public Property Rate() As Double

        Get
            Return FeeRate_

        End Get

        Set(ByVal Value As Double)
            If FeeRate_ <> Value Then
                MarkDirty = True
                FeeRate_ = Value
                If ParentBO_.Manager.LoadingData = False Then CalculateBrokerageAmount()

            End If
        End Set
    End Property

    Public Property TotalBrokerage() As Double

        Get
            Return TotBrokersAmt_
        End Get

        Set(ByVal Value As Double)

            If TotBrokersAmt_ = Value Then Return

            UpdateBrokerage(Value)
            '//6/22/07 Do not calc the rate by default
            If ParentBO_.Manager.LoadingData = False Then
                ' A total typed in by hand clears the rate instead of deriving it; writing
                ' FeeRate_ directly skips the Rate setter and so cannot start a recalculation of
                ' the total.
                FeeRate_ = 0
                RaiseEvent UserNeedRefresh()
            End If

        End Set

    End Property

    Private Sub UpdateBrokerage(ByVal Value As Double)

        MarkDirty = True

        ' Formatting to "0.00" and converting back rounds to two decimals, e.g. 1234.567 becomes
        ' 1234.57. This must come before the split below, because the split reads TotalBrokerage.
        TotBrokersAmt_ = Format(Value, "0.00")

        If ParentBO_.Manager.LoadingData = False Then

            Try
                BrokerageOr701PctChanged_ = True

                Dim Amt As Double = 0

                ' Example: a total of 6,000 at 60 percent gives Line1 3,600.00, and Line2 then
                ' gets 6,000 - 3,600 = 2,400.00.
                Amt = Format(Value * Percent701_ / 100, "0.00")

                Line1_.Amount = Amt
                Line2_.Amount = TotalBrokerage - Amt
                ' Line3 carries the full total, not either share of the split.
                Line3_.SellerAmt = TotalBrokerage
            Catch ex As Exception
                ' Rethrows the exception unchanged; the only cleanup is the flag reset in Finally.
                Throw
            Finally
                BrokerageOr701PctChanged_ = False
            End Try


        End If
    End Sub

    Public Property AutoCalcBrokerFee() As Boolean
        Get
            Return BrokerAmtCalc_
        End Get
        Set(ByVal Value As Boolean)
            If BrokerAmtCalc_ <> Value Then
                MarkDirty = True
                BrokerAmtCalc_ = Value
                ' Turning auto-calc on recomputes the total at once. Turning it off changes no
                ' amounts but still raises UserNeedRefresh through CalculateBrokerageAmount.
                If ParentBO_.Manager.LoadingData = False Then CalculateBrokerageAmount()
            End If
        End Set
    End Property

    Public Property Percentage701() As Double

        Get
            Return Percent701_

        End Get

        Set(ByVal Value As Double)
            If Percent701_ <> Value Then
                MarkDirty = True
                Percent701_ = Value
                ' Splits the current total again with the new percentage; the total and the rate
                ' are left as they are.
                If ParentBO_.Manager.LoadingData = False Then UpdateBrokerage(TotBrokersAmt_)
            End If
        End Set
    End Property

    Public Property IsConcessionPercentage() As Boolean

        Get
            Return ConcessionPctFlag_

        End Get

        Set(ByVal Value As Boolean)
            ' Only stored, then returned by GetFieldData and written by Save; no amount depends on
            ' it.
            If ConcessionPctFlag_ <> Value Then
                MarkDirty = True
                ConcessionPctFlag_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Line1() As DescAmt
        Get
            Return Line1_
        End Get
    End Property

    Public Property Line1Net() As Boolean
        Get
            Return L1Net_
        End Get
        Set(ByVal Value As Boolean)
            ' The Net flags decide whether AppendNettedLines writes a row for Line1 or Line2.
            If L1Net_ <> Value Then
                MarkDirty = True
                L1Net_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Line2() As DescAmt
        Get
            Return Line2_
        End Get
    End Property

    Public Property Line2Net() As Boolean
        Get
            Return L2Net_
        End Get
        Set(ByVal Value As Boolean)
            If L2Net_ <> Value Then
                MarkDirty = True
                L2Net_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Line3() As DescPayorNetBorroSeller
        Get
            Return Line3_
        End Get
    End Property

    Public ReadOnly Property Line4() As DescPayorNetBorroSeller
        Get
            Return Line4_
        End Get
    End Property

    Friend Sub OnSalesPriceChange(ByVal NewPrice As Double)
        ' A new price reaches this group only under auto-calc; otherwise SalePrice keeps its old
        ' value and a hand-entered total stays.
        If AutoCalcBrokerFee Then SalePrice = NewPrice
    End Sub

    Friend Function GetGroupBorrowerTotal() As Double
        Return Line3.BorrowerAmt + Line4.BorrowerAmt
    End Function

    Friend Function GetGroupSellerTotal() As Double
        Return Line3.SellerAmt + Line4.SellerAmt
    End Function

    Private Sub CalculateBrokerageAmount()

        If ParentBO_.Manager.LoadingData = False Then

            ' Example: a price of 250,000 at a rate of 6 gives a total of 15,000.00. A refresh is
            ' raised even when auto-calc is off.
            If AutoCalcBrokerFee Then UpdateBrokerage(SalePrice * Rate / 100)
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line1__AmountChange(ByVal sender As Object, ByVal e As EventArgs) Handles Line1_.AmountChanged

        ' With auto-calc on, editing one share sets the other to the remainder, so Line1 + Line2
        ' equals TotalBrokerage. With auto-calc off, the two lines are independent.
        If AutoCalcBrokerFee Then
            Line2.Amount = TotalBrokerage - Line1.Amount
            RaiseEvent UserNeedRefresh()
        End If


    End Sub

    Private Sub Line2__AmountChange(ByVal sender As Object, ByVal e As EventArgs) Handles Line2_.AmountChanged

        If AutoCalcBrokerFee Then

            Line1.Amount = TotalBrokerage - Line2.Amount
            RaiseEvent UserNeedRefresh()

        End If

    End Sub

    ''' <summary>
    ''' One handler serves both payor lines, and the sender is ignored.
    ''' </summary>
    Private Sub GrpLine_BorrowerAmountChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Line3_.BorrowerAmountChanged, Line4_.BorrowerAmountChanged
        If ParentBO_.Manager.LoadingData = False Then RaiseEvent BorrowerAmountChanged()
    End Sub

    Private Sub GrpLine_SellerAmountChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Line3_.SellerAmountChanged, Line4_.SellerAmountChanged
        If ParentBO_.Manager.LoadingData = False Then RaiseEvent SellerAmountChanged()
    End Sub


   
    ''' <summary>
    ''' L0 fields come from this class, and L1 to L4 are passed to the line objects. Only L3 and L4
    ''' receive LoadType. A tag that no case matches leaves the result as Nothing and throws.
    ''' </summary>
    Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim strResult As String = Nothing

            Select Case LineName
                Case "L0"

                    Select Case FieldName

                        Case "amount"
                            strResult = ""
                            ' Zero gives an empty string, and a negative value is shown in
                            ' parentheses, e.g. -1500 becomes "(1,500.00)".
                            If SalePrice <> 0 Then strResult = Format(SalePrice, "#,##0.00;(#,##0.00)")

                        Case "at"
                            strResult = ""
                            If Rate <> 0 Then strResult = Common.GetFormatCurrencyString(Rate, 3, 2)

                        Case "s700Price"
                            strResult = ""
                            If TotalBrokerage <> 0 Then strResult = Format(TotalBrokerage, "#,##0.00;(#,##0.00)")

                        Case "Broker701Pct"
                            strResult = ""
                            If Percentage701 <> 0 Then strResult = Format(Percentage701, "#,##0.00;(#,##0.00)")

                        Case "ConcessionPctFlag"
                            ' Unlike the amounts, this flag is always returned, as "True" or
                            ' "False".
                            strResult = IsConcessionPercentage.ToString

                    End Select

                Case "L1" : strResult = Line1.GetFieldData(FieldName)

                Case "L2" : strResult = Line2.GetFieldData(FieldName)

                Case "L3" : strResult = Line3.GetFieldData(FieldName, LoadType)

                Case "L4" : strResult = Line4.GetFieldData(FieldName, LoadType)

            End Select

            If strResult Is Nothing Then Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")

            Return strResult

        End Get
    End Property

    ''' <summary>
    ''' Adds rows only for netted lines with a nonzero amount, into the columns Description and
    ''' colAmount. Line3 adds nothing here, and Line4 decides its own rows.
    ''' </summary>
    Public Sub AppendNettedLines(ByRef dt As DataTable)

        Dim dr As DataRow

        If (Line1Net = True) And (Line1.Amount <> 0) Then
            dr = dt.NewRow
            dr.Item("Description") = Line1.Description
            dr.Item("colAmount") = Line1.Amount
            dt.Rows.Add(dr)
        End If

        If (Line2Net = True) And (Line2.Amount <> 0) Then
            dr = dt.NewRow
            dr.Item("Description") = Line2.Description
            dr.Item("colAmount") = Line2.Amount
            dt.Rows.Add(dr)
        End If

        Line4.AppendNettedLines(dt)

    End Sub

    ''' <summary>
    ''' Opens n700 with price, n701 and n702 children. The payor lines then write n703 and n704 on
    ''' the same writer before n700 is closed, so they end up nested inside n700.
    ''' </summary>
    Public Sub Save()


        With ParentBO_.Manager.TextWriter

            .WriteStartElement("n700")
            ' CStr writes the Boolean as "True" or "False".
            .WriteAttributeString("calculate", CStr(BrokerAmtCalc_))
            .WriteAttributeString("s700Price", CStr(TotBrokersAmt_))

            .WriteStartElement("price")
            .WriteAttributeString("amount", CStr(SaleAmt_))
            .WriteAttributeString("at", CStr(FeeRate_))
            .WriteAttributeString("Broker701Pct", CStr(Percent701_))
            .WriteAttributeString("ConcessionPctFlag", IsConcessionPercentage.ToString)
            .WriteEndElement()
            .WriteStartElement("n701")
            .WriteAttributeString("amount", CStr(Line1_.Amount))
            .WriteAttributeString("description", Line1_.Description)
            .WriteAttributeString("net", CStr(L1Net_))
            .WriteEndElement()
            .WriteStartElement("n702")
            .WriteAttributeString("amount", CStr(Line2_.Amount))
            .WriteAttributeString("description", Line2_.Description)
            .WriteAttributeString("net", CStr(L2Net_))
            .WriteEndElement()

        End With

        Line3_.SaveCompElement("n703")
        Line4_.SaveCompElement("n704")

        ' Closes the n700 element opened at the start of Save.
        ParentBO_.Manager.TextWriter.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Both payor lines add B5 summary items, but only Line3 gets a description text; Line4 passes
    ''' an empty string.
    ''' </summary>
    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)

        Line3.AppendSummaryProrationItems(dt, "Commission paid at settlement", Constants.SummaryItemType.B5)
        Line4.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.B5)

    End Sub

End Class
