Imports System.IO
Imports ElbeZa.CIS.BO
Imports ElbeZa.Data
Imports Xunit

''' <summary>
''' File > Print: the merge fields of the templates in Forms\ filled from the case, and the
''' preview of the chosen forms.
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

    ''' <summary>The text of the preview of the forms ticked in the case's print object.</summary>
    Private Shared Function Preview(ByVal cm As CaseManager) As String
        CISProgram.Provider()
        Dim Merged As New ElbeZa.CIS.Print.ucTextControl(cm, cm.PrintBO)
        Using Shown As New ElbeZa.CIS.Print.frmTextControl(Merged, cm)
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
        cm.PrintBO.CaseNotes = True
        cm.PrintBO.TimeLog = True
        cm.PrintBO.WSWarnings = True
        Dim Text As String = Preview(cm)
        Assert.Contains("Client calls on Fridays", Text)
        Assert.Contains("First meeting", Text)
        Assert.Contains("Total hours: 1.50", Text)
        Assert.Contains("1." & vbTab & cm.DefaultWorkSheet.WarningBO.WarningDT.Rows(0)("Description").ToString(), Text.Replace(vbLf, ""))
    End Sub

    <Fact>
    Public Sub TaxAllocationAndCaseInformationStatementPrintTheirFigures()
        Dim cm As CaseManager = NewCase()
        cm.PartC.PartC1.TaxAllocation.MedicareWages.Yours.Amount = 43210
        cm.PrintBO.IncomeTaxAllocation = True
        Assert.Contains("$43,210", Preview(cm))
        cm.PrintBO.IncomeTaxAllocation = False
        Dim Asset As DataRow = cm.PartE.Assets.AddNew(AssetGroup.RealProperty)
        Asset("Description") = "Marital home"
        Asset("CurrentValue") = 300000
        cm.PrintBO.CISPages = True
        Dim Text As String = Preview(cm)
        Assert.Contains("Marital home", Text)
        Assert.Contains("Total gross assets: $300,000", Text)
    End Sub

    ''' <summary>A case with a figure typed on the screens of each Print Options document.</summary>
    Private Shared Function CaseWithFigures() As CaseManager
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
    Public Sub EachPrintOptionsDocumentPrintsItsFigures(ByVal PrintOption As String, ByVal Figure As String)
        Dim cm As CaseManager = CaseWithFigures()
        CallByName(cm.PrintBO, PrintOption, CallType.Let, True)
        Assert.Contains(Figure, Preview(cm))
    End Sub

    <Fact>
    Public Sub TaxAllocationFiguresPrintUnderTheirHeadings()
        Dim cm As CaseManager = NewCase()
        cm.PrintBO.IncomeTaxAllocation = True
        CISProgram.Provider()
        Dim Pdf As String = Path.Combine(Path.GetTempPath(), "cis-ta-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim Merged As New ElbeZa.CIS.Print.ucTextControl(cm, cm.PrintBO)
        Using Shown As New ElbeZa.CIS.Print.frmTextControl(Merged, cm)
            Shown.Show()
            Merged.SaveAsPDF(Pdf)
        End Using
        ' Where each text of page 1 starts: its moves (Td) add up within a text block.
        Dim X As Double, Starts As New List(Of Integer)
        For Each Op As PdfSharp.Pdf.Content.Objects.COperator In PdfSharp.Pdf.Content.ContentReader.ReadContent(PdfSharp.Pdf.IO.PdfReader.Open(Pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly).Pages(0)).OfType(Of PdfSharp.Pdf.Content.Objects.COperator)()
            If Op.OpCode.Name = "BT" Then X = 0
            If Op.OpCode.Name = "Td" Then X += Val(Op.Operands(0).ToString())
            If Op.OpCode.Name = "Tj" Then Starts.Add(CInt(X))
        Next
        ' The page's text is 432 points wide from 72; the columns Yours, Spouse and Joint begin at the
        ' template's cell edges 5200, 6900 and 8600 of 10300.
        Assert.Equal({72, 290, 361, 433}, Starts.Distinct().OrderBy(Function(s) s))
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
            Tx.Select(Tx.Text.IndexOf(ChrW(163), Line), 1)
            Assert.Equal(LineFont, Tx.SelectionFont.Name)
        End Using
    End Sub

End Class
