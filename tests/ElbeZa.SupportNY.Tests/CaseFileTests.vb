Imports System.IO

''' <summary>File > Save and Open: the protected .cis file and what comes back from it.</summary>
Public Class CaseFileTests

    ''' <summary>
    ''' A new GUID name for each call keeps separate runs from using the same file; Extension is
    ''' added as given, dot included.
    ''' </summary>
    Private Shared Function TempFile(ByVal Extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & Extension)
    End Function

    <Fact>
    Public Sub SaveAndOpen_BringsBackTheCaseOnEveryPage()
        Dim FileName As String = TempFile(".cis")
        Dim Saved As CaseManager = NewCase()
        Worksheet(Saved, 2, 60000, 40000)
        Saved.GeneralInfoBO.IndexNo = "1234/2011"
        Saved.FinancesExpense.HousingExp.Rent.Amount.Amount = 250
        Saved.FinancesExpense.HousingExp.Rent.Notes = "apartment"
        Saved.FinancesExpense.AutoExp.Vehicle1Expense.Make = "Volvo"
        Saved.EndNotes.Update("E.TotalAssets.EN", "see appraisal")
        ' The asset is added straight to its Cash group, and UpdateTotals below is needed before
        ' its balance shows in the total.
        Dim Row As DataRow = Saved.AssetsDebts.Assets.AddNew(AssetGroup.Cash)
        Row("Description") = "Wallet"
        Row("Balance") = 75
        Saved.AssetsDebts.Assets.UpdateTotals()
        Saved.AssetsDebts.DebtsNotes = "none"
        Saved.SaveFile(FileName)
        ' Saving clears the dirty flag.
        Assert.False(Saved.IsDirty)
        ' Clearing the saved manager before the file is checked and opened means only the file can
        ' bring the values back.
        Saved.CreateNew()
        ' The index number must not appear as readable text in the saved file.
        Assert.DoesNotContain("1234/2011", File.ReadAllText(FileName))

        ' A second manager opens the file, so every value asserted below comes from the file.
        Dim Opened As CaseManager = NewCase()
        Opened.LoadFile(FileName)
        Assert.Equal("1234/2011", Opened.GeneralInfoBO.IndexNo)
        Assert.Equal(250, CInt(Opened.FinancesExpense.HousingExp.Rent.Amount.Amount))
        Assert.Equal("apartment", Opened.FinancesExpense.HousingExp.Rent.Notes)
        ' The housing total is rebuilt on load from the one rent of 250.
        Assert.Equal(250L, Opened.FinancesExpense.HousingExp.TotalAmt)
        Assert.Equal("Volvo", Opened.FinancesExpense.AutoExp.Vehicle1Expense.Make)
        Assert.Equal("see appraisal", Opened.EndNotes.GetNote("E.TotalAssets.EN"))
        Assert.Equal(75L, Opened.AssetsDebts.Assets.TotalCurrentValue)
        Assert.Equal("none", Opened.AssetsDebts.DebtsNotes)
        Dim ws As SpousalWS = Opened.SpousalWorksheets.WorksheetsList(0)
        Assert.Equal(2L, ws.NumOfChildren.GetAmount)
        Assert.Equal(60000, CInt(ws.Plaintiff.SpousalIncome.Salaries_Wages_Commissions.Amount))
        Assert.Equal(2, ws.CustodialParentIs)
        ' A case just opened is not dirty.
        Assert.False(Opened.IsDirty)
        ' The case is cleared before the file is deleted.
        Opened.CreateNew()
        File.Delete(FileName)
    End Sub

    ''' <summary>A child of each relationship, added as the Children page adds them, comes back in its own grid and prints.</summary>
    <Fact>
    Public Sub SaveAndOpen_BringsEachChildBackToItsRelationship()
        Dim FileName As String = TempFile(".cis")
        Dim Saved As CaseManager = NewCase()
        ' Each child is added to its own relationship and named in the row AddNew returns.
        Saved.ChildrenBO.AddNew(ChildParty.ThisParty)("FName") = "Kim"
        Saved.ChildrenBO.AddNew(ChildParty.OtherParty)("FName") = "Lee"
        Saved.SaveFile(FileName)
        Saved.CreateNew()

        Dim Opened As CaseManager = NewCase()
        Opened.LoadFile(FileName)
        Assert.Equal("Kim", Opened.ChildrenBO.GetDataView(ChildParty.ThisParty)(0)("FName"))
        Assert.Equal("Lee", Opened.ChildrenBO.GetDataView(ChildParty.OtherParty)(0)("FName"))
        ' The print field for the children's names takes this party's child.
        Assert.Equal("Kim", Opened.PrintBO.GetFieldData("CaseChildren..HChildrenName"))
        Opened.CreateNew()
        File.Delete(FileName)
    End Sub

    <Fact>
    Public Sub SaveAndOpen_KeepsTheLeadingZeroOfAChildsSSN()
        Dim FileName As String = TempFile(".cis")
        Dim Saved As CaseManager = NewCase()
        Dim Child As DataRow = Saved.ChildrenBO.AddNew(ChildParty.ThisParty)
        Child("FName") = "Kim"
        ' The SSN is set as text with a leading zero, which must come back unchanged.
        Child("SSN") = "012-34-5678"
        Saved.SaveFile(FileName)
        Saved.CreateNew()
        Dim Opened As CaseManager = NewCase()
        Opened.LoadFile(FileName)
        Assert.Equal("012-34-5678", Opened.ChildrenBO.GetDataView(ChildParty.ThisParty)(0)("SSN"))
        Opened.CreateNew()
        File.Delete(FileName)
    End Sub

    <Fact>
    Public Sub ChildTurningEighteenLaterThatYear_PrintsAsAMinor()
        Dim Manager As CaseManager = NewCase()
        ' The child turns eighteen later in the same year as the prepared date, so on that date
        ' the child is still seventeen.
        Manager.GeneralInfoBO.PreparedDate = "3/1/2011"
        Manager.ChildrenBO.AddNew(ChildParty.ThisParty)("DOB") = #10/1/1993#
        ' The print field gives the count as the text "1".
        Assert.Equal("1", Manager.PrintBO.GetFieldData("CaseChildren..MinorChildCnt"))
    End Sub

    <Fact>
    Public Sub OpeningAFileThatIsNoCase_FailsAndLeavesABlankCase()
        Dim FileName As String = TempFile(".cis")
        ' Plain text that is no case file.
        File.WriteAllText(FileName, "not a case")
        Dim Manager As CaseManager = NewCase()
        ' A value set before the load, which the failed load must not keep.
        Manager.GeneralInfoBO.IndexNo = "kept?"
        Assert.ThrowsAny(Of Exception)(Sub() Manager.LoadFile(FileName))
        ' After the failure no file name is kept and the index number is blank again, so the
        ' earlier case is not kept either.
        Assert.Equal("", Manager.LoadedFileName)
        Assert.Equal("", Manager.GeneralInfoBO.IndexNo)
        File.Delete(FileName)
    End Sub

    <Fact>
    Public Sub ExpenseEntries_UpdateGroupAndCaseTotals()
        Dim Expense As FinancesExpense = NewCase().FinancesExpense
        Expense.HousingExp.Rent.Amount.Amount = 300
        Expense.HousingExp.Mort.Amount.Amount = 200
        Expense.AutoExp.Vehicle2Expense.GasAndOil.Amount.Amount = 40
        ' The other expense row adds 10, which counts toward the case total but in neither group
        ' shown here.
        Expense.OtherExp.AddNew()("Amount") = 10
        Assert.Equal(500L, Expense.HousingExp.TotalAmt)
        Assert.Equal(40L, Expense.AutoExp.TotalAmt)
        ' 500 housing + 40 auto + 10 other = 550.
        Assert.Equal(550L, Expense.TotalExpensesAmt)
        Expense.HousingExp.Rent.Amount.TBD = True
        ' Marked TBD, the rent's 300 leaves the totals: 550 - 300 = 250.
        Assert.Equal(250L, Expense.TotalExpensesAmt)
    End Sub

    <Fact>
    Public Sub Calculator_PerPeriodPartsGiveTheTotal_TbdShowsUnknown()
        Dim Expense As FinancesExpense = NewCase().FinancesExpense
        Dim Amount As SupportNYCalcAmount = Expense.FoodExp.Groceries.Amount
        Amount.Weekly.Amount = 100
        Amount.Annually.Amount = 1200
        ' Weekly 100 and annually 1200 give a total of 535 together.
        Assert.Equal(535L, Amount.Total)
        Amount.ApplyChanges()
        ' Amount takes the Total only through ApplyChanges.
        Assert.Equal(535, CInt(Amount.Amount))
        Amount.Hourly.Amount = 10
        Amount.NumOfHours = 2
        ' The hourly entry of 10 for 2 hours raises the total by 87, to 622.
        Assert.Equal(622L, Amount.Total)
        Amount.TBD = True
        ' A TBD amount reads as the text "Unknown" through the expense's indexer, and it is left
        ' out of the group total.
        Assert.Equal("Unknown", Expense("FoodExp", "Groceries", "Amount"))
        Assert.Equal(0L, Expense.FoodExp.TotalAmt)
    End Sub
End Class
