Imports System.IO
Imports ElbeZa.CIS.BO
Imports ElbeZa.Data
Imports Xunit

''' <summary>
''' The CIS case through its business objects as the program drives them: new case, save and
''' open of the secured case file, end notes, the worksheet calculation on the reference
''' database the build makes (bin/CIS.cid), and the demo limits.
''' </summary>
Public Class CaseTests

    ''' <summary>
    ''' Opens the reference database CIS.cid from the folder the CaseManager assembly was loaded
    ''' from. startServer returns 0 on success, so any other code fails the test at once. CreateNew
    ''' then gives a blank case on that server.
    ''' </summary>
    Private Shared Function NewCase() As CaseManager
        Dim server As IDataServer = New SqlCeServer
        Assert.Equal(0, server.startServer(Path.GetDirectoryName(GetType(CaseManager).Assembly.Location), "CIS.cid", "YOUR_DB_PASSWORD", False))
        Dim cm As New CaseManager(server)
        cm.CreateNew()
        Return cm
    End Function

    Private Shared Function TempCaseFile() As String
        ' A GUID in "N" form (32 hex digits, no hyphens) makes each name unique, so tests never
        ' share a case file.
        Return Path.Combine(Path.GetTempPath(), "cis-test-" & Guid.NewGuid().ToString("N") & ".cis")
    End Function

    ''' <summary>
    ''' Round trip of a top-level field, a Part C amount and an end note, with the dirty flag
    ''' checked around the save.
    ''' </summary>
    <Fact>
    Public Sub SavedCaseReopensWithItsValuesAndEndNotes()
        Dim cm As CaseManager = NewCase()
        Dim file As String = TempCaseFile()
        cm.GroupAttorney.DocketNo = "FM-07-123"
        cm.PartC.PartC1.EarnedIncome.Yours.Amount = 52000
        cm.EndNotes.Update("PartB.Emp1.EN", "Employer changed in May")
        Assert.True(cm.IsDirty)
        ' SaveFile returns 0 on success and clears IsDirty.
        Assert.Equal(0, cm.SaveFile(file))
        Assert.False(cm.IsDirty)
        cm.CreateNew()
        ' The docket number must not appear in the raw file text, so a saved case is not readable
        ' as plain text. The CreateNew just before shows that the later values come from the file,
        ' not from memory.
        Assert.False(System.IO.File.ReadAllText(file).Contains("FM-07-123"))

        cm.LoadFile(file)
        Assert.Equal("FM-07-123", cm.GroupAttorney.DocketNo)
        Assert.Equal(52000L, CLng(cm.PartC.PartC1.EarnedIncome.Yours.Amount))
        Assert.Equal("Employer changed in May", cm.EndNotes.GetNote("PartB.Emp1.EN"))
        ' The first end note gets index "(1)"; a field without a note gets an empty index.
        Assert.Equal("(1)", cm.EndNotes.GetIndexValue("PartB.Emp1.EN"))
        Assert.Equal("", cm.EndNotes.GetIndexValue("PartB.Emp2.EN"))
    End Sub

    <Fact>
    Public Sub PagesKeepTheirValuesThroughSaveAndOpen()
        Dim cm As CaseManager = NewCase()
        Dim file As String = TempCaseFile()
        Dim ws As Worksheet = cm.ChildSupportWorksheets.WorksheetsList(0)
        ws.Custodial.TaxableIncome.FicaIncome.Salaries.Amount = 700
        ws.NonCustodial.TaxableIncome.FicaIncome.Salaries.Amount = 1100
        ' With the preparer on the non-custodial side, ImportIncomeFromWS takes the non-custodial
        ' salary as Yours: 1100, not the custodial 700.
        cm.GroupAttorney.Preparer_C_Is = Preparer_C_Is.NonCustodial
        cm.PartC.PartC2.ImportIncomeFromWS()
        Assert.Equal(1100L, CLng(cm.PartC.PartC2.Income.Yours.Amount))
        Dim asset As DataRow = cm.PartE.Assets.AddNew(AssetGroup.RealProperty)
        asset("Description") = "Marital home"
        asset("CurrentValue") = 300000
        cm.CommissionSummary.CommissionAndBonus = "Yearly bonus"
        cm.SaveFile(file)
        cm.CreateNew()
        ' 0 here proves CreateNew dropped the asset, so the 300000 after loading comes from the
        ' file.
        Assert.Equal(0L, cm.PartE.TotalAssetsValue)

        cm.LoadFile(file)
        Assert.Equal(1100L, CLng(cm.PartC.PartC2.Income.Yours.Amount))
        Assert.Equal(300000L, cm.PartE.TotalAssetsValue)
        Assert.Equal("Yearly bonus", cm.CommissionSummary.CommissionAndBonus)
    End Sub

    <Fact>
    Public Sub LitigantBirthDateKeepsThroughSaveAndOpen()
        Dim cm As CaseManager = NewCase()
        Dim file As String = TempCaseFile()
        Dim litigant As LitigantInfo = cm.ConfidentialLitigantSheet.LitigantProfile.LitigantInfo
        ' Stored and compared as short date text in the current culture, so the check holds
        ' whatever that format is.
        litigant.BirthDate = New Date(1980, 3, 4).ToShortDateString
        cm.SaveFile(file)
        cm.CreateNew()

        cm.LoadFile(file)
        litigant = cm.ConfidentialLitigantSheet.LitigantProfile.LitigantInfo
        Assert.Equal(New Date(1980, 3, 4).ToShortDateString, litigant.BirthDate)
    End Sub

    ''' <summary>
    ''' Each listed number is an older file version the loader must still accept; the saved file's
    ''' docVersion is rewritten to it.
    ''' </summary>
    <Theory>
    <InlineData(2700)>
    Public Sub OlderFileVersionsOpen(ByVal version As Integer)
        Dim cm As CaseManager = NewCase()
        Dim file As String = TempCaseFile()
        cm.GroupAttorney.DocketNo = "FM-" & version
        cm.SaveFile(file)
        cm.CreateNew()
        Dim security As New ElbeZa.FileSecurity.Security
        ' secureRead leaves the file as plain XML so its text can be edited. secureWrite secures
        ' it again before it is loaded.
        security.secureRead(file, "<file-security-key>")
        ' Relies on the current save writing docVersion="2800". If it writes anything else,
        ' Replace finds nothing and a current-version file is loaded.
        System.IO.File.WriteAllText(file, System.IO.File.ReadAllText(file).Replace("docVersion=""2800""", "docVersion=""" & version & """"))
        security.secureWrite(file, "<file-security-key>")

        cm.LoadFile(file)
        Assert.Equal("FM-" & version, cm.GroupAttorney.DocketNo)
    End Sub

    <Theory>
    <InlineData(2200)>
    <InlineData(2300)>
    <InlineData(2400)>
    Public Sub OlderLayoutWithAttorneyInfoOpens(ByVal version As Integer)
        Dim cm As CaseManager = NewCase()
        Dim file As String = TempCaseFile()
        ' A hand-built file in the older layout, where the attorney and both parties are
        ' attributes and children of one attorneyInfo element. The loader must map them onto
        ' GroupAttorney and the party and attorney business objects.
        System.IO.File.WriteAllText(file, "<valdalor><cis docVersion=""" & version & """><attorneyInfo attfor=""1"" plaintiff_is=""1"" docketNo=""FM-" & version & """ attorneys=""Ann Lee"" address1=""1 Main St"" city=""Newark"" state=""NJ"" zip=""07102"" county=""1"">" &
            "<plaintiff FirstName=""Mary"" MiddleName=""J"" LastName=""Roe"" /><defendent FirstName=""John"" MiddleName=""K"" LastName=""Roe"" /></attorneyInfo></cis></valdalor>")
        Dim security As New ElbeZa.FileSecurity.Security
        security.secureWrite(file, "<file-security-key>")

        cm.LoadFile(file)
        Assert.Equal("FM-" & version, cm.GroupAttorney.DocketNo)
        ' Each party's Name1 receives its FirstName attribute, and the attorney's Name1 receives
        ' the attorneys attribute.
        Assert.Equal("Mary", cm.PlaintiffInfoBO.Name1)
        Assert.Equal("John", cm.DefendantInfoBO.Name1)
        Assert.Equal("Ann Lee", cm.AttorneyInfoBO.Name1)
    End Sub

    <Theory>
    <InlineData(2200)>
    <InlineData(2300)>
    <InlineData(2400)>
    Public Sub OlderLayoutWithoutPartADatesOpens(ByVal version As Integer)
        Dim cm As CaseManager = NewCase()
        Dim file As String = TempCaseFile()
        ' Same older layout plus a part_a element carrying only notes. Loading must cope with the
        ' other Part A values being absent.
        System.IO.File.WriteAllText(file, "<valdalor><cis docVersion=""" & version & """><attorneyInfo attfor=""1"" plaintiff_is=""1"" docketNo=""FM-" & version & """ attorneys=""Ann Lee"" address1=""1 Main St"" city=""Newark"" state=""NJ"" zip=""07102"" county=""1"">" &
            "<plaintiff FirstName=""Mary"" MiddleName=""J"" LastName=""Roe"" /><defendent FirstName=""John"" MiddleName=""K"" LastName=""Roe"" /></attorneyInfo><part_a notes=""Call on Fridays"" /></cis></valdalor>")
        Dim security As New ElbeZa.FileSecurity.Security
        security.secureWrite(file, "<file-security-key>")

        cm.LoadFile(file)
        Assert.Equal("Call on Fridays", cm.PartA.Notes)
    End Sub

    <Fact>
    Public Sub DebtSavedTwiceFromItsDialogStaysOneDebt()
        Dim cm As CaseManager = NewCase()
        ' The same LiabilityDetail instance is saved twice, once before and once after an edit.
        Dim debt As New LiabilityDetail With {.GroupID = LibilityGroup.Mortgages, .Description = "Home loan", .TotalOwed = 1000}
        cm.PartE.Liabilities.SaveToCache(debt)
        debt.TotalOwed = 1500
        cm.PartE.Liabilities.SaveToCache(debt)
        ' One row proves the second SaveToCache updated the cached row instead of adding a copy.
        Assert.Equal(1, cm.PartE.Liabilities.GetDataView().Count)
    End Sub

    <Fact>
    Public Sub WorksheetCopiedOverAnotherTakesItsOvernights()
        Dim cm As CaseManager = NewCase()
        Dim source As Worksheet = cm.ChildSupportWorksheets.WorksheetsList(0)
        Dim target As Worksheet = cm.AddNewWorkSheet()
        ' The target's own monthly count is set first so the check can tell copied values from
        ' kept ones.
        target.Custodial.Overnight.MonthlyOvernights = 10
        source.Custodial.Overnight.WeeklyOvernights = 5
        target.CopyCurrentWorkSheetData(source)
        ' 260 is the source's 5 weekly overnights × 52, with nothing left of the target's 10
        ' monthly overnights, so the copy replaced them.
        Assert.Equal(260, target.Custodial.Overnight.Total)
    End Sub

    <Fact>
    Public Sub IncomeExportedByCDFIsMergedOnOpen()
        Dim cm As CaseManager = NewCase()
        Dim file As String = TempCaseFile()
        cm.SaveFile(file)
        cm.CreateNew()
        Dim security As New ElbeZa.FileSecurity.Security
        security.secureRead(file, "<file-security-key>")
        Dim xml As New System.Xml.XmlDocument
        xml.Load(file)
        ' Builds the ExportIncome block that LoadFile merges into the first worksheet. CP goes to
        ' the custodial salary and NCP to the non-custodial salary.
        Dim export As System.Xml.XmlElement = xml.CreateElement("ExportIncome")
        export.SetAttribute("docVersion", "3000")
        export.SetAttribute("ExportedBy", "2")
        export.InnerXml = "<TaxItems><item1 id=""1"" CP=""600"" NCP=""900"" /></TaxItems>"
        xml.DocumentElement.AppendChild(export)
        xml.Save(file)
        security.secureWrite(file, "<file-security-key>")

        cm.LoadFile(file)
        Dim ws As Worksheet = cm.ChildSupportWorksheets.WorksheetsList(0)
        Assert.Equal(600L, CLng(ws.Custodial.TaxableIncome.FicaIncome.Salaries.Amount))
        Assert.Equal(900L, CLng(ws.NonCustodial.TaxableIncome.FicaIncome.Salaries.Amount))
    End Sub

    <Fact>
    Public Sub NonCaseFileIsRefusedAndLeavesABlankCase()
        Dim cm As CaseManager = NewCase()
        Dim file As String = TempCaseFile()
        System.IO.File.WriteAllText(file, "just some text")
        ' Plain text is not a secured case file, so LoadFile throws. LoadedFileName staying empty
        ' shows the refused file was not taken as the current one.
        Assert.ThrowsAny(Of Exception)(Sub() cm.LoadFile(file))
        Assert.Equal("", cm.LoadedFileName)
    End Sub

    ''' <summary>A defendant amount typed on an asset row of the distribution grid counts in the effectuated totals at once.</summary>
    <Fact>
    Public Sub DefendantAmountTypedOnAnAssetRowReachesTheTotals()
        Dim cm As CaseManager = NewCase()
        Dim asset As DataRow = cm.PartE.Assets.AddNew(AssetGroup.BankAccounts)
        asset("CurrentValue") = 10000
        ' Prepares the distribution values for this row, found by its AssetLiabilityID, before the
        ' defendant amount is typed, as in the grid.
        cm.PartE.Assets.UpdateDisturabtion(CType(asset("AssetLiabilityID"), Guid))
        asset("DistribAmt_D") = 70
        ' 70 on a 10000 asset gives 7000, so the typed figure counts as a percentage of
        ' CurrentValue. It reaches the total with no further update call.
        Assert.Equal(7000L, cm.PartE.NetEffectuationgDistributionAmttoDefendant)
    End Sub

    <Fact>
    Public Sub SoleWorksheetGivesASupportAmount()
        Dim cm As CaseManager = NewCase()
        Dim ws As Worksheet = cm.ChildSupportWorksheets.WorksheetsList(0)
        ' Two children with weekly salaries of 500 and 1000. The non-custodial net income must be
        ' positive yet below the 1000 gross.
        ws.CustNonCustGrp.NumOfChildren.Amount = 2
        ws.Custodial.TaxableIncome.FicaIncome.Salaries.Amount = 500
        ws.NonCustodial.TaxableIncome.FicaIncome.Salaries.Amount = 1000
        Assert.True(ws.NonCustodial.NetIncome > 0 AndAlso ws.NonCustodial.NetIncome < 1000)
        Assert.True(ws.Sole.ChildSupportOrder > 0)
        ' More income of the paying parent, more support.
        Dim before As Integer = ws.Sole.ChildSupportOrder
        ws.NonCustodial.TaxableIncome.FicaIncome.Salaries.Amount = 1500
        ' Raising the paying parent's salary from 1000 to 1500 must raise the sole-custody order.
        Assert.True(ws.Sole.ChildSupportOrder > before)
    End Sub

    <Fact>
    Public Sub AmountCalculatorConvertsPeriodsToTheWeeklyAmount()
        Dim cm As CaseManager = NewCase()
        Dim calc As CISCalcAmount = cm.ChildSupportWorksheets.WorksheetsList(0).Custodial.TaxableIncome.FicaIncome.Salaries
        ' 52000 a year is 1000 a week (52000 / 52).
        calc.Annually.Amount = 52000
        Assert.Equal(1000L, calc.Total)
        calc.Hourly.Amount = 10
        ' The periods add up: 10 an hour raises the weekly total by 400 to 1400, which is 40 hours
        ' at 10.
        Assert.Equal(1400L, calc.Total)
        ' ApplyChanges is the step that moves Total into Amount.
        calc.ApplyChanges()
        Assert.Equal(1400L, CLng(calc.Amount))
        ' An unknown (TBD) amount keeps its value and does not take the calculation.
        calc.TBD = True
        calc.Annually.Amount = 0
        ' With TBD set, ApplyChanges ignores the total that the zeroed annual figure lowered, so
        ' Amount is still 1400 after TBD is cleared.
        calc.ApplyChanges()
        calc.TBD = False
        Assert.Equal(1400L, CLng(calc.Amount))
    End Sub

    <Fact>
    Public Sub TaxAllocationCountsQualifiedDividendsOnce()
        Dim cm As CaseManager = NewCase()
        Dim tax As TaxAllocation = cm.PartC.PartC1.TaxAllocation
        tax.OrdinaryDiv.Yours.Amount = 1000
        tax.QualifiedDiv.Yours.Amount = 400
        ' 1000, not 1400: the qualified dividends count as part of the ordinary dividends and are
        ' not added on top.
        Assert.Equal(1000, tax.TotalIncome_Y)
    End Sub

    <Fact>
    Public Sub PartyAndAddressRules()
        ' A husband plaintiff makes the husband the Plaintiff, and a wife plaintiff makes him the
        ' Defendant. The reverse call maps a wife plaintiff's Plaintiff back to Wife.
        Assert.Equal(ALPartyType.Plaintiff, Common.ConverHWPartyTypeToPD(PlaintiffIs.Husband, ALOldPartyType.Husband))
        Assert.Equal(ALPartyType.Defendant, Common.ConverHWPartyTypeToPD(PlaintiffIs.Wife, ALOldPartyType.Husband))
        Assert.Equal(ALOldPartyType.Wife, Common.ConverPDPartyTypeToHW(PlaintiffIs.Wife, ALPartyType.Plaintiff))
        ' A nine-digit zip is written as 5+4 digits with a hyphen. The empty second address line
        ' adds no extra separator.
        Assert.Equal("1 Main St, Trenton, NJ 08601-1234", Common.GetFullAddress("1 Main St", "", "Trenton", "NJ", "086011234", AddressCombinedType.Horizontal))
        ' Vertical, with no street and no state, still joins city and zip with a comma.
        Assert.Equal("Trenton, 08601", Common.GetFullAddress("", "", "Trenton", "", "08601", AddressCombinedType.Vertical))
        Assert.Equal("", Common.ZeroAmountToBlank(0))
        ' Zero becomes blank; other amounts get a dollar sign and a thousands separator, without
        ' cents.
        Assert.Equal("$1,234", Common.ZeroAmountToBlank(1234))
        ' Last name, comma, first name, then middle name.
        Assert.Equal("Doe, John Q", Common.GetLastFirstAndMidName("Doe", "John", "Q"))
    End Sub

    ''' <summary>The CIS-Lite form shipped in Forms\, as a client returns it with a few fields filled in.</summary>
    Private Shared Function LiteForm(ByVal Version As String, Optional ByVal AssetValue As String = "250000") As String
        ' The form template shipped next to the assembly in Forms.
        Dim Rtf As String = System.IO.File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(CaseManager).Assembly.Location), "Forms", "CISlite-Form.rtf"))
        ' Pairs of form field name and value: the form version, a first name, and one
        ' real-property description and value.
        For Each Pair As String() In New String()() {New String() {"CISliteverno", Version}, New String() {"A_YP_FName", "John"},
                                                      New String() {"EA_A_RP1_Desc", "Marital home"}, New String() {"EA_A_RP1_Value", AssetValue}}
            ' For each name, matches the RTF form-field header up to \fldrslt{ and replaces the
            ' text before the next closing brace. ${1} puts the matched header back, so only the
            ' displayed field value changes.
            Rtf = System.Text.RegularExpressions.Regex.Replace(Rtf, "(\\ffname " & Pair(0) & "\}\}\}\}\{\\fldrslt\{)[^}]*", "${1}" & Pair(1))
        Next
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "cislite-" & Guid.NewGuid().ToString("N") & ".rtf")
        System.IO.File.WriteAllText(FileName, Rtf)
        Return FileName
    End Function

    <Fact>
    Public Sub CISLiteFormFillsTheCase()
        Dim cm As CaseManager = NewCase()
        ' With the attorney for the plaintiff, the form's A_YP_FName value lands on the plaintiff.
        cm.GroupAttorney.AttorneyFor = AttForType.Plaintiff
        cm.LoadCISLite(LiteForm("4"))
        Assert.Equal("John", cm.PlaintiffInfoBO.Name1)
        Assert.Equal(250000L, cm.PartE.TotalAssetsValue)
        ' Form version 4 is accepted; version 9 is refused with an exception.
        Assert.ThrowsAny(Of Exception)(Sub() cm.LoadCISLite(LiteForm("9")))
    End Sub

    <Fact>
    Public Sub CISLiteAmountWithCentsKeepsItsDollars()
        Dim cm As CaseManager = NewCase()
        ' "250,000.50" must load as 250000 whole dollars, with the grouping comma accepted.
        cm.LoadCISLite(LiteForm("4", "250,000.50"))
        Assert.Equal(250000L, cm.PartE.TotalAssetsValue)
    End Sub

    <Fact>
    Public Sub DefaultSettingsAreKeptInTheRegistry()
        ' Saves through the registry, and a second DefaultSettings reads the values back. The mail
        ' port and flag make the DefaultEmail round trip: the port as text, Authenticate as "1".
        Dim settings As New DefaultSettings
        settings.AttName = "Jane Preparer"
        settings.DefaultCounty = County.CapeMay
        settings.EmailSettings.Port = 2525
        settings.EmailSettings.Authenticate = True
        settings.Save()
        Dim again As New DefaultSettings
        Assert.Equal("Jane Preparer", again.AttName)
        Assert.Equal(CInt(County.CapeMay), again.DefaultCounty)
        Assert.Equal(2525, again.EmailSettings.Port)
        Assert.True(again.EmailSettings.Authenticate)
    End Sub

    <Fact>
    Public Sub EmailPasswordIsReadBackAfterSave()
        Dim settings As New DefaultSettings
        ' Save stores the password encrypted, and a fresh DefaultSettings decrypts it back to the
        ' same text.
        settings.EmailSettings.Password = "mail-secret"
        settings.Save()
        Assert.Equal("mail-secret", New DefaultSettings().EmailSettings.Password)
    End Sub

    <Fact>
    Public Sub DemoInstallRefusesSavesWithoutACounter()
        Dim cm As CaseManager = NewCase()
        Dim key As Microsoft.Win32.RegistryKey = Common.GetRegKey("Software\ValdaLor\CIS\Preference", True)
        ' Removes the FSC value under the preference key; the False argument keeps DeleteValue
        ' from throwing when it is already absent.
        key.DeleteValue("FSC", False)
        key.Close()
        ' Without that value, saving is refused. The licence check then reports the demo text, an
        ' invalid key and an invalid practice.
        Assert.False(cm.DefaultSettingsBO.IsAllowedToSaveFile())
        Dim text As String = "", err As String = ""
        Dim licence As New CISKey.clsMain
        Assert.False(licence.IsKeyValid(text, err))
        Assert.Equal("Demo Version.", text)
        Assert.False(licence.IsPracticeValid(CISKey.clsMain.CISModules.CIS, "", "", False))
    End Sub

End Class
