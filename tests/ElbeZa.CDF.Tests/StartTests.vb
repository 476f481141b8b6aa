Imports ElbeZa.CDF.Data

''' <summary>The start of CDF and its first screen.</summary>
Public Class StartTests

    <Fact>
    Public Sub Start_NewCaseOfTheNewestYearInNJ_DemoLicence()
        Dim Data As IDataProvider = Provider()
        Assert.Equal(310, Data.GetDbVersion)
        Assert.False(Data.IsAppActive)
        Assert.StartsWith("Divorce Financials (", ElbeZa.Registrar.Instance().Shell.ContainerForm.Text)
        ' Other tests change the one case of the run; a new case is the one of the first screen.
        Dim Manager As CaseManager = NewCase()
        Assert.Equal("2010", Manager.CaseYearID)
        Assert.Equal("NJ", Manager.PayorStateID)
        Assert.Equal("NJ", Manager.ReceiverStateID)
        Assert.Equal({"2009", "2010"}, Data.GetTaxYears.DataTable.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("YearYear"))).OrderBy(Function(y) y).ToArray)
        Dim Explorer As ElbeZa.Plugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Explorer")
        Assert.Equal(3, Explorer.Childs.Count)
    End Sub

End Class
