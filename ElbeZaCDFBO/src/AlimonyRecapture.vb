''' <summary>
''' Computes alimony recapture from three years of proposed payments and estimates the tax on it at
''' each party's combined federal and state marginal rate. Every input setter that receives a
''' changed value marks the parent CaseManager dirty and reruns CalcAlimonyRecapture, which rewrites
''' all result fields and raises OnCalculateResult. GetMarginalFedStateTaxRate copies the payor's
''' and receiver's marginal rates in through those same setters, so one call can trigger up to four
''' recalculations. Results are read through read-only properties, and AlimonyRecaptureApplicable
''' renders the internal flag as "YES" or "NO".
''' </summary>
Public Class AlimonyRecapture
    Private ParentBO_ As CaseManager
    Public Event OnCalculateResult()

    ''' <summary>
    ''' Threshold that a year-over-year drop must exceed before recapture applies; it is also
    ''' subtracted when each recapture amount is computed.
    ''' </summary>
    Const AliRecaptureApplicableAmt As Integer = 15000

    Private Y1ProposedPaymentAmount_ As Integer = 0
    Private Y2ProposedPaymentAmount_ As Integer = 0
    Private Y3ProposedPaymentAmount_ As Integer = 0
    Private PayorMarginalFedTaxRate_ As Double = 0
    Private PayorMarginalStateTaxRate_ As Double = 0
    Private ReceiverMarginalFedTaxRate_ As Double = 0
    Private ReceiverMarginalStateTaxRate_ As Double = 0

    Private AlimonyRecaptureApplicableYorN_ As Boolean = False
    Private AlimonyRecaptureApplicable_ As String
    Private Y2RecaptureAmount_ As Integer = 0
    Private Y3RecaptureAmount_ As Integer = 0
    Private TotalRecaptureAmount_ As Integer = 0
    Private EstimatedTaxPaymentByPayor_ As Integer = 0
    Private EstimatedTaxPaymentByReceiver_ As Integer = 0

    Friend Sub New(ByVal ParentBO As CaseManager)
        ParentBO_ = ParentBO
    End Sub

    Public Property Y1ProposedPaymentAmount() As Integer
        Get
            Return Y1ProposedPaymentAmount_
        End Get
        Set(ByVal Value As Integer)
            ' Assigning the value already held neither marks the case dirty nor recalculates; the
            ' other input setters follow the same rule.
            If Y1ProposedPaymentAmount_ <> Value Then
                ParentBO_.MarkDirty = True
                Y1ProposedPaymentAmount_ = Value
                CalcAlimonyRecapture()
            End If
        End Set
    End Property

    Public Property Y2ProposedPaymentAmount() As Integer
        Get
            Return Y2ProposedPaymentAmount_
        End Get
        Set(ByVal Value As Integer)
            If Y2ProposedPaymentAmount_ <> Value Then
                ParentBO_.MarkDirty = True
                Y2ProposedPaymentAmount_ = Value
                CalcAlimonyRecapture()
            End If
        End Set
    End Property

    Public Property Y3ProposedPaymentAmount() As Integer
        Get
            Return Y3ProposedPaymentAmount_
        End Get
        Set(ByVal Value As Integer)
            If Y3ProposedPaymentAmount_ <> Value Then
                ParentBO_.MarkDirty = True
                Y3ProposedPaymentAmount_ = Value
                CalcAlimonyRecapture()
            End If
        End Set
    End Property

    Public Property PayorMarginalFedTaxRate() As Double
        Get
            Return PayorMarginalFedTaxRate_
        End Get
        Set(ByVal Value As Double)
            If PayorMarginalFedTaxRate_ <> Value Then
                ParentBO_.MarkDirty = True
                PayorMarginalFedTaxRate_ = Value
                CalcAlimonyRecapture()
            End If
        End Set
    End Property

    Public Property PayorMarginalStateTaxRate() As Double
        Get
            Return PayorMarginalStateTaxRate_
        End Get
        Set(ByVal Value As Double)
            If PayorMarginalStateTaxRate_ <> Value Then
                ParentBO_.MarkDirty = True
                PayorMarginalStateTaxRate_ = Value
                CalcAlimonyRecapture()
            End If
        End Set
    End Property

    Public Property ReceiverMarginalFedTaxRate() As Double
        Get
            Return ReceiverMarginalFedTaxRate_
        End Get
        Set(ByVal Value As Double)
            If ReceiverMarginalFedTaxRate_ <> Value Then
                ParentBO_.MarkDirty = True
                ReceiverMarginalFedTaxRate_ = Value
                CalcAlimonyRecapture()
            End If
        End Set
    End Property

    Public Property ReceiverMarginalStateTaxRate() As Double
        Get
            Return ReceiverMarginalStateTaxRate_
        End Get
        Set(ByVal Value As Double)
            If ReceiverMarginalStateTaxRate_ <> Value Then
                ParentBO_.MarkDirty = True
                ReceiverMarginalStateTaxRate_ = Value
                CalcAlimonyRecapture()
            End If
        End Set
    End Property

    Private WriteOnly Property AlimonyRecaptureApplicableYorN() As Boolean
        Set(ByVal Value As Boolean)
            AlimonyRecaptureApplicableYorN_ = Value
        End Set
    End Property

    Public ReadOnly Property AlimonyRecaptureApplicable() As String
        Get
            ' The flag starts as False, matching the zero amounts, so this reads "NO" until
            ' CalcAlimonyRecapture finds recapture applicable.
            If AlimonyRecaptureApplicableYorN_ = True Then
                AlimonyRecaptureApplicable_ = "YES"
            Else
                AlimonyRecaptureApplicable_ = "NO"
            End If
            Return AlimonyRecaptureApplicable_
        End Get
    End Property

    Public ReadOnly Property Y2RecaptureAmount() As Integer 'integer
        Get
            Return Y2RecaptureAmount_
        End Get
    End Property

    Public ReadOnly Property Y3RecaptureAmount() As Integer 'integer
        Get
            Return Y3RecaptureAmount_
        End Get
    End Property

    Public ReadOnly Property TotalRecaptureAmount() As Integer 'integer
        Get
            Return TotalRecaptureAmount_
        End Get
    End Property

    Public ReadOnly Property EstimatedTaxPaymentByPayor() As Integer 'integer
        Get
            Return EstimatedTaxPaymentByPayor_
        End Get
    End Property

    Public ReadOnly Property EstimatedTaxPaymentByReceiver() As Integer 'integer
        Get
            Return EstimatedTaxPaymentByReceiver_
        End Get
    End Property

    Public Function GetData() As DataTable
        Dim dt As New DataTable("AlimonyRecapture")

        Return dt
    End Function

    ''' <summary>
    ''' Payor rates are set before receiver rates, each through its public setter, so results are
    ''' refreshed after every changed rate. The FED and STATE objects must be CalcTypeFed and
    ''' CalcTypeState, or the CType casts throw.
    ''' </summary>
    Public Sub GetMarginalFedStateTaxRate()
        Dim oParty As PartyPayor = ParentBO_.Payor

        PayorMarginalFedTaxRate = (CType(oParty.FED, CalcTypeFed).MarginalTaxRatePercentage)
        PayorMarginalStateTaxRate = (CType(oParty.STATE, CalcTypeState).MarginalTaxRatePercentage)
        oParty = Nothing

        Dim oParty2 As PartyReceiver = ParentBO_.Receiver

        ReceiverMarginalFedTaxRate = (CType(oParty2.FED, CalcTypeFed).MarginalTaxRatePercentage)
        ReceiverMarginalStateTaxRate = (CType(oParty2.STATE, CalcTypeState).MarginalTaxRatePercentage)
        oParty2 = Nothing

    End Sub

    Public Sub CalcAlimonyRecapture()
        ' Rates are stored as percentages. They are combined as f + s - f*s on fractions and
        ' rounded to four places, so state tax is not counted on top of the federal share; for
        ' example, 25 and 6 give 0.31 - 0.015 = 0.295.
        Dim DblPayorMarginalTaxRate As Double = Format(((PayorMarginalFedTaxRate + PayorMarginalStateTaxRate) / 100) - ((PayorMarginalFedTaxRate / 100) * ((PayorMarginalStateTaxRate / 100))), "0.0000")
        Dim DblReceiverMarginalTaxRate As Double = Format(((ReceiverMarginalFedTaxRate + ReceiverMarginalStateTaxRate) / 100) - ((ReceiverMarginalFedTaxRate / 100) * ((ReceiverMarginalStateTaxRate / 100))), "0.0000")

        ' Recapture applies when year 2 exceeds year 3 by more than 15000, or when year 1 exceeds
        ' the average of years 2 and 3 by more than 15000. For example, Y1=50000, Y2=20000 and
        ' Y3=0 pass the first test because 20000 > 15000.
        If Y2ProposedPaymentAmount - Y3ProposedPaymentAmount > AliRecaptureApplicableAmt Or Y1ProposedPaymentAmount - ((Y2ProposedPaymentAmount + Y3ProposedPaymentAmount) / 2) > 15000 Then
            AlimonyRecaptureApplicableYorN_ = True
        Else
            AlimonyRecaptureApplicableYorN_ = False
        End If

        If AlimonyRecaptureApplicableYorN_ = True Then
            ' Year-3 recapture is computed first because the year-2 formula subtracts it from year
            ' 2. Continuing the example, 20000 - 0 - 15000 = 5000, and a negative result is
            ' clamped to 0.
            Y3RecaptureAmount_ = Format((Y2ProposedPaymentAmount - Y3ProposedPaymentAmount - AliRecaptureApplicableAmt), "0.00")
            If Y3RecaptureAmount_ < 0 Then Y3RecaptureAmount_ = 0
            ' Year 2 is reduced by the year-3 recapture before averaging: 50000 - (20000 + 0 -
            ' 5000)/2 - 15000 = 27500. A half left by the division is rounded when the result is
            ' stored in the Integer field.
            Y2RecaptureAmount_ = Format((Y1ProposedPaymentAmount - ((Y2ProposedPaymentAmount + Y3ProposedPaymentAmount - Y3RecaptureAmount_) / 2) - AliRecaptureApplicableAmt), "0.00")
            If Y2RecaptureAmount_ < 0 Then Y2RecaptureAmount_ = 0

            ' In the example, the total is 32500, and a payor rate of 0.295 gives 9587.5, which is
            ' stored rounded as an Integer.
            TotalRecaptureAmount_ = Y3RecaptureAmount_ + Y2RecaptureAmount_
            EstimatedTaxPaymentByPayor_ = Format(TotalRecaptureAmount_ * DblPayorMarginalTaxRate, "0.00")
            EstimatedTaxPaymentByReceiver_ = Format(TotalRecaptureAmount_ * DblReceiverMarginalTaxRate, "0.00")
        Else
            ' Every result is zeroed here so that amounts from an earlier applicable run are not
            ' left behind.
            Y3RecaptureAmount_ = 0
            Y2RecaptureAmount_ = 0
            TotalRecaptureAmount_ = 0
            EstimatedTaxPaymentByPayor_ = 0
            EstimatedTaxPaymentByReceiver_ = 0
        End If

        ' Raised after every run, including runs where recapture does not apply.
        RaiseEvent OnCalculateResult()
    End Sub

End Class
