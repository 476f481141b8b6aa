Imports System.IO
Imports System.Text.RegularExpressions
Imports ElbeZa.CIS.BO
Imports ElbeZa.Data
Imports Xunit

''' <summary>
''' File > Print: the merge fields of the templates in Forms\ filled from the case, and the
''' preview of the chosen forms.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' A fresh case on its own server with a docket number and 41000 of earned income, the values
    ''' the field tests read back.
    ''' </summary>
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
        ' Amounts come back as whole dollars with thousands separators: 41000 gives $41,000; the
        ' file check then proves CIS.rtf really names the docket field.
        Assert.Equal("$41,000", cm.PrintBO.GetFieldData("PartC1.EarnedIncome.Yours"))
        Assert.Contains("Attorney.DocketNo", File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(CaseManager).Assembly.Location), "Forms", "CIS.rtf")))
    End Sub

    ''' <summary>The text of the preview of the forms ticked in the case's print object.</summary>
    Private Shared Function Preview(ByVal cm As CaseManager) As String
        CISProgram.Provider()
        Dim Merged As New ElbeZa.CIS.Print.ucTextControl(cm, cm.PrintBO)
        Using Shown As New ElbeZa.CIS.Print.frmTextControl(Merged, cm)
            ' The form is shown so the text control holds the merged forms; Text is read inside
            ' the Using block, before the form is disposed, and Single fails unless exactly one
            ' TextControl exists.
            Shown.Show()
            Return Dialogs.AllControls(Merged).OfType(Of TXTextControl.TextControl)().Single().Text
        End Using
    End Function

    <Fact>
    Public Sub CaseNotesTimeLogAndAlertsPrintTheCase()
        Dim cm As CaseManager = NewCase()
        cm.PartA.Notes = "Client calls on Fridays"
        Dim Entry As DataRow = cm.TimerBO.AddNew()
        Entry("Date") = New Date(2026, 3, 2)
        Entry("TimeSpent") = 1.5
        Entry("Description") = "First meeting"
        ' Three forms are ticked at once, so one preview holds the notes, the time log and the
        ' worksheet warnings.
        cm.PrintBO.CaseNotes = True
        cm.PrintBO.TimeLog = True
        cm.PrintBO.WSWarnings = True
        Dim Text As String = Preview(cm)
        Assert.Contains("Client calls on Fridays", Text)
        Assert.Contains("First meeting", Text)
        ' The one entry of 1.5 hours totals as 1.50, printed with two decimals.
        Assert.Contains("Total hours: 1.50", Text)
        ' Line feeds are removed from the preview before it is searched for the first worksheet
        ' warning, numbered 1. and followed by a tab.
        Assert.Contains("1." & vbTab & cm.DefaultWorkSheet.WarningBO.WarningDT.Rows(0)("Description").ToString(), Text.Replace(vbLf, ""))
    End Sub

    <Fact>
    Public Sub TaxAllocationAndCaseInformationStatementPrintTheirFigures()
        Dim cm As CaseManager = NewCase()
        cm.PartC.PartC1.TaxAllocation.MedicareWages.Yours.Amount = 43210
        cm.PrintBO.IncomeTaxAllocation = True
        Assert.Contains("$43,210", Preview(cm))
        ' The tax allocation is unticked so the next preview holds only the CIS pages, where the
        ' one asset of 300000 makes the gross total $300,000.
        cm.PrintBO.IncomeTaxAllocation = False
        Dim Asset As DataRow = cm.PartE.Assets.AddNew(AssetGroup.RealProperty)
        Asset("Description") = "Marital home"
        Asset("CurrentValue") = 300000
        cm.PrintBO.CISPages = True
        Dim Text As String = Preview(cm)
        Assert.Contains("Marital home", Text)
        Assert.Contains("Total gross assets: $300,000", Text)
    End Sub

    <Fact>
    Public Sub BlankFirstChildLeavesNoEmptyRowInTheChildrenTable()
        Dim cm As CaseManager = NewCase()
        ' The first child is left blank and only the second is named; the expected text puts the
        ' named child right after the Resides with heading, so the blank child prints no row.
        cm.PartA.Children.AddNew(ChildParty.ThisParty)
        cm.PartA.Children.AddNew(ChildParty.ThisParty)("FName") = "Anna"
        cm.PrintBO.CISPages = True
        Assert.Contains("Resides with" & vbLf & "Anna" & vbTab, Preview(cm))
    End Sub

    <Fact>
    Public Sub ConfidentialLitigantTicksTheSideOfTheAttorney()
        Dim cm As CaseManager = NewCase()
        cm.GroupAttorney.AttorneyFor = AttForType.Defendant
        ' Acting for the defendant, the two check box fields read False for the plaintiff and True
        ' for the defendant, compared as their ToString text.
        Assert.Equal({"False", "True"}, {"chkPlaintiff", "chkDefendant"}.Select(Function(k) cm.PrintBO.GetFieldData("LitigantProfile.CaseInfo." & k).ToString()))
    End Sub

    ''' <summary>A mediator's CIS and Confidential Litigant Sheet print the party the mediator's entry is for.</summary>
    <Theory>
    <InlineData(AttForType.MedForPlaintiff, "Pine, Paula", "555-0101")>
    <InlineData(AttForType.MedForDefendant, "Dale, Dan", "555-0202")>
    Public Sub MediatorPrintsTheSideItIsFor(ByVal AttorneyFor As AttForType, ByVal Name As String, ByVal Phone As String)
        Dim cm As CaseManager = NewCase()
        ' Both sides get names so the printed one shows which side was chosen; the name prints as
        ' Name2, a comma, then Name1.
        cm.PlaintiffInfoBO.Name1 = "Paula" : cm.PlaintiffInfoBO.Name2 = "Pine" : cm.PlaintiffInfoBO.Phone = "555-0101"
        cm.DefendantInfoBO.Name1 = "Dan" : cm.DefendantInfoBO.Name2 = "Dale" : cm.DefendantInfoBO.Phone = "555-0202"
        cm.GroupAttorney.AttorneyFor = AttorneyFor
        cm.PrintBO.CISPages = True
        Assert.Contains("Your name and address: " & Name, Preview(cm))
        ' CISPages is unticked first so the second preview holds only the Confidential Litigant
        ' Sheet and its telephone line.
        cm.PrintBO.CISPages = False
        cm.PrintBO.ConfLitigantSheet = True
        Assert.Contains("Telephone: " & Phone, Preview(cm))
    End Sub

    <Fact>
    Public Sub DebtTitledJPrintsAndCountsAsJoint()
        Dim cm As CaseManager = NewCase()
        Dim Debt As DataRow = cm.PartE.Liabilities.AddNew(LibilityGroup.OtherShortTermDebts)
        Debt("Description") = "Family car loan"
        ' The J title is found by its Description in the provider's title list, and that row's
        ' TitleID is stored on the debt.
        Debt("TitleID") = CISProgram.Provider().GetTitleList("", "").Select("Description = 'J'")(0)("TitleID")
        Debt("CurrentValue") = 1000
        cm.PartD.PartDC.Personal.CalcJoint = True
        ' With CalcJoint on, the recalculation puts the whole 1000 of the J-titled debt into the
        ' joint debt service total.
        cm.PartD.PartDC.Personal.UpdateDebtServiceTotals()
        Assert.Equal(1000, cm.PartD.PartDC.Personal.DebtService_J)
        cm.PrintBO.CISPages = True
        Assert.Matches("Family car loan\tJoint", Preview(cm))
    End Sub

    <Fact>
    Public Sub DebtAddedWithItsAmountsLeftBlankPrints()
        ' This test works on the running program's own case, so it ends with NewCase to leave an
        ' empty case for the tests after it.
        Dim cm As CaseManager = CISProgram.Provider().CaseManager
        Using Detail As New ElbeZa.CIS.GUI.frmLiabilitiesDetail(cm)
            ' Only the first text box is filled before OK, so every amount of the new mortgage is
            ' left blank.
            Detail.init(LibilityGroup.Mortgages, Guid.Empty)
            Detail.Show()
            Dialogs.AllControls(Detail).OfType(Of TextBox)().First().Text = "Store card"
            Dialogs.AllControls(Detail).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
        End Using
        cm.PrintBO.CISPages = True
        Assert.Contains("Store card", Preview(cm))
        CISProgram.NewCase()
    End Sub

    ''' <summary>
    ''' A new asset starts at Percent, shown by name in its dialog; a Percent row with D 70 of
    ''' 10,000 gives P 30 and the distribution print's totals count $7,000 to the defendant.
    ''' </summary>
    <Fact>
    Public Sub NewAssetStartsAtPercentAndPercentRowsWorkOutP()
        Dim cm As CaseManager = CISProgram.Provider().CaseManager
        Using Detail As New ElbeZa.CIS.GUI.frmAssetDetail(cm)
            Detail.init(AssetGroup.BankAccounts, Guid.Empty)
            Detail.Show()
            ' The option combo is read by its Text, so it must show the option's name rather than
            ' a number.
            Assert.Equal("Percent", Dialogs.AllControls(Detail).OfType(Of ComboBox)().Single(Function(c) c.Name = "cboDistribOption").Text)
        End Using
        Dim Asset As DataRow = cm.PartE.Assets.AddNew(AssetGroup.BankAccounts)
        Asset("Description") = "First Bank"
        ' DistributionOptionID is never set here, so the Percent rule comes from AddNew;
        ' UpdateDisturabtion recalculates only the row whose AssetLiabilityID it is given.
        Asset("DistribAmt_D") = 70
        Asset("CurrentValue") = 10000
        cm.PartE.Assets.UpdateDisturabtion(CType(Asset("AssetLiabilityID"), Guid))
        Assert.Equal(30, CInt(Asset("DistribAmt_P")))
        Assert.Equal("$7,000", cm.PrintBO.GetFieldData("PartE.NetEffDisAmttoDE"))
        CISProgram.NewCase()
    End Sub

    ''' <summary>A debt added in the liability dialog starts at Percent 50 / 50, shown by name: P 50, not 9,000 - 50.</summary>
    <Fact>
    Public Sub DebtAddedInItsDialogStartsAtPercentFiftyFifty()
        Dim cm As CaseManager = CISProgram.Provider().CaseManager
        Using Detail As New ElbeZa.CIS.GUI.frmLiabilitiesDetail(cm)
            Detail.init(LibilityGroup.RevolvingCredit, Guid.Empty)
            Detail.Show()
            ' Field finds the label with the given text and returns the one text box sharing its
            ' parent, so each label and its box sit in one row container.
            Dim Field As Func(Of String, TextBox) = Function(Name) Dialogs.AllControls(Detail).OfType(Of Label)().Single(Function(l) l.Text = Name).Parent.Controls.OfType(Of TextBox)().Single()
            Field("Description").Text = "Visa"
            Field("TotalOwed").Text = "9000"
            Field("SubToDistAmt").Text = "9000"
            ' Controls(1) of the DistributionOption label's parent is taken as the control beside
            ' the label, and its text must be the option's name.
            Assert.Equal("Percent", Dialogs.AllControls(Detail).OfType(Of Label)().Single(Function(l) l.Text = "DistributionOption").Parent.Controls(1).Text)
            Dialogs.AllControls(Detail).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
        End Using
        ' The saved debt is found in the view's underlying table by its description; Single fails
        ' if OK added none or more than one.
        Dim Debt As DataRow = cm.PartE.Liabilities.GetDataView().Table.Select("Description = 'Visa'").Single()
        Assert.Equal(DistributionType.Percent, CType(Debt("DistributionOptionID"), DistributionType))
        Assert.Equal(50, CInt(Debt("DistribAmt_P")))
        CISProgram.NewCase()
    End Sub

    ''' <summary>A case with a figure typed on the screens of each Print Options document.</summary>
    Private Shared Function CaseWithFigures() As CaseManager
        ' Each setting feeds one Print Options document of the theory below; the custodial
        ' salaries of 52000 feed the Sole, Share, summary and tax report checks.
        Dim cm As CaseManager = NewCase()
        cm.PartD.PartDA.Tenant.Rent.MotherAmt.Amount = 1234
        Dim Asset As DataRow = cm.PartE.Assets.AddNew(AssetGroup.RealProperty)
        Asset("Description") = "Shore house"
        Asset("CurrentValue") = 200000
        cm.PriorPendingActionsSummary.PriorPendingActions.AddNew()("docketNumber") = "FD-04-1234"
        cm.EmploymentBenefitsSummary.CorporateBenefits = "Company car"
        cm.CommissionSummary.CommissionAndBonus = "Year-end bonus"
        cm.InsuranceCertification.InsCoverage.LifeIns.AddNew()("CompanyName") = "Acme Life"
        cm.ConfidentialLitigantSheet.LitigantProfile.LitigantInfo.EyeColor = "Hazel"
        cm.DefaultWorkSheet.Custodial.TaxableIncome.FicaIncome.Salaries.Amount = 52000
        cm.DefaultWorkSheet.Custodial.OtherDependent.OtherParentName.FirstName = "Oscar"
        cm.DefaultWorkSheet.NonCustodial.OtherDependent.OtherParentName.FirstName = "Nadia"
        cm.DefaultWorkSheet.Custodial.ChildCareMain.ChildCareCost.Amount = 7800
        cm.DefaultWorkSheet.NonCustodial.ChildCareMain.ChildCareCost.Amount = 6500
        cm.EndNotes.Update("G.FedStTaxReturn.EN", "Returns filed late")
        Return cm
    End Function

    <Theory>
    <InlineData("HE", "$1,234")>
    <InlineData("ALD", "Shore house")>
    <InlineData("PriorFamilyActions", "FD-04-1234")>
    <InlineData("EmploymentBenefitSummary", "Company car")>
    <InlineData("CommisionBonuses", "Year-end bonus")>
    <InlineData("InsuranceCertification", "Acme Life")>
    <InlineData("ConfLitigantSheet", "Hazel")>
    <InlineData("Sole", "52,000")>
    <InlineData("Share", "52,000")>
    <InlineData("ODD_CP", "Oscar")>
    <InlineData("ODD_NCP", "Nadia")>
    <InlineData("Custodial_ChildCare", "$7,800")>
    <InlineData("NonCustodial_ChildCare", "$6,500")>
    <InlineData("WSSummary", "$52,000")>
    <InlineData("Income_TaxReport", "Salaries/Wages/Commissions" & vbTab & "$52,000")>
    <InlineData("CISPages", "1" & vbTab & "Returns filed late")>
    Public Sub EachPrintOptionsDocumentPrintsItsFigures(ByVal PrintOption As String, ByVal Figure As String)
        Dim cm As CaseManager = CaseWithFigures()
        ' CallByName sets the PrintBO property named by PrintOption to True at run time, so each
        ' InlineData name must match a property exactly, spelling included.
        CallByName(cm.PrintBO, PrintOption, CallType.Let, True)
        Assert.Contains(Figure, Preview(cm))
    End Sub

    ''' <summary>A note saved under an end-note button's key prints its number on the button's line and its text on the End Notes page.</summary>
    <Theory>
    <InlineData("CISPages", "PartC1.EarnedIncome.EN", "1. Gross earned income (1)")>
    <InlineData("HE", "DA.T.Rent.EN", "Rent  (1)")>
    Public Sub EndNotesPrintOnTheirLines(ByVal PrintOption As String, ByVal LinkID As String, ByVal Line As String)
        Dim cm As CaseManager = NewCase()
        ' This is the only note in the case, so it is numbered 1 both on its line and on the End
        ' Notes page.
        cm.EndNotes.Update(LinkID, "Checked with the client")
        CallByName(cm.PrintBO, PrintOption, CallType.Let, True)
        Dim Text As String = Preview(cm)
        Assert.Contains(Line, Text)
        Assert.Contains("1" & vbTab & "Checked with the client", Text)
    End Sub

    ''' <summary>Each Employer line prints the note of the employer it prints, of the side the attorney acts for.</summary>
    <Theory>
    <InlineData(AttForType.Plaintiff, "Placo Inc", "Plaintiff's employer")>
    <InlineData(AttForType.Defendant, "Acme Corp", "Defendant's employer")>
    Public Sub EmployerLinesPrintTheNotesOfTheirEmployers(ByVal Side As AttForType, ByVal Employer As String, ByVal Note As String)
        Dim cm As CaseManager = NewCase()
        cm.GroupAttorney.AttorneyFor = Side
        cm.PlaintiffInfoBO.Employer1.Name1 = "Placo Inc"
        cm.DefendantInfoBO.Employer1.Name1 = "Acme Corp"
        ' Acting for the plaintiff, the Employer 1 line prints the plaintiff's employer with the
        ' note kept under PartB.Emp3.EN; acting for the defendant, it prints the defendant's
        ' employer with the note under PartB.Emp1.EN.
        cm.EndNotes.Update("PartB.Emp3.EN", "Plaintiff's employer")
        cm.EndNotes.Update("PartB.Emp1.EN", "Defendant's employer")
        cm.PrintBO.CISPages = True
        Dim Text As String = Preview(cm)
        Assert.Contains("Employer 1: " & Employer & "   (1)", Text)
        Assert.Contains("1" & vbTab & Note, Text)
    End Sub

    ''' <summary>Each policy prints in its own copy of the table, the first one's last line whole.</summary>
    <Fact>
    Public Sub InsuranceCertificationPrintsEachPolicy()
        Dim cm As CaseManager = NewCase()
        Dim First As DataRow = cm.InsuranceCertification.InsCoverage.LifeIns.AddNew()
        First("CompanyName") = "Acme Life"
        First("PolicyTerm") = "20 years"
        cm.InsuranceCertification.InsCoverage.LifeIns.AddNew()("CompanyName") = "Beta Mutual"
        cm.PrintBO.InsuranceCertification = True
        Dim Text As String = Preview(cm)
        Assert.Contains("Acme Life", Text)
        Assert.Contains("Beta Mutual", Text)
        ' The policy term line must end in a line feed right after its value, so the first table's
        ' last line is whole and not run into the next copy.
        Assert.Contains("Policy term" & vbTab & "20 years" & vbLf, Text)
    End Sub

    ''' <summary>Where each text of the PDF of the ticked forms starts, by page: its moves (Td) add up within a text block.</summary>
    Private Shared Function TextStarts(ByVal cm As CaseManager) As List(Of List(Of Integer))
        CISProgram.Provider()
        ' Each call writes the PDF to a new temp file; the form is shown before SaveAsPDF, as in
        ' Preview.
        Dim Pdf As String = Path.Combine(Path.GetTempPath(), "cis-ta-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim Merged As New ElbeZa.CIS.Print.ucTextControl(cm, cm.PrintBO)
        Using Shown As New ElbeZa.CIS.Print.frmTextControl(Merged, cm)
            Shown.Show()
            Merged.SaveAsPDF(Pdf)
        End Using
        Dim Pages As New List(Of List(Of Integer))
        For Each Page As PdfSharp.Pdf.PdfPage In PdfSharp.Pdf.IO.PdfReader.Open(Pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly).Pages
            Dim X As Double, Starts As New List(Of Integer)
            For Each Op As PdfSharp.Pdf.Content.Objects.COperator In PdfSharp.Pdf.Content.ContentReader.ReadContent(Page).OfType(Of PdfSharp.Pdf.Content.Objects.COperator)()
                ' BT starts a text block at position 0; Td moves are relative within a block, so
                ' adding each Td's first operand, its horizontal move, gives the absolute x of the
                ' text that follows.
                If Op.OpCode.Name = "BT" Then X = 0
                If Op.OpCode.Name = "Td" Then X += Val(Op.Operands(0).ToString())
                ' Each Tj shows a string, and its start is kept rounded to whole points by CInt;
                ' TJ and other show operators are not counted.
                If Op.OpCode.Name = "Tj" Then Starts.Add(CInt(X))
            Next
            Pages.Add(Starts)
        Next
        Return Pages
    End Function

    <Fact>
    Public Sub TaxAllocationFiguresPrintUnderTheirHeadings()
        Dim cm As CaseManager = NewCase()
        ' Worked values: 72 + 432 * 5200 / 10300 is about 290.1, 6900 gives about 361.4 and 8600
        ' about 432.7, rounding to 290, 361 and 433; only the distinct starts of the first page
        ' are compared, in order.
        cm.PrintBO.IncomeTaxAllocation = True
        ' The page's text is 432 points wide from 72; the columns Yours, Spouse and Joint begin at the
        ' template's cell edges 5200, 6900 and 8600 of 10300.
        Assert.Equal({72, 290, 361, 433}, TextStarts(cm)(0).Distinct().OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub CaseInformationStatementCellsPrintUnderTheirHeadings()
        Dim cm As CaseManager = NewCase()
        Dim Debt As DataRow = cm.PartE.Liabilities.AddNew(ElbeZa.CIS.Common.LibilityGroup.Mortgages)
        Debt("Description") = "First mortgage"
        Debt("TotalOwed") = 250000
        Dim Child As DataRow = cm.PartA.Children.AddNew(ChildParty.ThisParty)
        Child("FName") = "Anna"
        Child("Address1") = "40 Oak Ave Camden, NJ 08101"
        cm.PrintBO.CISPages = True
        ' Each text starts at the margin (72) or at a cell edge of CIS.rtf's tables ("Monthly payment"
        ' pushed "Total owed", and the address the birth date, off theirs).
        Dim Edges As New List(Of Integer) From {72}
        For Each Edge As Match In Regex.Matches(File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(CaseManager).Assembly.Location), "Forms", "CIS.rtf")), "\\cellx(\d+)")
            ' Each cellx value is scaled by 432 / 10300 onto the text width past the 72-point
            ' margin; for example cellx 5200 gives 72 + 218.1, rounded by CInt to 290.
            Edges.Add(CInt(72 + 432 * CInt(Edge.Groups(1).Value) / 10300))
        Next
        ' A start passes if it lies within one point of some edge; Assert.Empty lists every start,
        ' on any page, that matches none.
        Assert.Empty(TextStarts(cm).SelectMany(Function(p) p).Where(Function(s) Not Edges.Any(Function(e) Math.Abs(e - s) <= 1)))
    End Sub

    <Fact>
    Public Sub PartGAnswersPrintAsChosenOnPartF()
        Dim cm As CaseManager = CISProgram.Provider().CaseManager
        Using Shown As New Form, Page As New ElbeZa.CIS.GUI.Controls.PartF
            Shown.Controls.Add(Page)
            ' The Part F page sits on a bare form and is refreshed before being shown; the radio
            ' buttons are then set while it is shown.
            Page.RefreshControl()
            Shown.Show()
            Dialogs.Find(Of RadioButton)(Page, "optG1_Yes").Checked = True
            Dialogs.Find(Of RadioButton)(Page, "optG3_NA").Checked = True
        End Using
        ' G2 is never touched yet expected as No, so an unanswered question prints No while G1 and
        ' G3 print the chosen Yes and N/A.
        Assert.Equal({"Yes", "No", "N/A"}, {"PartG.FedStTaxReturn", "PartG.W2", "PartG.RecentPayStubs"}.Select(Function(k) cm.PrintBO.GetFieldData(k).ToString()))
        CISProgram.NewCase()
    End Sub

    <Fact>
    Public Sub CheckBoxesKeepTheFontOfTheirLine()
        Dim cm As CaseManager = NewCase()
        cm.PrintBO.CISPages = True
        CISProgram.Provider()
        Dim Merged As New ElbeZa.CIS.Print.ucTextControl(cm, cm.PrintBO)
        Using Shown As New ElbeZa.CIS.Print.frmTextControl(Merged, cm)
            Shown.Show()
            Dim Tx As TXTextControl.TextControl = Dialogs.AllControls(Merged).OfType(Of TXTextControl.TextControl)().Single()
            Dim Line As Integer = Tx.Text.IndexOf("Agreement between")
            Tx.Select(Line, 1)
            Dim LineFont As String = Tx.SelectionFont.Name
            ' The font of the first ChrW(163) found from the start of the Agreement between line
            ' on must match the font of that line's first character.
            Tx.Select(Tx.Text.IndexOf(ChrW(163), Line), 1)
            Assert.Equal(LineFont, Tx.SelectionFont.Name)
        End Using
    End Sub

    ''' <summary>A form's check box ticked and drop-down set to its second entry, then saved with the case: both keep the choice.</summary>
    <Fact>
    Public Sub FormCheckBoxAndDropDownKeepTheirChoiceWhenSaved()
        Dim cm As CaseManager = NewCase()
        ' The cached template holds one form check box and one drop-down with entries One and Two,
        ' both at ffres0, the RTF result for unchecked and for the first entry.
        cm.OtherTemplates.SaveTemplateDataToCache("None", "{\rtf1 A {\field{\*\fldinst FORMCHECKBOX {\*\ffdata\ffres0\ffdefres0{\*\ffname Check1}}}{\fldrslt }} B {\field{\*\fldinst FORMDROPDOWN {\*\ffdata\ffres0{\*\ffname Drop1}{\*\ffl One}{\*\ffl Two}}}{\fldrslt One}}\par}")
        CISProgram.Provider()
        Using Shown As New ElbeZa.CIS.Print.frmTemplateTextControl("Case", OtherTemplateID.None, cm), Answers As New Dialogs("Yes")
            Shown.Show()
            Dim Fields As TXTextControl.TextFieldCollection = Dialogs.AllControls(Shown).OfType(Of TXTextControl.TextControl)().Single().TextFields
            ' Field 1 gets a new character to tick the check box and field 2 gets Two, the
            ' drop-down's second entry.
            Fields.GetItem(1).Text = ChrW(&H2612)
            Fields.GetItem(2).Text = "Two"
            Dialogs.AllControls(Shown).OfType(Of ToolStrip)().SelectMany(Function(Strip) Strip.Items.OfType(Of ToolStripItem)()).First(Function(Item) Item.Name = "tsSaveToCache").PerformClick()
        End Using
        Dim Saved As String = cm.OtherTemplates.GetTemplateData("None")
        ' In RTF, ffres 1 means checked for a check box and the second entry, counted from 0, for
        ' a drop-down; the expected strings have no space after the keyword, unlike the cached
        ' input, so they match only the rewritten text.
        Assert.Contains("FORMCHECKBOX{\*\ffdata\ffres1", Saved)
        Assert.Contains("FORMDROPDOWN{\*\ffdata\ffres1", Saved)
    End Sub

End Class
