''' <summary>Worksheets: the CSSA lines of the Child Support tab, FICA and temporary maintenance.</summary>
Public Class WorksheetTests

    <Fact>
    Public Sub ChildSupportTab_ShowsCssaLinesFromIncomeAndFica()
        Dim ws As SpousalWS = Worksheet(NewCase(), 2, 60000, 40000)
        ws.CalcFICAFlag = True
        Dim cs As ChildSupport = ws.ChildSupportBO
        ' With FICA on, 5.65% of 60000 is 3390, leaving net 56610; the other side nets 37740, so
        ' the combined figure is 94350; 25% of that is 23587.5, rounded to 23588, and the 60%
        ' share is 14152.5, rounded to 14153.
        Assert.Equal(3390, ws.Plaintiff.SpousalDeduction.FicaTax.Amount)
        Assert.Equal(56610, ws.Plaintiff.NetIncome)
        Assert.Equal(94350, ws.NetConbinedIncome)
        Assert.Equal(25, cs.CSPercentageUsed)
        Assert.Equal(23588, cs.CombinedCSAmount)
        Assert.Equal(14153, cs.NCP_CS_UptoCombIncomeLimit)
        Assert.Equal(14153, cs.FinalBasicCSAmt)
        Assert.Equal("Line E", cs.NonCustodialLine)
    End Sub

    <Fact>
    Public Sub CombinedIncomeOverCap_AddsLineKOnlyWhenCalculated()
        ' Combined income of 200000 is 70000 over the cap: 17% of 130000 is 22100 and the 75%
        ' share is 16575; the excess adds 17% of 70000 times 75%, which is 8925, for a total of
        ' 25500.
        Dim ws As SpousalWS = Worksheet(NewCase(), 1, 150000, 50000)
        Dim cs As ChildSupport = ws.ChildSupportBO
        Assert.Equal(70000, cs.ExcessIncomeOverCombCSIncomeLimit)
        Assert.Equal(22100, cs.CombinedCSAmount)
        Assert.Equal(16575, cs.NCP_CS_UptoCombIncomeLimit)
        Assert.Equal(8925, cs.NCP_CS_OverCombIncomeLimit)
        Assert.Equal(25500, cs.FinalBasicCSAmt)
        ' With the flag cleared, the typed excess amount is used: 16575 plus 1000 gives 17575.
        cs.CalcNCP_CS_OverCombIncomeLimitFlag = False
        cs.NCP_CS_OverCombIncomeLimit = 1000
        Assert.Equal(17575, cs.FinalBasicCSAmt)
    End Sub

    <Fact>
    Public Sub LowIncome_AppliesReserveAndMinimumOrders()
        ' Line T 12450 lies between the poverty line and the reserve: Z = 298, raised to 600.
        Dim above As ChildSupport = Worksheet(NewCase(), 1, 15000, 0).ChildSupportBO
        ' Line S is 17% of 15000, which is 2550, so T is 12450; Z is income less the 14702
        ' self-support reserve: 15000 minus 14702 gives 298.
        Assert.True(above.IsLowIncomeAbovePowertyLine)
        Assert.Equal(298L, above.LZBCSAmt.GetAmount)
        Assert.Equal(600, above.FinalBasicCSAmt)
        ' Line T 9960 is below the poverty line: W is negative, raised to 300.
        Dim below As ChildSupport = Worksheet(NewCase(), 1, 12000, 0).ChildSupportBO
        Assert.True(below.IsLowIncomeBelowPowertyLine)
        ' W is 12000 less the 14702 reserve.
        Assert.Equal(-2702L, below.LWBCSAmt.GetAmount)
        Assert.Equal(300, below.FinalBasicCSAmt)
        ' Income well above the reserve keeps Line S.
        Assert.Equal(8500, Worksheet(NewCase(), 1, 50000, 0).ChildSupportBO.FinalBasicCSAmt)
    End Sub

    <Fact>
    Public Sub NewCase_WithNoChildren_GivesNoSupportAndDoesNotFail()
        Dim cs As ChildSupport = Worksheet(NewCase(), 0, 50000, 20000).ChildSupportBO
        Assert.Equal(0, cs.CSPercentageUsed)
        Assert.Equal(0, cs.CombinedCSAmount)
    End Sub

    <Theory>
    <InlineData(0, 0)>
    <InlineData(1, 17)>
    <InlineData(2, 25)>
    <InlineData(3, 29)>
    <InlineData(4, 31)>
    <InlineData(5, 35)>
    <InlineData(7, 35)>
    Public Sub CssaPercentage_ByNumberOfChildren(ByVal Children As Integer, ByVal Pct As Integer)
        ' The rate stops rising at five: seven children also gives 35.
        Assert.Equal(Pct, Common.GetCombinedChildSupportMultiplierPct(Children))
    End Sub

    <Theory>
    <InlineData(0, 0)>
    <InlineData(40000, 2260)>
    <InlineData(106800, 6034)>
    <InlineData(200000, 7386)>
    Public Sub Fica_SocialSecurityUpToWageBasePlusMedicare(ByVal Income As Integer, ByVal Fica As Integer)
        ' The values fit 4.2% up to a 106800 wage base plus 1.45% on all income: for 200000 that
        ' is 4485.6 plus 2900, or 7385.6, rounded to 7386.
        Assert.Equal(Fica, Common.CalculateFICA(Income))
    End Sub

    <Fact>
    Public Sub TemporaryMaintenance_LowerOfTheTwoFormulas()
        ' The award is the lower of 30% of payor income less 20% of payee income (26000) and 40%
        ' of combined income less payee income (28000).
        Dim ss As SpousalSupport = Worksheet(NewCase(), 0, 100000, 20000).SpousalSupportBO
        Assert.Equal(100000, ss.PayorIncome)
        Assert.Equal(26000, ss.CalculatedGuidelineAmount)
        Assert.Equal(26000, ss.TemporaryMaintenanceSupportAward)
    End Sub

    <Fact>
    Public Sub TemporaryMaintenance_LowIncomeKeepsTheReserve()
        Dim ss As SpousalSupport = Worksheet(NewCase(), 0, 20000, 0).SpousalSupportBO
        Assert.Equal(6000, ss.CalculatedGuidelineAmount)
        ' Paying 6000 would leave the payor 14000, under the 14702 reserve, so the award becomes
        ' 20000 minus 14702, which is 5298.
        Assert.Equal(14702, ss.SelfSupportReserveAmount)
        Assert.Equal(5298, ss.TemporaryMaintenanceSupportAward)
    End Sub

    <Fact>
    Public Sub CopyAndDeleteWorksheet_DefaultStays()
        Dim Manager As CaseManager = NewCase()
        Dim List As SpousalWSsList = Manager.SpousalWorksheets.WorksheetsList
        ' A new case holds one default worksheet; Add appends a copy, and removing index 0 throws
        ' while removing the copy works.
        Dim Copy As SpousalWS = List.Add()
        Assert.Equal(2, List.Count)
        Assert.Throws(Of Exception)(Sub() List.Remove(List(0)))
        List.Remove(Copy)
        Assert.Equal(1, List.Count)
    End Sub
End Class
