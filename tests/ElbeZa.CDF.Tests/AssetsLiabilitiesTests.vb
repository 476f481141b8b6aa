''' <summary>Assets and Liabilities: rows, totals, the report, and the exports to CIS behind Export.</summary>
Public Class AssetsLiabilitiesTests

    ''' <summary>
    ''' Returns the row so callers can read the columns the case derives from it. Description and
    ''' value are set after AddNew, so any recalculation runs when those columns change.
    ''' </summary>
    Private Shared Function AddAsset(ByVal Manager As CaseManager, ByVal Description As String, ByVal Value As Double) As DataRow
        Dim Row As DataRow = Manager.Assets.AddNew(CDFEnum.AssetGroup.RealProperty)
        Row(AssetLiabilityBase.colDescription) = Description
        Row(AssetLiabilityBase.colCurrentValue) = Value
        Return Row
    End Function

    <Fact>
    Public Sub AssetsAndLiabilities_RowsAddedDeleted_Totals()
        Dim Manager As CaseManager = NewCase()
        Dim House As DataRow = AddAsset(Manager, "House", 300000)
        AddAsset(Manager, "Lot", 50000)
        ' The subject amount follows the value of a new row.
        Assert.Equal(300000.0, CDbl(House(AssetLiabilityBase.colAmtSubjectToDisburse)))
        ' Liabilities use their own group enum, and this mortgage is subtracted from assets in the
        ' net value.
        Dim Mortgage As DataRow = Manager.Liabilities.AddNew(CDFEnum.LibilityGroup.Mortgages)
        Mortgage(AssetLiabilityBase.colCurrentValue) = 120000
        Assert.Equal(350000, Manager.Assets.TotalCurrentValue)
        ' 300000 + 50000 = 350000 in assets, less the 120000 mortgage, gives 230000.
        Assert.Equal(230000, Manager.NetCurrentValue)
        ' Counted before the delete so it can be compared with the view afterwards.
        Dim Slots As Integer = Manager.Assets.GetDataView(CDFEnum.AssetGroup.RealProperty).Count
        Manager.Assets.Delete(CType(House(AssetLiabilityBase.ColAssetLiabilityID), Guid))
        Assert.Equal(50000, Manager.Assets.TotalCurrentValue)
        ' A deleted row gives its slot back as a blank row.
        Assert.Equal(Slots, Manager.Assets.GetDataView(CDFEnum.AssetGroup.RealProperty).Count)
    End Sub

    <Fact>
    Public Sub EquitableDistribution_PercentSplitsTheSubjectAmount_CappedAt100()
        Dim Manager As CaseManager = NewCase()
        Dim House As DataRow = AddAsset(Manager, "House", 10000)
        House(AssetLiabilityBase.colEquitableDistributionTypeID) = CDFEnum.DistributionType.Percent
        House(AssetLiabilityBase.colEquitableDistributionValue) = 33.333
        Assert.Equal(3333.3, CDbl(House(AssetLiabilityBase.colHusbandEquiDistribAmt)), 2)
        Assert.Equal(6666.7, CDbl(House(AssetLiabilityBase.colWifeEquiDistribAmt)), 2)
        House(AssetLiabilityBase.colEquitableDistributionValue) = 150
        Assert.Equal(100.0, CDbl(House(AssetLiabilityBase.colEquitableDistributionValue)))
    End Sub

    <Fact>
    Public Sub Report_ListsTheAssets()
        Dim Manager As CaseManager = NewCase()
        AddAsset(Manager, "House", 300000)
        Dim Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
        Viewer.LoadAssetsLiabilitiesReport()
        Assert.Contains(ReportTables(Viewer)(1).Rows.Cast(Of DataRow), Function(r) r.ItemArray.Contains("House"))
    End Sub

    <Fact>
    Public Sub Report_DollarDistributionShownAsPercentOfTheSubjectAmount()
        Dim Manager As CaseManager = NewCase()
        Dim House As DataRow = AddAsset(Manager, "House", 10000)
        House(AssetLiabilityBase.colEquitableDistributionTypeID) = CDFEnum.DistributionType.Dollar
        House(AssetLiabilityBase.colEquitableDistributionValue) = 2500
        Dim Viewer As New ElbeZa.CDF.ReportViewer.ReportViewer
        Viewer.LoadAssetsLiabilitiesReport()
        Dim Row As DataRow = ReportTables(Viewer)(1).Rows.Cast(Of DataRow).First(Function(r) r.ItemArray.Contains("House"))
        Assert.Equal({"(25%)", "(75%)"}, {Row("HusbandEquiDistribPct"), Row("WifeEquiDistribPct")})
    End Sub

    <Fact>
    Public Sub ExportToCIS_IncomeAssetsAndLifeStyleNodes()
        Dim Manager As CaseManager = NewCase()
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 52000, 26000)
        AddAsset(Manager, "House", 300000)
        Dim Account As String = LifeStyleAnalyzer.AccountTypeID.BankAccount.ToString
        Manager.IncomeExportToCIS = True
        Manager.ALExportToCIS = True
        Manager.ExpenseExportToCIS = True
        Dim FileName As String = TempCaseFile()
        Manager.SaveFile(FileName, False)
        ' Saving with exports switched on clears the income export flag.
        Assert.False(Manager.IncomeExportToCIS)
        Manager.CreateNew()
        ' ReadPlain decrypts a copy, so the saved case file itself is left as written.
        Dim Doc As Xml.XmlDocument = ReadPlain(FileName)
        ' Weekly amounts; PayorStatusID 2 puts the receiver in the custodial parent's column.
        Dim Wages As Xml.XmlNode = Doc.SelectSingleNode("//ExportIncome//item1")
        Assert.Equal("500", Wages.Attributes("CP").Value)
        Assert.Equal("1000", Wages.Attributes("NCP").Value)
        Dim House As Xml.XmlNode = Doc.SelectSingleNode("//ExportAL/assets/*[@Description='House']")
        ' CurrentValue is written with two decimals, and AssetGroupID as the enum's integer value.
        Assert.Equal("300000.00", House.Attributes(CDFEnum.ALExportCol.CurrentValue.ToString).Value)
        Assert.Equal(CInt(CDFEnum.AssetGroup.RealProperty).ToString, House.Attributes(CDFEnum.ALExportCol.AssetGroupID.ToString).Value)
        Assert.NotNull(Doc.SelectSingleNode("//ExportExpenses"))
    End Sub
End Class
