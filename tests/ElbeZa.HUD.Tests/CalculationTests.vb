Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' The HUD-1 figures the pages show: section totals and cash at settlement, the recording and
''' transfer charges of lines 1201-1205 from the state-charges database, and tax proration.
''' </summary>
Public Class CalculationTests

    <Fact>
    Public Sub SectionTotalsGiveCashFromOrToBorrower()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            With t.Manager.PurchaseBO
                .Group100.Line1Amount = 300000
                .Group100.Line2Amount = 2000
                .Group100.Line4.Amount = 150.25
                Assert.Equal(302150.25, .Group100.Line20Amount)
                .Group200.Line2Amount = 240000
                .Group200.Line4.Amount = 10000
                Assert.Equal(250000.0, .Group200.Line20Amount)
                Assert.Equal(52150.25, .Group300.Line303Amount)
                Assert.Equal("303. Cash From Borrower", .Group300.Line303Text)
                .Group200.Line4.Amount = 70000
                Assert.Equal(7849.75, .Group300.Line303Amount)
                Assert.Equal("303. Cash To Borrower", .Group300.Line303Text)
            End With
        End Using
    End Sub

    ''' <summary>
    ''' The chosen state's rows: a two-tier conveyance tax above its limit, a rate per 100 of the
    ''' sale price, and recording fees per page.
    ''' </summary>
    <Fact>
    Public Sub StateChargesOfTheChosenJurisdiction()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim charges As New StateCharges(t.Manager.PurchaseBO)
            Dim ct As Integer = charges.GetStateID("CT")
            Assert.Equal("Connecticut", charges.GetStateDescription(ct))
            charges.SaleAmt = 1000000
            charges.LoadDataFromDB(ct)
            Assert.Equal(2500.0, charges.BO1202.TotalAmount.Deed)
            Assert.Equal(8500.0, charges.BO1203.TotalAmount.Deed)
            Assert.Equal(0.0, charges.BO1202.TotalAmount.Mortgage)

            Dim ny As Integer = charges.GetStateID("NY")
            charges.SaleAmt = 500000
            charges.LoadDataFromDB(ny)
            Assert.Equal(2000.0, charges.BO1203.TotalAmount.Deed)
            With charges.RecordFeeBO.RecFeeLineDeed
                .FirstNumOfPages = 1
                .SecondNumOfPages = 3
                .CalculateTax()
                Assert.Equal(60.0, .TotalAmount)
            End With
        End Using
    End Sub

    ''' <summary>With Fixed Amount on, a page count typed on the release line keeps the flat release total.</summary>
    <Fact>
    Public Sub FixedReleaseAmountStaysWhenTheReleasePagesChange()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            With New StateCharges(t.Manager.PurchaseBO).RecordFeeBO
                .RecFeeLineRelease.FirstAmtPerPage = 10
                .FixedAmount = 25
                .FixedAmtFlag = True
                .RecFeeLineRelease.FirstNumOfPages = 3
                Assert.Equal(25.0, .RecFeeLineRelease.TotalAmount)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub UnknownJurisdictionHasNoCharges()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim charges As New StateCharges(t.Manager.PurchaseBO)
            charges.SaleAmt = 500000
            charges.LoadDataFromDB(charges.GetStateID("None"))
            Assert.Equal(0.0, charges.BO1202.TotalAmount.Deed)
            Assert.Equal(0.0, charges.BO1203.TotalAmount.Deed)
        End Using
    End Sub

    ''' <summary>A buyer's share with more than two decimals is raised to the next cent, carrying into the dollars.</summary>
    <Fact>
    Public Sub BuyerShareIsRoundedUpToTheNextCent()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim charges As New StateCharges(t.Manager.PurchaseBO)
            Assert.Equal(12.1, charges.GetRoundedAmount(12.095))
            Assert.Equal(13.0, charges.GetRoundedAmount(12.995))
        End Using
    End Sub

    ''' <summary>Three sellers' 1099-S allocations that add up to the gross proceeds pass the check a save makes.</summary>
    <Fact>
    Public Sub SellersAllocationsThatAddUpToTheProceedsCanBeSaved()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            t.Manager.PurchaseBO.ReCreate1099()
            Dim s1099 As BO._1099s = t.Manager.PurchaseBO._1099sBO
            s1099.FilerBO.Name1 = "Title Firm"
            s1099.TransInfo.GrossProceed = 203092.07
            s1099.SellersList(0).GrossAllocation = 161295.06
            s1099.SellersList.Add().GrossAllocation = 19356.71
            s1099.SellersList.Add().GrossAllocation = 22440.3
            s1099.ValidateSavingData()
        End Using
    End Sub

    ''' <summary>A seller's allocation typed while the 1099-S gross proceeds are still 0 leaves a usable percent.</summary>
    <Fact>
    Public Sub AllocationTypedBeforeTheProceedsKeepsANumberPercent()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            t.Manager.PurchaseBO.ReCreate1099()
            Dim seller As Seller = t.Manager.PurchaseBO._1099sBO.SellersList(0)
            seller.GrossAllocation = 50000
            Assert.Equal(100.0, seller.GrossAllocationPct)
        End Using
    End Sub

    ''' <summary>
    ''' A calendar-year tax of 3650 paid by the seller, closing on June 30 with the closing day
    ''' charged to the seller: 181 days at 10 a day are the seller's, the rest is over-paid.
    ''' </summary>
    <Fact>
    Public Sub TaxProrationSplitsTheYearAtClosing()
        Dim tax As TaxProGrp = New TaxProration().CityTax
        tax.PeriodType = Constants.TaxPeriodType.Annual
        tax.ClosingDate = "06/30/2026"
        tax.DueTaxAmount = 3650
        tax.SellerAmt = 3650
        Assert.Equal(365, tax.TaxDays)
        Assert.Equal(10.0, tax.PerDiemAmount)
        Assert.Equal(181, tax.SellerResponsibleDays)
        Assert.Equal(1840.0, tax.BalanceAmount)
        Assert.Equal("Over-Paid", tax.BalanceText)
        tax.Include = False
        Assert.Equal(180, tax.SellerResponsibleDays)
        tax.SellerAmt = 0
        Assert.Equal("Under-Paid", tax.BalanceText)
    End Sub

    ''' <summary>
    ''' Tools, Tax Proration, as a user fills the city tab: an annual tax of 3650 from 1/1
    ''' with closing on 12/15, 1000 paid by the seller. The picked dates reach the proration, the
    ''' dialog shows the seller's days, per diem and under-paid balance, and Apply puts them on the HUD-1.
    ''' </summary>
    <Fact>
    Public Sub TaxProrationDialogShowsThePickedDatesProrationAndAppliesItToTheHud1()
        Dim Bo As Purchase = NewPurchase()
        Dim Shown As New List(Of String)
        Dim City As Action(Of Form) =
            Sub(f)
                Dim Tab As Control = Dialogs.AllControls(f).OfType(Of GUI.TaxProration)().First()
                Dim Find As Func(Of String, Control) = Function(Name) Dialogs.Find(Of Control)(Tab, Name)
                TypedEntryTests.PickDate(CType(Find("dtpStDt_"), DateTimePicker), New Date(2026, 1, 1), Find("dtpCloseDt_"))
                TypedEntryTests.PickDate(CType(Find("dtpCloseDt_"), DateTimePicker), New Date(2026, 12, 15), Find("uceDueTaxAmt"))
                TypedEntryTests.Type(Find("uceDueTaxAmt"), "3650")
                TypedEntryTests.Type(Find("uceSellerAmt"), "1000")
                TypedEntryTests.Type(Find("txtPayTo"), "")
                Shown.AddRange({"uceTaxDays", "uceSellerRespoDays", "uceDiemAmt", "uceUnderOverAmt", "lblUnderOverPaid"}.Select(Function(Name) Find(Name).Text))
                CType(Find("btnApply_"), Button).PerformClick()
                Dialogs.Find(Of Button)(f, "btnClose").PerformClick()
            End Sub
        Using Answers As New Dialogs(City)
            ClickMenu("mnuPage1")
            ClickMenu("Tax Proration")
        End Using
        Assert.Equal({"365", "349", "10.00000", "2,490.00", "Under-Paid"}, Shown)
        Assert.Equal(2490.0, Bo.Group200.Line10.Amount)
        Assert.Equal({"$2,490.00", "Seller Owes 349 days"}, {Dialogs.Find(Of Control)(Page(), "uce210Amt").Text, Dialogs.Find(Of Control)(Page(), "txt219Desc").Text})
    End Sub

    ''' <summary>
    ''' A start date typed (its month, 7) and left at once is kept and counted: from 7/1 to a 12/15
    ''' closing the seller has 168 days, also once the next box is left.
    ''' </summary>
    <Fact>
    Public Sub TaxProrationStartDateTypedAndLeftIsKeptAndCounted()
        NewPurchase()
        Dim Kept As New List(Of String)
        Using Answers As New Dialogs(New Action(Of Form)(Sub(f)
                                                             Dim Tab As Control = Dialogs.AllControls(f).OfType(Of GUI.TaxProration)().First()
                                                             Dim Start As DateTimePicker = Dialogs.Find(Of DateTimePicker)(Tab, "dtpStDt_"), Closing As DateTimePicker = Dialogs.Find(Of DateTimePicker)(Tab, "dtpCloseDt_")
                                                             TypedEntryTests.PickDate(Start, New Date(2026, 1, 1), Closing)
                                                             TypedEntryTests.PickDate(Closing, New Date(2026, 12, 15), Start)
                                                             TypedEntryTests.Send(Start, &H100, Keys.Right)
                                                             TypedEntryTests.Type(Start, "7")
                                                             TypedEntryTests.Type(Closing, "")
                                                             TypedEntryTests.Type(Dialogs.Find(Of Control)(Tab, "uceDueTaxAmt"), "")
                                                             Kept.AddRange({Start.Value.ToShortDateString(), Dialogs.Find(Of Control)(Tab, "uceSellerRespoDays").Text})
                                                             Dialogs.Find(Of Button)(f, "btnClose").PerformClick()
                                                         End Sub))
            ClickMenu("mnuPage1")
            ClickMenu("Tax Proration")
        End Using
        Assert.Equal({"7/1/2026", "168"}, Kept)
    End Sub

    ''' <summary>
    ''' A 5 and a 4 typed into the dates' months as the message loop hands them on (the labels 4. and
    ''' 5. are mnemonics) reach the pickers: a 5/1 closing, then a start on 4/1.
    ''' </summary>
    <Fact>
    Public Sub TaxProrationDatesTakeATyped4And5()
        NewPurchase()
        Dim Kept As New List(Of String)
        Dim Key As Action(Of DateTimePicker, Char) = Sub(Picker, Digit)
                                                         TypedEntryTests.Type(Picker, "")
                                                         TypedEntryTests.Send(Picker, &H100, Keys.Right)
                                                         Dim M As Message = Message.Create(Picker.Handle, &H102, New IntPtr(AscW(Digit)), IntPtr.Zero)
                                                         If Picker.PreProcessControlMessage(M) <> PreProcessControlState.MessageProcessed Then TypedEntryTests.Type(Picker, Digit)
                                                     End Sub
        Using Answers As New Dialogs(New Action(Of Form)(Sub(f)
                                                             Dim Tab As Control = Dialogs.AllControls(f).OfType(Of GUI.TaxProration)().First()
                                                             Dim Start As DateTimePicker = Dialogs.Find(Of DateTimePicker)(Tab, "dtpStDt_"), Closing As DateTimePicker = Dialogs.Find(Of DateTimePicker)(Tab, "dtpCloseDt_")
                                                             TypedEntryTests.PickDate(Start, New Date(2026, 1, 1), Closing)
                                                             TypedEntryTests.PickDate(Closing, New Date(2026, 12, 1), Start)
                                                             Key(Closing, "5"c)
                                                             Key(Start, "4"c)
                                                             TypedEntryTests.Type(Dialogs.Find(Of Control)(Tab, "uceDueTaxAmt"), "")
                                                             Kept.AddRange({Start.Value.ToShortDateString(), Closing.Value.ToShortDateString()})
                                                             Dialogs.Find(Of Button)(f, "btnClose").PerformClick()
                                                         End Sub))
            ClickMenu("mnuPage1")
            ClickMenu("Tax Proration")
        End Using
        Assert.Equal({"4/1/2026", "5/1/2026"}, Kept)
    End Sub

    ''' <summary>
    ''' A line 1202 fee priced "for the first" amount with no limit entered prices the sale once,
    ''' by tier 1, and counts a started unit even when the sale has cents.
    ''' </summary>
    <Fact>
    Public Sub OtherFeeForTheFirstAmountWithoutALimitPricesTheSaleOnceByTier1()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim charges As New StateCharges(t.Manager.PurchaseBO)
            With charges.BO1202
                .Tier1AmtLimitTypeID = OtherFeeBase.AmtLimitEnum.ForFirst
                .Tier1UnitSize.Deed = 500
                .Tier1UnitRate.Deed = 2
                .Tier2UnitSize.Deed = 500
                .Tier2UnitRate.Deed = 3
            End With
            charges.SaleAmt = 100000
            Assert.Equal(400.0, charges.BO1202.TotalAmount.Deed)
            charges.SaleAmt = 2000000.05
            Assert.Equal(8002.0, charges.BO1202.TotalAmount.Deed)
        End Using
    End Sub

End Class
