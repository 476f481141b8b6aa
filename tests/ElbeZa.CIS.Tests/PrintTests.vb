Imports System.IO
Imports ElbeZa.CIS.BO
Imports ElbeZa.Data
Imports Xunit

''' <summary>
''' File > Print: the merge fields of the templates in Forms\ filled from the case.
''' </summary>
Public Class PrintTests

    Private Shared Function NewCase() As CaseManager
        Dim server As IDataServer = New SqlCeServer
        server.startServer(Path.GetDirectoryName(GetType(CaseManager).Assembly.Location), "CIS.cid", "YOUR_DB_PASSWORD", False)
        Dim cm As New CaseManager(server)
        cm.CreateNew()
        cm.GroupAttorney.DocketNo = "FM-07-555"
        cm.PartC.PartC1.EarnedIncome.Yours.Amount = 41000
        Return cm
    End Function

    <Fact>
    Public Sub TemplateFieldsResolveFromTheCase()
        Dim cm As CaseManager = NewCase()
        Assert.Equal("FM-07-555", cm.PrintBO.GetFieldData("Attorney.DocketNo"))
        Assert.Equal("$41,000", cm.PrintBO.GetFieldData("PartC1.EarnedIncome.Yours"))
        Assert.Contains("Attorney.DocketNo", File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(CaseManager).Assembly.Location), "Forms", "CIS.rtf")))
    End Sub

End Class
