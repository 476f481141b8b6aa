' Holds the settings for one tiered fee charged separately on the sale amount (deed side) and on
' the loan amount (mortgage side), and keeps each side's result in TotalAmount. Each setting is an
' OFeeLine carrying a Deed and a Mortgage value. Their change events, and the parent's sale and
' loan amount events, go through CalculateOtherFeeDeedTotal or CalculateOtherFeeMortgageTotal into
' CalculateTax and then raise UserNeedRefresh. Every handler returns early, and every setter skips
' the refresh, while ParentBO_.LoadingData is set, so loading stored values neither recalculates
' nor refreshes. Save writes the settings as one XML element through the writer shared by the
' parent.
Imports System.Math
Imports System.Xml

Public MustInherit Class OtherFeeBase

    Event UserNeedRefresh()

    ''' <summary>
    ''' Its values 1 and 2 are the numbers CalculateTax tests on Tier1AmtLimitTypeID; 0 has no
    ''' member and means plain tier-1 pricing of the whole amount.
    ''' </summary>
    Enum AmtLimitEnum
        ForFirst = 1
        Till = 2
    End Enum

    'new attributes after merge
    ' the following two variables are added in the aftermerge
    Private LPay_ As String   'Lender Payee code
    ''' <summary>
    ''' Tier mode passed to CalculateTax as nAmtLimit, shared by the deed and mortgage sides;
    ''' changing it takes effect at the next recalculation.
    ''' </summary>
    Private T1AmtLimitTypeID_ As Int32

    Protected WithEvents ParentBO_ As StateCharges

    Private AutoCalc_ As Boolean = True
    Private blockedUIFlag_ As Boolean = False

    ''' <summary>
    ''' Declared WithEvents so DeedChanged and MortgageChanged reach the Handles clauses below;
    ''' TotalAmt_ is left out of those clauses, so storing a computed total does not start another
    ''' calculation.
    ''' </summary>
    Private WithEvents T1UnitRate_ As OFeeLine
    Private WithEvents T1UnitSize_ As OFeeLine
    Private WithEvents T1AmtLimit_ As OFeeLine
    Private WithEvents T2UnitRate_ As OFeeLine
    Private WithEvents T2UnitSize_ As OFeeLine
    Private WithEvents MaxAmt_ As OFeeLine
    Private WithEvents BuyerPerct_ As OFeeLine
    Private WithEvents TotalAmt_ As OFeeLine

    ''' <summary>
    ''' Like the other simple setters here, it ignores an unchanged value; otherwise it marks the
    ''' parent dirty and, outside a data load, raises UserNeedRefresh without recalculating any
    ''' total.
    ''' </summary>
    Public Property Payee() As String
        Get
            Return LPay_
        End Get
        Set(ByVal Value As String)
            If LPay_ <> Value Then
                ParentBO_.MarkDirty = True
                LPay_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh()

                End If

            End If
        End Set
    End Property

    Public Property Tier1AmtLimitTypeID() As Int32
        Get
            Return T1AmtLimitTypeID_
        End Get
        Set(ByVal Value As Int32)
            If T1AmtLimitTypeID_ <> Value Then
                ParentBO_.MarkDirty = True
                T1AmtLimitTypeID_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' While set, CalculateTax returns 0 for both sides at their next calculation.
    ''' </summary>
    Public Property BlockedUIFlag() As Boolean
        Get
            Return blockedUIFlag_
        End Get
        Set(ByVal Value As Boolean)
            If blockedUIFlag_ <> Value Then
                ParentBO_.MarkDirty = True
                blockedUIFlag_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    Public Property AutoCalculate() As Boolean
        Get
            Return AutoCalc_
        End Get
        Set(ByVal Value As Boolean)
            If AutoCalc_ <> Value Then
                ParentBO_.MarkDirty = True
                AutoCalc_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Seller shares are the complement of the buyer's percentage on a 0 to 100 scale, e.g. a buyer
    ''' Deed value of 40 gives 60.
    ''' </summary>
    Public ReadOnly Property SellerDeedPercentage() As Double
        Get
            Return 100 - BuyerPercentage.Deed
        End Get
    End Property

    Public ReadOnly Property SellerMortgagePercentage() As Double
        Get
            Return 100 - BuyerPercentage.Mortgage
        End Get
    End Property

    Public ReadOnly Property Tier1UnitRate() As OFeeLine
        Get
            Return T1UnitRate_
        End Get
    End Property

    Public ReadOnly Property Tier1UnitSize() As OFeeLine
        Get
            Return T1UnitSize_
        End Get
    End Property

    Public ReadOnly Property Tier1AmountLimit() As OFeeLine
        Get
            Return T1AmtLimit_
        End Get
    End Property

    Public ReadOnly Property Tier2UnitRate() As OFeeLine
        Get
            Return T2UnitRate_
        End Get
    End Property

    Public ReadOnly Property Tier2UnitSize() As OFeeLine
        Get
            Return T2UnitSize_
        End Get
    End Property

    Public ReadOnly Property MaxAmount() As OFeeLine
        Get
            Return MaxAmt_
        End Get
    End Property

    Public ReadOnly Property BuyerPercentage() As OFeeLine
        Get
            Return BuyerPerct_
        End Get
    End Property

    Public ReadOnly Property TotalAmount() As OFeeLine
        Get
            Return TotalAmt_
        End Get
    End Property

    ''' <summary>
    ''' ParentBO_ is assigned first because each OFeeLine receives it; assigning the WithEvents
    ''' fields attaches the Handles methods.
    ''' </summary>
    Friend Sub New(ByVal Parent As StateCharges)
        ParentBO_ = Parent
        T1UnitRate_ = New OFeeLine(ParentBO_)
        T1UnitSize_ = New OFeeLine(ParentBO_)
        T1AmtLimit_ = New OFeeLine(ParentBO_)
        T2UnitRate_ = New OFeeLine(ParentBO_)
        T2UnitSize_ = New OFeeLine(ParentBO_)
        MaxAmt_ = New OFeeLine(ParentBO_)
        BuyerPerct_ = New OFeeLine(ParentBO_)
        TotalAmt_ = New OFeeLine(ParentBO_)

    End Sub

    ''' <summary>
    ''' Recomputes only the deed total. A BuyerPerct_ deed change also reaches
    ''' BuyerPerct__DeedChanged, so both handlers run for it.
    ''' </summary>
    Private Sub GrpDeed__DeedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T1UnitSize_.DeedChanged, T1UnitRate_.DeedChanged, T1AmtLimit_.DeedChanged, T2UnitRate_.DeedChanged, T2UnitSize_.DeedChanged, MaxAmt_.DeedChanged, BuyerPerct_.DeedChanged
        If ParentBO_.LoadingData Then Return

        CalculateOtherFeeDeedTotal()
        RaiseEvent UserNeedRefresh()
    End Sub

    Private Sub OnSaleAmtChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ParentBO_.SaleAmtChanged
        If ParentBO_.LoadingData Then Return

        CalculateOtherFeeDeedTotal()
        '*** For NJ, Inspection amount is found to 0 when you change the sale amt, this is becoz the percentageAmount(ParentBO_.SaleAmt needs to be zero. so this is being done
        'In other states this change in value doesn't reflect in the UI becoz of the lost focus of sale amount that refreshes the UI, but in states where sale amount controls inspection amt
        'it calculates the inspection fee automatically and does a refreshUI. so this needs to be done here
        Dim CurState As Integer = ParentBO_.PurchaseBO.Group1200.CurrentState
        ' The current state number from Group1200 is turned into a code; only the six codes listed
        ' get the extra Calculate1205Values call, made before the refresh so the refreshed UI
        ' includes its result.
        Dim StCode As String = ParentBO_.GetStateCode(CurState)
        If StCode = "NJSR" Or StCode = "NJSC" Or StCode = "NJSCR" Or StCode = "NJSCC" Or StCode = "NJNCR" Or StCode = "NJNCC" Then
            ParentBO_.Calculate1205Values(CurState, False)
        End If
        '***
        RaiseEvent UserNeedRefresh()
    End Sub

    ''' <summary>
    ''' Parent loan amount changes share this handler with the per-line mortgage events, so a new
    ''' loan amount recomputes only the mortgage total.
    ''' </summary>
    Private Sub GrpMort__MortgageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T1UnitSize_.MortgageChanged, T1UnitRate_.MortgageChanged, T1AmtLimit_.MortgageChanged, T2UnitRate_.MortgageChanged, T2UnitSize_.MortgageChanged, MaxAmt_.MortgageChanged, BuyerPerct_.MortgageChanged, ParentBO_.LoanAmtChanged
        If ParentBO_.LoadingData Then Return

        CalculateOtherFeeMortgageTotal()
        RaiseEvent UserNeedRefresh()
    End Sub

    ''' <summary>
    ''' Buyer percentage is not an input to CalculateTax; it only feeds the seller share properties,
    ''' so a refresh alone covers it.
    ''' </summary>
    Private Sub BuyerPerct__DeedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuyerPerct_.DeedChanged
        If ParentBO_.LoadingData Then Return

        RaiseEvent UserNeedRefresh()
    End Sub

    Private Sub BuyerPerct__MortgageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuyerPerct_.MortgageChanged
        If ParentBO_.LoadingData Then Return

        RaiseEvent UserNeedRefresh()
    End Sub

    ''' <summary>
    ''' Prices the parent's SaleAmt with each line's Deed value and stores the result through
    ''' TotalAmount.Deed.
    ''' </summary>
    Friend Sub CalculateOtherFeeDeedTotal()
        TotalAmount.Deed = CalculateTax(ParentBO_.SaleAmt, Tier1UnitSize.Deed, Tier1UnitRate.Deed, Tier2UnitRate.Deed, Tier2UnitSize.Deed, Tier1AmtLimitTypeID, Tier1AmountLimit.Deed, MaxAmount.Deed)
    End Sub

    ''' <summary>
    ''' Same calculation on LoanAmt with each line's Mortgage value.
    ''' </summary>
    Friend Sub CalculateOtherFeeMortgageTotal()
        TotalAmount.Mortgage = CalculateTax(ParentBO_.LoanAmt, Tier1UnitSize.Mortgage, Tier1UnitRate.Mortgage, Tier2UnitRate.Mortgage, Tier2UnitSize.Mortgage, Tier1AmtLimitTypeID, Tier1AmountLimit.Mortgage, MaxAmount.Mortgage)
    End Sub


    ''' <summary>
    ''' With a unit size, the amount is split into size-wide units, a part unit counting as a whole
    ''' one, and each unit is charged the rate; with size 0 the rate multiplies the amount directly.
    ''' </summary>
    Private Function CalculateTax(ByVal inputAmt As Double, ByVal t1UnitSize As Double, ByVal t1UnitRate As Double, ByVal t2UnitRate As Double, ByVal t2UnitSize As Double, ByVal nAmtLimit As Int32, ByVal amtLimit As Double, ByVal maxTax As Double) As Double
        Try
            'variables used
            'nAmtLimit 0 = use the 2 tiers and use the unitrate and unitsize
            '          1 = use the amtLimit sum till Amount = amtLimit and them for the remaining use Tier2
            '          2 = Amt <= amtLimit use t1UnitRate and t1UnitSize
            '              else calculate using t2UnitRate and t2UnitSize
            Dim dTaxAmt As Double
            Dim TaxBlockGTLimit As Boolean = False
            Dim nUnitSplitRate As Double
            Dim nInput As Double
            Dim nTaxUnitsSplit As Integer
            Dim dTaxAmtSplit As Double = 0
            Dim nUnitRateRem As Double
            Dim dInputRem As Double
            Dim nTaxUnitsRem As Integer
            Dim dTaxAmtRem As Double = 0
            Dim nUnitRateSplit As Double
            Dim nUnitSizeSplit As Double

            If BlockedUIFlag Then
                Return 0
            End If

            ' Mode 1 example: inputAmt 300000 with amtLimit 100000 gives nInput 100000 for tier 1
            ' here and a 200000 remainder for tier 2 below; with amtLimit 0 or at least inputAmt
            ' the whole amount stays in tier 1.
            If nAmtLimit = 1 And amtLimit > 0 And amtLimit < inputAmt Then
                nInput = amtLimit
            Else
                nInput = inputAmt
            End If

            nUnitRateSplit = t1UnitRate
            nUnitSizeSplit = t1UnitSize
            ' Mode 2 example: inputAmt 300000 with amtLimit 100000 prices the whole amount with
            ' tier 2; a non-positive limit keeps tier 1.
            If nAmtLimit = 2 Then
                If amtLimit > 0 Then
                    If inputAmt <= amtLimit Then
                        nUnitRateSplit = t1UnitRate
                        nUnitSizeSplit = t1UnitSize
                    Else
                        nUnitRateSplit = t2UnitRate
                        nUnitSizeSplit = t2UnitSize
                    End If
                End If
            End If

            ' A zero unit size makes the rate a straight multiplier, e.g. 250000 at 0.001 gives
            ' 250.
            If nUnitSizeSplit = 0 Then
                dTaxAmtSplit = nInput * nUnitRateSplit
            Else
                nUnitSplitRate = nInput / nUnitSizeSplit
                ' Assigning to an Integer rounds to the nearest whole number, so the check below
                ' turns it into a ceiling: 250100 / 500 = 500.2 rounds to 500, then becomes 501
                ' units, and at rate 2 that is 1002. A quotient beyond the Integer range throws
                ' OverflowException, which the Catch rethrows.
                nTaxUnitsSplit = nUnitSplitRate
                If nUnitSplitRate > nTaxUnitsSplit Then
                    nTaxUnitsSplit += 1
                End If
                dTaxAmtSplit = nTaxUnitsSplit * nUnitRateSplit
            End If

            If nAmtLimit = 1 Then
                If amtLimit > 0 And amtLimit < inputAmt Then
                    dInputRem = inputAmt - amtLimit
                    'Check added here for the Deed Case.
                    If t2UnitSize = 0 Then
                        dTaxAmtRem = dInputRem * t2UnitRate
                    Else
                        ' Remainder units round up the same way: 200000 / 1000 = 200 units at a
                        ' tier-2 rate of 3 gives 600, added to tier 1's 100 units at 5 (500) for
                        ' 1100.
                        nUnitRateRem = dInputRem / t2UnitSize
                        nTaxUnitsRem = nUnitRateRem
                        If nUnitRateRem > nTaxUnitsRem Then
                            nTaxUnitsRem += 1
                        End If
                        dTaxAmtRem = nTaxUnitsRem * t2UnitRate
                    End If
                End If
            End If

            dTaxAmt = dTaxAmtSplit + dTaxAmtRem
            ' A maxTax of 0 or less means no cap; e.g. 1100 with maxTax 1000 becomes 1000.
            If (maxTax > 0) Then
                If dTaxAmt > maxTax Then
                    dTaxAmt = maxTax
                End If
            End If

            'Below two lines are added to round off the calculated taxAmount.
            If dTaxAmt > 0 Then
                ' Rounding is left to the parent and is skipped for zero or negative totals.
                dTaxAmt = ParentBO_.GetRoundedAmount(dTaxAmt)
            End If
            CalculateTax = dTaxAmt
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Attributes are written before the line children because XmlTextWriter rejects attributes
    ''' after child content. Each OFeeLine writes its own child through the same shared writer, so
    ''' WriteEndElement must come last. Boolean and Int32 values rely on implicit conversion to
    ''' String.
    ''' </summary>
    Friend Sub Save(ByVal CompName As String)
        Dim xmlWriter As XmlTextWriter
        xmlWriter = ParentBO_.PurchaseBO.Manager.TextWriter
        xmlWriter.WriteStartElement(CompName)

        xmlWriter.WriteAttributeString("AutoCalcTax", AutoCalculate)
        xmlWriter.WriteAttributeString("UIFlag", BlockedUIFlag)
        xmlWriter.WriteAttributeString("Tier1AmtLimitID", Tier1AmtLimitTypeID)
        xmlWriter.WriteAttributeString("payee", Payee)

        Tier1UnitRate.SaveCompElement("Tier1UnitRate")
        Tier1UnitSize.SaveCompElement("Tier1UnitSize")
        Tier1AmountLimit.SaveCompElement("Tier1AmtLimit")

        Tier2UnitRate.SaveCompElement("Tier2UnitRate")
        Tier2UnitSize.SaveCompElement("Tier2UnitSize")
        MaxAmount.SaveCompElement("MaxTax")
        BuyerPercentage.SaveCompElement("BuyerPay")

        xmlWriter.WriteEndElement()
        xmlWriter = Nothing
    End Sub
End Class
