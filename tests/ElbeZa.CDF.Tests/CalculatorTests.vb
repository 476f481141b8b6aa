''' <summary>
''' The calculators whose screens (ucAlimonyRecapture, ucDateDuration, ucMultiPaymentPresentValue)
''' no menu reaches: their 001 calculators.
''' </summary>
Public Class CalculatorTests

    <Fact>
    Public Sub AlimonyRecapture_FrontLoadedPaymentsRecaptured_EvenOnesNot()
        ' The test sets up three years of proposed payments and the payor's two tax rates, and
        ' then checks every recapture output.
        Dim Calc As AlimonyRecapture = NewCase().AlimonyRecaptureBO
        Calc.Y1ProposedPaymentAmount = 60000
        Calc.Y2ProposedPaymentAmount = 40000
        Calc.Y3ProposedPaymentAmount = 10000
        ' The rates are whole percentages. 25 and 6 give an effective rate of 29.5%, which is 25 +
        ' 6 × (1 − 0.25).
        Calc.PayorMarginalFedTaxRate = 25
        Calc.PayorMarginalStateTaxRate = 6
        Calc.CalcAlimonyRecapture()
        ' The expected 15000 is 40000 − (10000 + 15000): the second year's payment over the third
        ' year's payment plus 15000.
        Assert.Equal(15000, Calc.Y3RecaptureAmount)
        ' The expected 27500 is 60000 − ((40000 − 15000 + 10000) / 2 + 15000). The amount already
        ' recaptured from the second year is taken out of it before averaging.
        Assert.Equal(27500, Calc.Y2RecaptureAmount)
        Assert.Equal(42500, Calc.TotalRecaptureAmount)
        ' The expected tax is 42500 × 29.5% = 12537.5, rounded to 12538.
        Assert.Equal(12538, Calc.EstimatedTaxPaymentByPayor)
        ' The same instance is reused. Equal payments in all three years must give no recapture at
        ' all, so state left over from the first run must not leak into the second.
        Calc.Y1ProposedPaymentAmount = 20000
        Calc.Y2ProposedPaymentAmount = 20000
        Calc.Y3ProposedPaymentAmount = 20000
        Calc.CalcAlimonyRecapture()
        Assert.Equal(0, Calc.TotalRecaptureAmount)
    End Sub

    <Fact>
    Public Sub DateDuration_YearsMonthsDays_EitherOrder()
        Dim Calc As DateDuration = NewCase().DateDurationBO
        ' From the start date to the end date is ten years, one month and five days.
        Calc.StartDt = #6/15/2000#
        Calc.EndDt = #7/20/2010#
        Calc.CalculateDuration()
        Assert.Equal({10, 1, 5}, {Calc.DurationYears, Calc.DurationMonths, Calc.DurationDays})
        ' With the dates swapped, the result must be the same positive duration, not a negative
        ' one or an error.
        Calc.StartDt = #7/20/2010#
        Calc.EndDt = #6/15/2000#
        Calc.CalculateDuration()
        Assert.Equal({10, 1, 5}, {Calc.DurationYears, Calc.DurationMonths, Calc.DurationDays})
    End Sub

    <Fact>
    Public Sub MultiPaymentPresentValue_DiscountsThePayments()
        Dim Calc As MultiPaymentPresentValue = NewCase().MultiPaymentPresentValueBO
        ' A monthly payment for ten years gives 120 payments of 1000 each, before discounting.
        Calc.PaymentAmount = 1000
        Calc.PaymentType = CDFEnum.PaymentTypeEnum.Monthly
        Calc.PaymentDuration = 10
        Calc.PaymentDurationType = CDFEnum.PaymentDurationTypeEnum.Years
        ' A continuation probability of 100 leaves the discounted value unreduced.
        Calc.ProbabilityContinuation = 100
        Calc.PayorPreTaxInterestRateAssumption = 5
        Calc.RecieverPreTaxInterestRateAssumption = 5
        Calc.CalculateMPPV()
        ' 120 payments of 1,000 are worth less than 120,000 today; more interest, less worth.
        Assert.InRange(Calc.PayorMultiPayPresentValue, 90000, 119999)
        ' Only the receiver's rate is raised, so the payor's figure stays the reference point for
        ' the comparison.
        Calc.RecieverPreTaxInterestRateAssumption = 8
        Calc.CalculateMPPV()
        Assert.True(Calc.RecieverMultiPayPresentValue < Calc.PayorMultiPayPresentValue)
    End Sub
End Class
