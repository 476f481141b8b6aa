''' <summary>The child support calculation of a worksheet and the schedules it rests on.</summary>
Public Class WorksheetRuleTests

    ''' <summary>
    ''' At 100 nights the father has Table A, and each parent's guideline amount comes from his or
    ''' her share of the combined schedule amount.
    ''' </summary>
    <Fact>
    Public Sub BasicInfoIncome_RecalculateTheWorksheetLines_AndTheCaption()
        Dim Manager As CaseManager = NewCase()
        Dim ws As Worksheet = Worksheet(Manager, 2, 4000, 2000, 100)
        With ws.WSCommon
            ' The combined figure is the sum of both incomes, 4000 + 2000, and it picks the
            ' schedule row that is read back below.
            Assert.Equal(6000, .CombindAdjGrossIncome)
            ' The schedule row of $6,000 for two children.
            Assert.Equal(CInt(Server.ExecuteQuery("SELECT Child2 FROM BasicSupport WHERE CombinedNetIncome = 6000").Tables(0).Rows(0)(0)), .CombindBasicSupportAmt)
        End With
        ' The husband's share is 4000 / 6000 = 0.6667, checked to two places as 66.67.
        Assert.Equal(66.67, ws.Husband.PerShareOfIncome, 2)
        Assert.True(ws.Husband.GuidLineSupportAmt > 0)
        ' With the wife's guideline amount at 0, only the husband owes the guideline support.
        Assert.Equal(0, ws.Wife.GuidLineSupportAmt)
    End Sub

    <Fact>
    Public Sub ScheduleLookup_RoundsToTheRowOf50_BelowAndAboveTheTable()
        ' The expected amounts are read from the BasicSupport table itself, so the assertions
        ' follow the schedule's contents and hold no amounts of their own.
        Dim Row As DataRow = Server.ExecuteQuery("SELECT * FROM BasicSupport WHERE CombinedNetIncome = 3050").Tables(0).Rows(0)
        Dim Last As DataRow = Server.ExecuteQuery("SELECT * FROM BasicSupport WHERE CombinedNetIncome = 20000").Tables(0).Rows(0)
        ' A combined 3040 is 10 below the row of 3050 and 40 above the row of 3000, so the row of
        ' 3050 is used.
        Assert.Equal(CInt(Row("Child1")), Worksheet(NewCase(), 1, 3040, 0).WSCommon.CombindBasicSupportAmt)
        ' A combined 2000 + 1070 = 3070 lies 20 above the row of 3050, so that same row is used,
        ' this time from below.
        Assert.Equal(CInt(Row("Child3")), Worksheet(NewCase(), 3, 2000, 1070).WSCommon.CombindBasicSupportAmt)
        ' A combined 500 is below the schedule's first row, so no basic support results.
        Assert.Equal(0, Worksheet(NewCase(), 2, 500, 0).WSCommon.CombindBasicSupportAmt)
        ' With zero children no child column applies, so the amount is 0 even on a row that
        ' exists.
        Assert.Equal(0, Worksheet(NewCase(), 0, 3050, 0).WSCommon.CombindBasicSupportAmt)
        ' Above $20,000 the last row; more than six children read the six-child column.
        Assert.Equal(CInt(Last("Child6")), Worksheet(NewCase(), 8, 20000, 5000).WSCommon.CombindBasicSupportAmt)
    End Sub

    <Fact>
    Public Sub ChildCareTaxCredit_QuarterOfTheCostUpToTheCap_OnlyAboveTheMinimumIncome()
        ' Each case holds the number of children, the wife's income, her child care cost and the
        ' expected credit; the husband earns 5000 in all four.
        Dim Cases As Integer()() = {New Integer() {1, 3000, 150, 38}, New Integer() {1, 3000, 500, 50}, _
                                    New Integer() {2, 3000, 900, 100}, New Integer() {1, 1000, 150, 0}}
        ' A quarter of 150 is 37.5, which gives 38; a quarter of 500 is 125, capped at 50 for one
        ' child; a quarter of 900 is 225, capped at 100 for two children; a wife earning 1000 gets
        ' no credit at all.
        For Each c As Integer() In Cases
            ' A new case for each row keeps one row's cost from carrying into the next.
            Dim ws As Worksheet = Worksheet(NewCase(), c(0), 5000, c(1), 100)
            ws.Wife.ChildCare.ChildCareCost.Amount = c(2)
            Assert.Equal(c(3), ws.Wife.ChildCare.TaxCredit)
        Next
    End Sub

    <Fact>
    Public Sub ChildCareCost_LessTheCredit_IsTheNetCost_CreditCanBeTurnedOff()
        Dim Manager As CaseManager = NewCase()
        Dim ws As Worksheet = Worksheet(Manager, 1, 4000, 3000, 100)
        ws.Wife.ChildCare.ChildCareCost.Amount = 300
        ' A quarter of 300 is 75, so the one-child cap of 50 applies.
        Assert.Equal(50, ws.Wife.ChildCare.TaxCredit)
        Assert.Equal(250, ws.Wife.ChildCare.NetChildCareCost)
        ' The husband has no child care cost, so the combined net cost equals the wife's 300 - 50.
        Assert.Equal(250, ws.WSCommon.ComNetChildCareCosts)
        ws.WSCommon.ChildTaxCreditFlag = False
        ' With the credit flag off, the net cost goes back to the whole 300 without another call.
        Assert.Equal(300, ws.Wife.ChildCare.NetChildCareCost)
    End Sub

    <Fact>
    Public Sub ParentingTables_AdjustmentByNights_TableBOnlyFrom143Nights()
        Dim Manager As CaseManager = NewCase()
        Dim ws As Worksheet = Worksheet(Manager, 2, 4000, 2000, 100)
        ' The father has 100 nights: Table A, 16.1% of the basic support.
        Assert.Equal(16.1, ws.WSCommon.PTCAPercent, 1)
        ' The adjustment is 16.1% of the combined basic support, rounded to whole dollars.
        Assert.Equal(CInt(Math.Round(0.161 * ws.WSCommon.CombindBasicSupportAmt)), ws.Husband.ParentingTimeCostAdj)
        ' Table B is refused below 143 nights (Table A is kept); at 180 it gives half the basic support.
        Assert.True(ws.WSCommon.SetTableBFlage())
        Assert.True(ws.WSCommon.PTTableAFlag)
        ' The nights are raised before Table B is turned on, so at the time the flag is set the
        ' father has 180 nights.
        ws.Husband.NumOfOverNights = 180
        ws.WSCommon.PTTableBFlag = True
        Assert.Equal(50.0, ws.WSCommon.PTCAPercent, 1)
    End Sub

    <Fact>
    Public Sub Line11_NamesTheObligorItSets()
        ' Here the husband earns 6000 and the wife 2000.
        Dim ws As Worksheet = Worksheet(NewCase(), 2, 6000, 2000)
        Assert.Equal(PreliminarySupportObligor.Father, ws.WSCommon.PreliminarySupportObligor)
        Assert.Equal("Father", ws.WSCommon.Label11Text)
        ws.Husband.NumOfOverNights = 300
        Assert.Equal(PreliminarySupportObligor.Mother, ws.WSCommon.PreliminarySupportObligor)
        Assert.Equal("Mother", ws.WSCommon.Label11Text)
    End Sub

    <Fact>
    Public Sub ReserveTest_LimitsTheOrderToIncomeAboveTheReserve()
        Dim Manager As CaseManager = NewCase()
        ' With four children and a wife earning 9000, the father's guideline amount is more than
        ' his 1200 can bear above the reserve.
        Dim ws As Worksheet = Worksheet(Manager, 4, 1200, 9000, 0)
        ' The father's guideline amount is more than his income above the $903 reserve.
        Dim Changed As New List(Of String)
        ' The handler is attached before the change, so it records each property the recalculation
        ' reports.
        AddHandler ws.WSCommon.PropertyChanged, Sub(sender, e) Changed.Add(e.PropertyName)
        ' The wife's rent income changes an input, which makes the worksheet recalculate and raise
        ' its change notices.
        ws.Wife.Income.Rents.Amount = 100
        Assert.True(ws.Husband.GuidLineSupportAmt > 1200 - 903)
        ' The order is held to 1200 - 903 = 297, the figure the message below states.
        Assert.Equal(1200 - 903, ws.Husband.SupportToBeOrder)
        Assert.Equal("Self support reserve test applied. Maximum child support allowed is $297", ws.WSCommon.Labell3Text)
        ' The label is reported by the name "Labell3Text", as the property is spelled.
        Assert.Contains("Labell3Text", Changed)
    End Sub

    <Fact>
    Public Sub SelfEmploymentFica_FullRateUpToTheCap_MedicareAbove()
        Dim Manager As CaseManager = NewCase()
        Dim ws As Worksheet = Manager.DefaultWorkSheet
        ws.Husband.Income.BusinessSelfemployment.Amount = 4000
        ' 4000 × 7.65% = 306.
        Assert.Equal(306, ws.Husband.Deduction.FicaDeduction)
        ws.Husband.Income.BusinessSelfemployment.Amount = 20000
        Assert.Equal(842, ws.Husband.Deduction.FicaDeduction)
        ' Gross income is the self-employment income less its FICA: 20000 - 842 = 19158.
        Assert.Equal(20000 - 842, ws.Husband.GrossIncome)
    End Sub

    <Fact>
    Public Sub Overnights_CalculatorGivesTheYear_OtherParentGetsTheRest()
        Dim Manager As CaseManager = NewCase()
        Dim ws As Worksheet = Manager.DefaultWorkSheet
        ' With no nights given to the husband, the wife holds all 365.
        Assert.Equal(365, ws.Wife.NumOfOverNights)
        With ws.Husband.Overnight
            .Weekly6to11hr = 1
            .BiWeeklyFullDays = 2
            ' The calculator's entries reach NumOfOverNights only after ApplyChanges.
            .ApplyChanges()
        End With
        ' Half a night a week and two nights every second week: 26 + 52.
        Assert.Equal(78, ws.Husband.NumOfOverNights)
        ' The wife keeps the remaining 365 - 78 = 287 nights.
        Assert.Equal(365 - 78, ws.Wife.NumOfOverNights)
    End Sub
    <Fact>
    Public Sub Warnings_IncomeOverTheScheduleAndMoreThanSixChildren()
        ' Incomes of 9000 + 9000 = 18000 and two children stay inside the schedule, so no warning
        ' is listed.
        Dim ws As Worksheet = Worksheet(NewCase(), 2, 9000, 9000, 100)
        Assert.Equal(0, ws.WarningBO.WarningDT.Rows.Count)
        ' This raises the combined income to 20500, over the schedule's 20,000.
        ws.Wife.Income.Bonuses_Royalties.Amount = 2500
        ws.BasicInfo.ChildThisGuidelines.Amount = 7
        ws.Husband.NumOfOverNights = 90
        ' One warning is for the income over the schedule and one for the seven children.
        Assert.Equal(2, ws.WarningBO.WarningDT.Rows.Count)
        ' Both descriptions are joined, so the assertion holds whichever row the income warning is
        ' in.
        Assert.Contains("20,000", CStr(ws.WarningBO.WarningDT.Rows(0)("Description")) & CStr(ws.WarningBO.WarningDT.Rows(1)("Description")))
    End Sub
End Class
