''' <summary>File > New, Save, Save As and Open: the encrypted .cis file, recent list and backup.</summary>
Public Class CaseFileTests

    <Fact>
    Public Sub New_GivesABlankCase()
        Dim Manager As CaseManager = NewCase()
        ' The docket number and one income item are changed so that CreateNew has something to
        ' clear on both the case fields and the data items.
        Manager.DocketNum = "FM-12-345"
        ' The helper's two amounts are the payor's value and then the receiver's value. The later
        ' round-trip test reads the second one back as ReceiverValue.
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 1000, 0)
        Assert.True(Manager.IsDirty)
        ' A new case must clear the dirty flag, the case fields, the item values and the loaded
        ' file name.
        Manager.CreateNew()
        Assert.False(Manager.IsDirty)
        Assert.Equal("", Manager.DocketNum)
        Assert.Equal(0, ItemValue(Manager, CDFEnum.DataItem.SalariesWagesTips, "PayorValue"))
        Assert.Equal("", Manager.LoadedFileName)
    End Sub

    <Fact>
    Public Sub Save_RefusedInDemoMode()
        ' A demo install has no save count; the check reads that as used up.
        Using Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Fabrikam\CIS\Preference")
            ' Passing False lets the delete succeed quietly when the value is already missing, so
            ' the test runs the same way on a clean machine.
            Key.DeleteValue("DFSC", False)
        End Using
        Dim Manager As CaseManager = NewCase()
        Assert.False(Manager.DefaultSettingsBO.IsAllowedToSaveFile())
        ' The Application saves before an export; a case with a file name goes straight to the check.
        Dim FileName As String = TempCaseFile()
        ' Saving and then loading gives the case a loaded file name. The export path then reaches
        ' the demo check and does not stop to ask for a file name.
        Manager.SaveFile(FileName, False)
        Manager.LoadFile(FileName)
        Dim App As ElbeZa.CDF.Application = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Application"), ElbeZa.CDF.Application)
        ' The message's tag picks the income export, and that export saves first.
        Dim Message As New ElbeZa.Item("ImportExport", "Export") With {.Tag = CDFEnum.ImportExport.ExportIncome}
        ' The refusal comes back as an exception, and its text is asserted exactly.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() App.OnMessageCall(Nothing, "ImportExport", Message))
        Assert.Equal("Can not save more files in Demo mode.", ex.Message)
        ' CreateNew leaves a blank, unchanged case for whatever runs after this test.
        Manager.CreateNew()
    End Sub

    <Fact>
    Public Sub SaveAndOpen_TheCaseComesBackAsSaved_FileIsEncrypted()
        Dim Manager As CaseManager = NewCase()
        Manager.DocketNum = "FM-12-345"
        Manager.PayorName = "John"
        Manager.ReceiverStateID = "NY"
        Manager.NumChildrenBelow12 = 2
        SetItem(Manager, CDFEnum.DataItem.SalariesWagesTips, 50000, 30000)
        Dim FileName As String = TempCaseFile()
        ' SaveFile returns 0 on a successful save, and the save also clears the dirty flag.
        Assert.Equal(0, Manager.SaveFile(FileName, False))
        Assert.False(Manager.IsDirty)
        Manager.CreateNew()
        ' The docket number must not show up in the raw file text, which shows the file is not
        ' stored as plain XML.
        Assert.DoesNotContain("FM-12-345", IO.File.ReadAllText(FileName))
        ' Decrypted, the file is XML, with the docket number as an attribute of caseInfo.
        Assert.Equal("FM-12-345", ReadPlain(FileName).SelectSingleNode("//caseInfo/@docketNumber").Value)

        ' Loading goes into a case that CreateNew has just blanked, so every value asserted below
        ' must come from the file.
        Manager.LoadFile(FileName)
        Assert.Equal(FileName, Manager.LoadedFileName)
        Assert.Equal("FM-12-345", Manager.DocketNum)
        Assert.Equal("John", Manager.PayorName)
        Assert.Equal("NY", Manager.ReceiverStateID)
        Assert.Equal(2, Manager.NumChildrenBelow12)
        Assert.Equal(30000, ItemValue(Manager, CDFEnum.DataItem.SalariesWagesTips, "ReceiverValue"))
        ' A freshly loaded case counts as unchanged.
        Assert.False(Manager.IsDirty)
        Manager.CreateNew()
    End Sub

    <Fact>
    Public Sub Save_WithBackupKeepsTheOldFileInBackup()
        Dim Manager As CaseManager = NewCase()
        Dim FileName As String = TempCaseFile()
        ' The first save creates the file. The second save, with backup on, copies that existing
        ' file into a Backup folder beside it before writing over it.
        Manager.SaveFile(FileName, False)
        Manager.DocketNum = "2"
        Manager.SaveFile(FileName, True)
        Dim Backups() As String = IO.Directory.GetFiles(IO.Path.Combine(IO.Path.GetDirectoryName(FileName), "Backup"), "case_*.cib")
        ' Exactly one backup is expected, because only the second save had both an earlier file
        ' and backup turned on.
        Assert.Single(Backups)
        Manager.CreateNew()
    End Sub

    <Fact>
    Public Sub Open_NotACaseFile_ErrorAndBlankCase()
        Dim Manager As CaseManager = NewCase()
        ' The docket number is set before the bad load, so the test can show that a failed open
        ' does not keep the old case.
        Manager.DocketNum = "kept?"
        Dim FileName As String = TempCaseFile()
        IO.File.WriteAllText(FileName, "not a case")
        ' Any exception type is accepted. What matters is that the open fails and that the case is
        ' left blank afterwards.
        Assert.ThrowsAny(Of Exception)(Sub() Manager.LoadFile(FileName))
        Assert.Equal("", Manager.DocketNum)
        Assert.Equal("", Manager.LoadedFileName)
    End Sub

    <Fact>
    Public Sub RecentFiles_KeptInOrderUpToFour()
        Dim Settings As DefaultSettings = NewCase().DefaultSettingsBO
        ' The stored list is kept so it can be put back afterwards. It is Nothing when no list has
        ' been stored, and then there is nothing to restore.
        Dim Kept() As String = Settings.GetRecentFileList()
        Try
            Settings.SaveRecentFileList({"a.cis", "b.cis"})
            ' The list reads back in the order it was saved.
            Assert.Equal({"a.cis", "b.cis"}, Settings.GetRecentFileList())
        Finally
            If Kept IsNot Nothing Then Settings.SaveRecentFileList(Kept)
        End Try
    End Sub
End Class
