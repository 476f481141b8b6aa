' Computes the present value of a series of equal periodic payments twice: once with the payor's
' tax rates and interest assumption, and once with the receiver's. Each input setter marks the
' parent CaseManager dirty and reruns CalculateMPPV when the value actually changes, so the two
' read-only results follow the latest inputs. CalculateMPPV passes each party's rates to the
' shared CalcMPPV routine. That routine also reads the payment amount, frequency, duration,
' continuation probability and payable type from this instance. CalculateMPPV then raises
' OnCalculateResult.
Imports ElbeZa.CDF.Enum.CDFEnum

Public Class MultiPaymentPresentValue

    ''' <summary>
    ''' Owning case. Every setter writes its MarkDirty flag, so the constructor must set this field
    ''' before any property is assigned.
    ''' </summary>
    Private ParentBO_ As CaseManager

#Region "Icles Meta Data Def"
    'ClassName: PensionVal
    'Object:    cboReceiverFed;       Type MapsTo=CaseManager;MasterCategory=MarginalTaxRate_;MasterCodeColumn=MarginalTaxRateType;MasterDescColumn=MarginalTaxRate;CodeColumn=RateType_;ReadBeforeGuiDisplay=CalcReceiverMarginalRates();ReadOrder=10;
    'Object:    cboReceiverState; Type MapsTo=CaseManager;MasterCategory=MarginalTaxRate_;MasterCodeColumn=MarginalTaxRateType;MasterDescColumn=MarginalTaxRate;CodeColumn=RateType_;ReadBeforeGuiDisplay=CalcReceiverMarginalRates();ReadOrder=11;
    'Property: PaymentAmount;                           Type=Double; DefaultValue=0
    'Property: PaymentType;                              Type=Int32;  DefaultValue=PaymentTypeEnum.Monthly
    'Property: PaymentDuration;                          Type=Int32;  DefaultValue=0
    'Property: PaymentDurationType;                      Type=Int32;  DefaultValue=PaymentDurationTypeEnum.Years
    'Property: ProbabilityContinuation;                  Type=Double; DefaultValue=100;                                                                                  ReadOrder=1
    'Property: PayableType;                              Type=Int32;  DefaultValue=PayablePayralEnum.Payable
    'Property: PayorMarginalFedTaxRate;                  Type=Double; DefaultValue=0
    'Property: PayorMarginalStateTaxRate;                Type=Double; DefaultValue=0
    'Property: RecieverMarginalFedTaxRate;               Type=Double; DefaultValue=0;                                                    ReadOrder=201
    'Property: RecieverMarginalStateTaxRate;             Type=Double; DefaultValue=0;                                                    ReadOrder=201
    'Property: PayorPreTaxInterestRateAssumption;        Type=Double; DefaultValue=5;                                                                                  ReadOrder=01
    'Property: RecieverPreTaxInterestRateAssumption;     Type=Double; DefaultValue=5;                                                                                  ReadOrder=201
    'Property: PayorMultiPayPresentValue;                Type=Int32;                                                                                                   	ReadAfterGuiDisplay=CalculateMPPV()
    'Property: RecieverMultiPayPresentValue;             Type=Int32;                                                                                                   	ReadAfterGuiDisplay=CalculateMPPV()
#End Region

#Region "Constructor"
    ''' <summary> Constructor </summary>
    Friend Sub New(ByVal ParentBO As CaseManager)
        ' Only stores the parent. No calculation runs until an input changes or CalculateMPPV is
        ' called, so both results start at 0.
        ParentBO_ = ParentBO
    End Sub
#End Region

#Region " Properties "

#Region "Payor"

    Private PaymentAmount_ As Double = 0
    Public Property PaymentAmount() As Double
        Get
            Return PaymentAmount_
        End Get
        Set(ByVal Value As Double)
            ' Assigning the current value does nothing: the case is not marked dirty and
            ' OnCalculateResult is not raised. Every input setter follows the same order: compare,
            ' mark dirty, store, recalculate. The field is stored before CalculateMPPV so that the
            ' recalculation sees the new value.
            If PaymentAmount_ <> Value Then
                ParentBO_.MarkDirty = True
                PaymentAmount_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property


    ''' <summary>
    ''' Selects how CalcMPPV turns PaymentAmount into a monthly amount. A value other than Weekly,
    ''' Monthly or Annually leaves the monthly amount at 0, so the result is 0.
    ''' </summary>
    Private PaymentType_ As Int32 = PaymentTypeEnum.Monthly
    Public Property PaymentType() As Int32
        Get
            Return PaymentType_
        End Get
        Set(ByVal Value As Int32)
            If PaymentType_ <> Value Then
                ParentBO_.MarkDirty = True
                PaymentType_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property

    Private PaymentDuration_ As Int32 = 0
    Public Property PaymentDuration() As Int32
        Get
            Return PaymentDuration_
        End Get
        Set(ByVal Value As Int32)
            If PaymentDuration_ <> Value Then
                ParentBO_.MarkDirty = True
                PaymentDuration_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property

    ''' <summary>
    ''' With Years, CalcMPPV multiplies PaymentDuration by 12. With any other value, PaymentDuration
    ''' is used as the number of monthly payments as given.
    ''' </summary>
    Private PaymentDurationType_ As Int32 = PaymentDurationTypeEnum.Years
    Public Property PaymentDurationType() As Int32
        Get
            Return PaymentDurationType_
        End Get
        Set(ByVal Value As Int32)
            If PaymentDurationType_ <> Value Then
                ParentBO_.MarkDirty = True
                PaymentDurationType_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property

#Region "Catagories"

    ''' <summary>
    ''' Percentage that scales the number of payments. A value of 0 means no payments and a result
    ''' of 0.
    ''' </summary>
    Private ProbabilityContinuation_ As Double = 100
    Public Property ProbabilityContinuation() As Double
        Get
            Return ProbabilityContinuation_
        End Get
        Set(ByVal Value As Double)
            If ProbabilityContinuation_ <> Value Then
                ParentBO_.MarkDirty = True
                ProbabilityContinuation_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property


    ''' <summary>
    ''' When this is Payroll, CalcMPPV ignores both parties' marginal tax rates, so the gross tax is
    ''' 0 for payor and receiver alike.
    ''' </summary>
    Private PayableType_ As Int32 = PayablePayralEnum.Payable
    Public Property PayableType() As Int32
        Get
            Return PayableType_
        End Get
        Set(ByVal Value As Int32)
            If PayableType_ <> Value Then
                ParentBO_.MarkDirty = True
                PayableType_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property


    Private PayorMarginalFedTaxRate_ As Double = 0
    Public Property PayorMarginalFedTaxRate() As Double
        Get
            Return PayorMarginalFedTaxRate_
        End Get
        Set(ByVal Value As Double)
            If PayorMarginalFedTaxRate_ <> Value Then
                ParentBO_.MarkDirty = True
                PayorMarginalFedTaxRate_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property


    Private PayorMarginalStateTaxRate_ As Double = 0
    Public Property PayorMarginalStateTaxRate() As Double
        Get
            Return PayorMarginalStateTaxRate_
        End Get
        Set(ByVal Value As Double)
            If PayorMarginalStateTaxRate_ <> Value Then
                ParentBO_.MarkDirty = True
                PayorMarginalStateTaxRate_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property

#End Region

#End Region

    Private RecieverMarginalFedTaxRate_ As Double = 0
    Public Property RecieverMarginalFedTaxRate() As Double
        Get
            Return RecieverMarginalFedTaxRate_
        End Get
        Set(ByVal Value As Double)
            If RecieverMarginalFedTaxRate_ <> Value Then
                ParentBO_.MarkDirty = True
                RecieverMarginalFedTaxRate_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property

    Private RecieverMarginalStateTaxRate_ As Double = 0
    Public Property RecieverMarginalStateTaxRate() As Double
        Get
            Return RecieverMarginalStateTaxRate_
        End Get
        Set(ByVal Value As Double)
            If RecieverMarginalStateTaxRate_ <> Value Then
                ParentBO_.MarkDirty = True
                RecieverMarginalStateTaxRate_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property

#Region "Optional Input Parameters"

    ''' <summary>
    ''' Annual pre-tax interest rate in percent (5 means 5%). CalcMPPV turns it into a monthly
    ''' after-tax rate.
    ''' </summary>
    Private PayorPreTaxInterestRateAssumption_ As Double = 5
    Public Property PayorPreTaxInterestRateAssumption() As Double
        Get
            Return PayorPreTaxInterestRateAssumption_
        End Get
        Set(ByVal Value As Double)
            If PayorPreTaxInterestRateAssumption_ <> Value Then
                ParentBO_.MarkDirty = True
                PayorPreTaxInterestRateAssumption_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property

    Private RecieverPreTaxInterestRateAssumption_ As Double = 5
    Public Property RecieverPreTaxInterestRateAssumption() As Double
        Get
            Return RecieverPreTaxInterestRateAssumption_
        End Get
        Set(ByVal Value As Double)
            If RecieverPreTaxInterestRateAssumption_ <> Value Then
                ParentBO_.MarkDirty = True
                RecieverPreTaxInterestRateAssumption_ = Value
                CalculateMPPV()
            End If
        End Set
    End Property

#End Region

#End Region

#Region " Observer Pattern "

    ''' <summary>
    ''' Raised at the end of every CalculateMPPV, after both results are stored, so a handler can
    ''' read both together.
    ''' </summary>
    Public Event OnCalculateResult() 'CalculateMPPV calls this event because of changes
#End Region

#Region " Methods "

    ''' <summary>
    ''' Rounded dollar result for the payor. CalcMPPV returns a Double, and converting it to Int32
    ''' on assignment drops the cents.
    ''' </summary>
    Private PayorMultiPayPresentValue_ As Int32 = 0
    ReadOnly Property PayorMultiPayPresentValue() As Int32
        Get
            Return PayorMultiPayPresentValue_
        End Get
    End Property

    Private RecieverMultiPayPresentValue_ As Int32 = 0
    ReadOnly Property RecieverMultiPayPresentValue() As Int32
        Get
            Return RecieverMultiPayPresentValue_
        End Get
    End Property

    ''' <summary>
    ''' Returns a new table named MPPV with no columns or rows. Nothing from this object is copied
    ''' into it.
    ''' </summary>
    Public Function GetData() As DataTable
        Dim DT As New DataTable("MPPV")
        Return DT
    End Function

    ''' <summary>
    ''' Each assignment goes through its property setter, so up to four recalculations and four
    ''' OnCalculateResult events occur. While the payor rates are updated, the receiver rates are
    ''' still the old ones. The casts require the parent's FED and STATE objects to be CalcTypeFed
    ''' and CalcTypeState.
    ''' </summary>
    Public Sub GetMarginalFedStateTaxRate()
        PayorMarginalFedTaxRate = CType(ParentBO_.Payor.FED, CalcTypeFed).MarginalTaxRatePercentage
        PayorMarginalStateTaxRate = CType(ParentBO_.Payor.STATE, CalcTypeState).MarginalTaxRatePercentage
        RecieverMarginalFedTaxRate = CType(ParentBO_.Receiver.FED, CalcTypeFed).MarginalTaxRatePercentage
        RecieverMarginalStateTaxRate = CType(ParentBO_.Receiver.STATE, CalcTypeState).MarginalTaxRatePercentage
    End Sub

    ''' <project> Title: ACD Procedure Document IV.DEF.10 </project>
    ''' <summary> Calculate Multiple Payment Present Value </summary>
    Public Sub CalculateMPPV()
        ' The payor pass runs before the receiver pass. Both passes use the same payment inputs
        ' and differ only in tax rates and interest assumption.
        PayorMultiPayPresentValue_ _
            = CalcMPPV(PayorMarginalFedTaxRate, _
                       PayorMarginalStateTaxRate, _
                       PayorPreTaxInterestRateAssumption)

        RecieverMultiPayPresentValue_ _
            = CalcMPPV(RecieverMarginalFedTaxRate, _
                       RecieverMarginalStateTaxRate, _
                       RecieverPreTaxInterestRateAssumption)

        RaiseEvent OnCalculateResult()
    End Sub

    Private Function CalcMPPV(ByVal MarginalFedTaxRate As Double, ByVal MarginalStateTaxRate As Double, ByVal PreTaxInterestRateAssumption As Double) As Double

        Dim GTxR As Double = 0
        Dim IncomeIRate As Double = 0
        Dim DiscountF As Double = 0
        Dim AmntPaid As Double = 0
        Dim AfterTaxIncome As Double = 0
        Dim PVofPaymnt As Double = 0
        Dim Total As Double = 0
        Dim PaymntN As Int32
        Dim PayType As Int32

        ' The steps below combine the federal and state rates as f + s − f·s, divide the after-tax
        ' annual interest by 12 to get a monthly percent, and build a one-month discount factor.
        ' Format rounds each intermediate to four places. Example: federal 25, state 5 and
        ' interest 5 give a gross tax of 0.30 − 0.0125 = 0.2875, a monthly rate of 5 × 0.7125 / 12
        ' = 0.2969 percent, and a discount factor of 1 / 1.002969 ≈ 0.9970.
        PayType = PayableType
        ' Zeroing the parameters affects only this call. The stored marginal rate properties keep
        ' their values.
        If PayableType = PayablePayralEnum.Payroll Then
            MarginalFedTaxRate = 0
            MarginalStateTaxRate = 0
        End If

        'Gross Tax Rate
        GTxR = Format((((MarginalFedTaxRate + MarginalStateTaxRate) / 100) - ((MarginalFedTaxRate / 100) * (MarginalStateTaxRate / 100))), "0.0000")

        'Income after tax
        IncomeIRate = Format(PreTaxInterestRateAssumption * (1 - GTxR) / 12, "0.0000")

        'Discount Factor
        DiscountF = Format(1 / (1 + IncomeIRate * 0.01), "0.0000")

        'Amount Paid (Monthly)
        Select Case PaymentType '1=Weekly, amount paid = amount * 4.3, 2=Monthly, amount paid = amount, 3=Annualy, amount paid = amount /12
            ' Converts the amount to a monthly figure rounded to cents. Annually divides by 12,
            ' weekly multiplies by 4.3 weeks per month, and monthly is used as is; for example, a
            ' weekly 100 becomes 430.
            Case PaymentTypeEnum.Annually
                AmntPaid = Format(PaymentAmount / 12, "0.00")
            Case PaymentTypeEnum.Monthly
                AmntPaid = PaymentAmount
            Case PaymentTypeEnum.Weekly
                AmntPaid = Format(PaymentAmount * 4.3, "0.00")
        End Select

        'After tax income
        AfterTaxIncome = Format(AmntPaid * (1 - GTxR), "0.0000")

        'Payment Number (N)
        PaymntN = PaymentDuration
        ' Example: a duration of 2 years becomes 24 payments. With ProbabilityContinuation 33, the
        ' next step rounds 24 × 0.33 = 7.92 to 8.
        If PaymentDurationType = PaymentDurationTypeEnum.Years Then
            PaymntN = PaymntN * 12
        End If

        ' Zero is handled before the scaling so no payments are counted. A negative count also
        ' makes the loop below run zero times.
        If ProbabilityContinuation = 0 Then
            PaymntN = 0
        Else
            PaymntN = Format(PaymntN * (ProbabilityContinuation / 100), "0")
        End If

        'loop to calculate PVofPayment
        For i As Int32 = 1 To PaymntN
            ' Payment i is discounted i months, so the first payment is already discounted one
            ' full period. Continuing the example with 1000 monthly: the after-tax 712.50 is
            ' multiplied by 0.9970, then by 0.9970², and so on, and the sum is rounded to cents.
            PVofPaymnt = AfterTaxIncome * (DiscountF ^ i)

            Total = Total + PVofPaymnt
        Next

        Return Format(Total, "0.00")

    End Function

#End Region

End Class
