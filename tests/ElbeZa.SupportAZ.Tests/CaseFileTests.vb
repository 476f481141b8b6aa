Imports System.IO

''' <summary>File > Save and Open: the encrypted .cis file and the files it refuses.</summary>
Public Class CaseFileTests

    ''' <summary>
    ''' Every test file goes in one shared folder under the system temp path; CreateDirectory does
    ''' nothing if the folder already exists, and a rerun overwrites the same file names.
    ''' </summary>
    Private Shared Function TempFile(ByVal Name As String) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "aztests")
        Directory.CreateDirectory(Folder)
        Return Path.Combine(Folder, Name)
    End Function

    <Fact>
    Public Sub SaveAndOpen_BringsBackTheCase_FileIsEncrypted()
        Dim FileName As String = TempFile("roundtrip.cis")
        Dim Manager As CaseManager = NewCase()
        ' Two children, father's wages 4000 and mother's 2000 a month, and 100 overnights for the
        ' father, so the support checked later is computed from real inputs.
        Dim ws As Worksheet = Worksheet(Manager, 2, 4000, 2000, 100)
        Manager.GeneralInfoBO.CaseNo = "FC2011-001"
        Manager.WifeInfoBO.Name1 = "Mary"
        Manager.HusbandInfoBO.Name1 = "John"
        Manager.AttorneyInfoBO.Notes = "firm notes"
        Manager.MiscTexts.Field3 = "misc three"
        Manager.FinancesIncome.OtherIncome.Tips.Amount = 120
        Manager.SupportOrderBO.Notes = "ordered"
        ws.Wife.ChildCare.ChildCareCost.Amount = 300
        Manager.EndNotes.Update("GenInfo.Notes", "an end note")
        Manager.SaveFile(FileName)
        Assert.False(Manager.IsDirty)
        ' Read before the case is closed; after reopening, it is compared with the recomputed
        ' value, which matches only if the worksheet inputs came back.
        Dim Support As Integer = ws.Husband.SupportToBeOrder
        ' The saved file stays locked while its case is open.
        Assert.ThrowsAny(Of Exception)(Sub() NewCase().LoadFile(FileName))
        ' Closing the case releases the lock, and the reload below would fail without it, as the
        ' line above does.
        Manager.CreateNew()

        Dim Again As CaseManager = NewCase()
        ' The case number must not appear in the raw file text, so the saved content is not stored
        ' as readable text.
        Assert.DoesNotContain("FC2011-001", File.ReadAllText(FileName))
        Again.LoadFile(FileName)
        Assert.Equal(FileName, Again.LoadedFileName)
        Assert.Equal("FC2011-001", Again.GeneralInfoBO.CaseNo)
        Assert.Equal("Mary", Again.WifeInfoBO.Name1)
        Assert.Equal("John", Again.HusbandInfoBO.Name1)
        Assert.Equal("firm notes", Again.AttorneyInfoBO.Notes)
        Assert.Equal("misc three", Again.MiscTexts.Field3)
        Assert.Equal(120, CInt(Again.FinancesIncome.OtherIncome.Tips.GetAmount))
        ' Tips are the only income entered, so the total must also be 120; this checks that
        ' derived totals are rebuilt on load, not only the raw fields.
        Assert.Equal(120, Again.FinancesIncome.TotalMonthlyIncome)
        Assert.Equal("ordered", Again.SupportOrderBO.Notes)
        Assert.Equal("an end note", Again.EndNotes.GetNote("GenInfo.Notes"))
        With Again.DefaultWorkSheet
            Assert.Equal(100, .Husband.NumOfOverNights)
            Assert.Equal(300, CInt(.Wife.ChildCare.ChildCareCost.GetAmount))
            Assert.Equal(Support, .Husband.SupportToBeOrder)
        End With
        Again.CreateNew()
    End Sub

    <Fact>
    Public Sub OpeningAnotherXmlFile_IsRefused_AndLeavesABlankCase()
        Dim FileName As String = TempFile("other.cis")
        ' Well-formed XML with a foreign root, so the refusal comes from checking what the file
        ' is, not from a parse error.
        File.WriteAllText(FileName, "<?xml version=""1.0""?><valdalor><other /></valdalor>")
        Dim Manager As CaseManager = NewCase()
        Manager.GeneralInfoBO.CaseNo = "kept?"
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() Manager.LoadFile(FileName))
        Assert.Equal("This is not a EzSupport-AZ file.", ex.Message)
        ' The failed load resets the case, so the value set before it is gone and no file name is
        ' kept.
        Assert.Equal("", Manager.GeneralInfoBO.CaseNo)
        Assert.Equal("", Manager.LoadedFileName)
    End Sub

    <Fact>
    Public Sub SaveAndOpen_ChildSSNWithLeadingZero_KeepsTheZero()
        Dim FileName As String = TempFile("ssn.cis")
        Dim Manager As CaseManager = NewCase()
        Dim Child As DataRow = Manager.ChildrenBO.AddNew(ChildParty.Husand)
        ' The leading zero would be lost if the value were read back as a number.
        Child("FName") = "Ann" : Child("SSN") = "012-34-5678"
        Manager.SaveFile(FileName)
        Manager.CreateNew()
        Dim Again As CaseManager = NewCase()
        Again.LoadFile(FileName)
        Assert.Equal("012-34-5678", Again.ChildrenBO.GetDataView(ChildParty.Husand).Cast(Of DataRowView).Single(Function(r) CStr(r("FName")) = "Ann")("SSN"))
        Again.CreateNew()
    End Sub

    <Fact>
    Public Sub CourtOrderedSupportMember_RelationshipEditedAlone_MarksTheCaseChanged()
        Dim Manager As CaseManager = NewCase()
        Assert.False(Manager.IsDirty)
        ' Only one column of the first member row changes, and that edit alone must mark the case
        ' dirty.
        Manager.Court_Odered_Support_MemberBO.DataTable.Rows(0)("Relationship to you") = "Son"
        Assert.True(Manager.IsDirty)
    End Sub
End Class
