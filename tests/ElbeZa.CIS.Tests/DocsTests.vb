Imports System.IO
Imports ElbeZa.CIS.BO
Imports ElbeZa.Data
Imports Xunit

''' <summary>
''' Explorer > Docs (a document kept with the case, the designer's field list) and the assets
''' exported for the CDF product.
''' </summary>
Public Class DocsTests

    ''' <summary>
    ''' Opens CIS.cid from the folder the CaseManager assembly was loaded from, so the database is
    ''' found beside the built binaries; every call starts a new server.
    ''' </summary>
    Private Shared Function NewServer() As IDataServer
        Dim server As IDataServer = New SqlCeServer
        server.startServer(Path.GetDirectoryName(GetType(CaseManager).Assembly.Location), "CIS.cid", "YOUR_DB_PASSWORD", False)
        Return server
    End Function

    ''' <summary>
    ''' The N format writes the Guid as 32 hex digits with no hyphens, so each call names a new file
    ''' in the temp folder.
    ''' </summary>
    Private Shared Function TempCaseFile() As String
        Return Path.Combine(Path.GetTempPath(), "cis-docs-" & Guid.NewGuid().ToString("N") & ".cis")
    End Function

    <Fact>
    Public Sub SavedDocumentStaysWithTheCaseUntilRemoved()
        Dim cm As New CaseManager(NewServer())
        cm.CreateNew()
        Dim file As String = TempCaseFile()
        Dim showPath As String = "System Templates\NJ Forms\Letter to Client"
        cm.Documents.SaveDocumentDataToCache("Letter to Client", "{\rtf1 Dear Client}", showPath, "Letter to Client.rtf")
        cm.Documents.SaveDocumentDataToCache("Notice of Filing", "{\rtf1 Notice}", "System Templates\Sample Forms\Notice of Filing", "Notice of Filing.rtf")
        cm.SaveFile(file)
        ' CreateNew between the save and the load empties the documents to a count of 0, so what
        ' LoadFile gives back can only come from the saved file.
        cm.CreateNew()
        Assert.Equal(0, cm.Documents.Count)

        cm.LoadFile(file)
        Assert.Equal(2, cm.Documents.Count)
        Assert.Equal("{\rtf1 Dear Client}", cm.Documents.GetDocumentData("Letter to Client", showPath))
        ' The document is removed by its DocKey, looked up by name and show path; the second save
        ' and reload show the removal reaches the file and only the other document is left.
        cm.Documents.DeleteDocumentData(cm.Documents.GetDocument("Letter to Client", showPath).DocKey)
        cm.SaveFile(file)
        cm.CreateNew()
        cm.LoadFile(file)
        Assert.False(cm.Documents.IsDocumentExist("Letter to Client", showPath))
        Assert.Equal(1, cm.Documents.Count)
    End Sub

    <Fact>
    Public Sub DesignerFieldsHaveATypeAndMerge()
        Dim provider As New ElbeZa.CIS.Data.DataProvider
        provider.DbServer = NewServer()
        Dim cm As New CaseManager(provider.DbServer)
        cm.CreateNew()
        cm.GroupAttorney.DocketNo = "FM-09-1"
        Dim fields As New Dictionary(Of String, Integer)
        ' Every FldName goes into one dictionary across all groups, so a name used in two groups
        ' makes Add throw and fails the test.
        For Each grp As DataRow In provider.GetDocFieldGroupList().Rows
            For Each fld As DataRow In provider.GetDocFieldList(CType(grp("FldGroupID"), Guid)).Rows
                fields.Add(fld("FldName").ToString(), CInt(fld("FldTypeID")))
            Next
        Next
        Assert.True(fields.Count > 1)
        Assert.Equal(1, fields("Attorney.DocketNo"))
        Assert.Equal("FM-09-1", cm.PrintBO.GetFieldData("Attorney.DocketNo"))
    End Sub

    <Theory>
    <InlineData(PlaintiffIs.Husband, 70)>
    <InlineData(PlaintiffIs.Wife, 30)>
    Public Sub ExportedAssetsGiveTheHusbandsShare(ByVal plaintiff As PlaintiffIs, ByVal husbandShare As Integer)
        Dim cm As New CaseManager(NewServer())
        cm.CreateNew()
        Dim file As String = TempCaseFile()
        cm.GroupAttorney.PlaintiffIs = plaintiff
        Dim asset As DataRow = cm.PartE.Assets.AddNew(AssetGroup.RealProperty)
        asset("Description") = "Marital home"
        ' The row splits 70 to P and 30 to D; the husband's share is P's 70 when he is plaintiff
        ' and D's 30 when the wife is, and DistribAmt_P is never set, so the expected amount of 70
        ' must be worked out by the export.
        asset("DistributionOptionID") = DistributionType.Percent
        asset("DistribPer_P") = 70
        asset("DistribPer_D") = 30
        asset("DistribAmt_D") = 30
        cm.ExportALToDFS.Invoked = True
        cm.SaveFile(file)
        cm.CreateNew()

        ' The saved file goes through secureRead before XmlDocument.Load parses it; the checks
        ' rely on it reading as XML after that call.
        Dim security As New ElbeZa.FileSecurity.Security
        security.secureRead(file, "<file-security-key>")
        Dim xml As New System.Xml.XmlDocument
        xml.Load(file)
        ' CType gives Nothing when no asset has this Description, and the GetAttribute call then
        ' throws.
        Dim item As System.Xml.XmlElement = CType(xml.SelectSingleNode("//ExportAL/assets/*[@Description='Marital home']"), System.Xml.XmlElement)
        Assert.Equal(husbandShare.ToString(), item.GetAttribute("DistribPer_H"))
        Assert.Equal(husbandShare.ToString(), item.GetAttribute("DistribAmt_H"))
    End Sub

End Class
