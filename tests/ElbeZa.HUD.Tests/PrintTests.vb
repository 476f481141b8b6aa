Imports System.IO
Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' File > Print Preview and the reports: the templates in Forms\ filled from the case, with the
''' addendum for lines that do not fit the form.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every Fact, so this call runs before each test.
    ''' </summary>
    Public Sub New()
        CopyForms()
    End Sub

    ''' <summary>
    ''' Puts the control on a form that stays out of the taskbar, shows it and pumps pending
    ''' messages, so the control's handle and any load-time filling exist before the caller reads
    ''' its text. The caller disposes the form with Using, and WinForms disposes the control with
    ''' it.
    ''' </summary>
    Private Shared Function Shown(ByVal ctrl As Control) As Form
        Dim f As New Form With {.ShowInTaskbar = False}
        f.Controls.Add(ctrl)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub PreviewFillsTheFormAndPutsExtraLinesOnTheAddendum()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            With t.Manager.PurchaseBO
                .Group100.Line1Amount = 300000
                .Seller.Name1 = "Sam Seller"
                ' Three extra section-800 lines at 25 each; they go to the cache first and only
                ' reach the case on Update.
                For Each d As String In New String() {"Courier fee", "Wire fee", "Tax service"}
                    .Group800.More.SaveToCache(New MoreLine With {.Description = d, .BorrowerAmt = 25})
                Next
                .Group800.More.Update()
                ' The three lines add 3 × 25 = 75 to the borrower total of section 1400, which is
                ' its only charge here.
                Assert.Equal(75.0, .Group1400.BorrowerAmt)
            End With
            Dim pv As New Print.ucPreview(t.Manager.PurchaseBO, PrintBase.PaperType.Letter, Constants.DataType.Actual)
            Using f As Form = Shown(pv)
                Dim text As String = pv.TxControl.Text
                ' A tab separates each form line's caption from its amount in the filled text.
                Assert.Contains("101. Contract sales price" & vbTab & "300,000.00", text)
                Assert.Contains("Sam Seller", text)
                Assert.Contains("Addendum to HUD-1", text)
                Assert.Contains("Courier fee", text)
                Assert.Contains("Wire fee", text)
                ' Only the third extra line is checked with its number: 814 shows that numbering
                ' of extra lines goes on from the form's own lines.
                Assert.Contains("814.Tax service", text)
                ' The addendum's total row has two tabs before its amount, and it repeats the 75
                ' of the three lines.
                Assert.Contains("Total" & vbTab & vbTab & "75.00", text)
                Assert.Contains("1400. Total settlement charges" & vbTab & "75.00", text)
                ' The name More800Items must not remain anywhere in the filled text.
                Assert.DoesNotContain("More800Items", text)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Builds the report control for one print type, shows it and returns the text of its single
    ''' TextControl. Single throws if there is none or more than one. The text is read before the
    ''' Using disposes the form.
    ''' </summary>
    Private Shared Function Report(ByVal bo As Purchase, ByVal type As PrintBase.PrintType) As String
        Dim uc As New Print.ucTextControl(bo, type)
        Using f As Form = Shown(uc)
            Return uc.Controls.OfType(Of TXTextControl.TextControl)().Single().Text
        End Using
    End Function

    ''' <summary>The buyer's and seller's summary sheets and the lender worksheet of one case.</summary>
    <Fact>
    Public Sub SummarySheetsAndLenderWorksheetShowTheCaseFigures()
        ' The buyer side is 300,000 price + 400 appraisal = 300,400, and the loan is 240,000.
        ' Funds needed are 300,400 − 240,000 = 60,400. The seller gets 300,000 − 8,250 commission
        ' = 291,750. The lender funds 240,000 − 400 = 239,600 because the appraisal is marked Net.
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            With t.Manager.PurchaseBO
                .Group100.Line1Amount = 300000
                .Group200.Line2Amount = 240000
                .Group800.Line4.BorrowerAmt = 400
                .Group800.Line4.Net = True
                .Group700.Line4.Description = "Listing commission"
                .Group700.Line4.SellerAmt = 8250
            End With
            Dim buyer As String = Report(t.Manager.PurchaseBO, PrintBase.PrintType.SummaryBuyer)
            Assert.Contains("Purchase Price" & vbTab & "300,000.00", buyer)
            Assert.Contains("Appraisal fee" & vbTab & "400.00", buyer)
            Assert.Contains("Totals" & vbTab & "300,400.00" & vbTab & "240,000.00", buyer)
            Assert.Contains("Funds needed at closing" & vbTab & "60,400.00", buyer)
            Dim seller As String = Report(t.Manager.PurchaseBO, PrintBase.PrintType.SummarySeller)
            Assert.Contains("Listing commission to" & vbTab & "8,250.00", seller)
            Assert.Contains("Funds disbursed at closing" & vbTab & "291,750.00", seller)
            ' The appraisal is a borrower charge, so it must not show on the seller's sheet.
            Assert.DoesNotContain("Appraisal fee", seller)
            Dim lender As String = Report(t.Manager.PurchaseBO, PrintBase.PrintType.LenderWorksheet)
            Assert.Contains("Loan amount" & vbTab & "240,000.00", lender)
            Assert.Contains("Appraisal Fee to" & vbTab & "400.00", lender)
            Assert.Contains("Amount to be funded" & vbTab & "239,600.00", lender)
        End Using
    End Sub

    ''' <summary>A closing fee (1102) not included in line 1101 is not taken off the title services row of the buyer's summary.</summary>
    <Fact>
    Public Sub BuyerSummaryKeepsTitleServicesWhenTheClosingFeeIsNotIncluded()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            With t.Manager.PurchaseBO.Group1100
                .Line2.Include = False
                .Line2.BorrowerAmt = 250
                .Line4.BorrowerAmt = 500
                Assert.Equal(500.0, .Line1.BorrowerAmt)
            End With
            Dim buyer As String = Report(t.Manager.PurchaseBO, PrintBase.PrintType.SummaryBuyer)
            ' The title services row keeps 500 rather than 500 − 250 = 250.
            Assert.Contains("Title services" & vbTab & "500.00", buyer)
        End Using
    End Sub

    ''' <summary>Itemizations: the chosen group with its items and total; a group not chosen is left out.</summary>
    <Fact>
    Public Sub ItemizationsPrintTheChosenGroupsOnly()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim misc As MiscItems = t.Manager.PurchaseBO.GroupMiscItems
            ' Two buyer items on group 801 at 300 each print with a total of 600.
            For Each d As String In New String() {"Underwriting fee", "Processing fee"}
                Dim row As DataRow = misc.AddNew(MiscItems.GroupID.L801, MiscItems.ItemPartyID.Buyer)
                row(MiscItems.colDescription) = d
                row(MiscItems.colAmount) = 300
            Next
            ' AddNew returns the new row, so its amount is set in the same statement. This single
            ' 802 item of 50 belongs to a group that is not chosen.
            misc.AddNew(MiscItems.GroupID.L802, MiscItems.ItemPartyID.Buyer)(MiscItems.colAmount) = 50
            ' The choice table has the column names and types the itemization control reads: a
            ' Boolean "Select" and the line number as text.
            Dim chosen As New DataTable
            chosen.Columns.Add("Select", GetType(Boolean))
            chosen.Columns.Add("LineID", GetType(String))
            chosen.Rows.Add(True, "801")
            chosen.Rows.Add(False, "802")
            Dim uc As New Print.ucCombMiscItems(t.Manager.PurchaseBO, chosen, HUDKey.clsMain.HUDModStatus.Demo_License)
            Using f As Form = Shown(uc)
                Dim text As String = DirectCast(uc, Print.IucTxControl).TxControl.Text
                Assert.Contains("Underwriting fee", text)
                Assert.Contains("Processing fee", text)
                Assert.Contains(vbTab & vbTab & "600.00", text)
                ' "50.00" would only appear from the 802 item, because the 801 figures (300.00,
                ' 600.00) do not contain it.
                Assert.DoesNotContain("50.00", text)
            End Using
        End Using
    End Sub

    ''' <summary>Set Off: lines given a responsible and a paying party, as the grid's party lists store them, print under their pair; a line without parties is left out.</summary>
    <Fact>
    Public Sub SetOffsPrintUnderTheirPartyPair()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim setOffs As SetOffs = t.Manager.PurchaseBO.GroupSetOffs
            ' Each entry holds description, amount, responsible party and paying party. The third
            ' entry has no parties.
            For Each line As Object() In New Object()() {New Object() {"Repair credit", 250, SetOffs.PartyID.Buyer, SetOffs.PartyID.Seller}, _
                    New Object() {"Payoff fee", 100, SetOffs.PartyID.Seller, SetOffs.PartyID.Lender}, New Object() {"Unassigned", 40, Nothing, Nothing}}
                Dim row As DataRow = setOffs.AddNew()
                row(SetOffs.colDescription) = line(0)
                row(SetOffs.colAmount) = line(1)
                ' In a single-line If, every statement after Then, across the colon, is under the
                ' condition. The Unassigned line therefore keeps both party columns unset. CInt
                ' stores the enum as the integer the grid's party lists hold.
                If line(2) IsNot Nothing Then row(SetOffs.colResponsiblePartyID) = CInt(line(2)) : row(SetOffs.colPayPartyID) = CInt(line(3))
            Next
            Dim uc As New Print.ucSetOffs(t.Manager.PurchaseBO)
            Using f As Form = Shown(uc)
                Dim text As String = DirectCast(uc, Print.IucTxControl).TxControl.Text
                ' IndexOf gives −1 for missing text, which would fall outside the heading ranges.
                ' The checks need the headings in the order borrower-to-seller, seller-to-lender,
                ' lender-to-borrower.
                Dim repair As Integer = text.IndexOf("Repair credit"), payoff As Integer = text.IndexOf("Payoff fee")
                Assert.InRange(repair, text.IndexOf("Borrower to seller"), text.IndexOf("Seller to lender"))
                Assert.InRange(payoff, text.IndexOf("Seller to lender"), text.IndexOf("Lender to borrower"))
                Assert.Contains("250.00", text)
                Assert.DoesNotContain("Unassigned", text)
            End Using
        End Using
    End Sub

    ''' <summary>The HUD-1A form: its title charges end at 1112, so extra lines go on as 1113, 1114.</summary>
    <Fact>
    Public Sub RefinancePreviewNumbersExtraTitleChargesAfterLine1112()
        Using t As New HudTestCase
            ' A refinance case prints on the HUD-1A form, here on legal paper.
            t.Manager.CreateNew(Constants.FileType.Refinance)
            With t.Manager.PurchaseBO
                For Each d As String In New String() {"Endorsement", "Courier"}
                    ' Two extra title lines at 40 each; the form ends at 1112, so they must print
                    ' as 1113 and 1114.
                    .Group1100.More.SaveToCache(New MoreLine With {.Description = d, .BorrowerAmt = 40})
                Next
                .Group1100.More.Update()
            End With
            Dim pv As New Print.ucPreview(t.Manager.PurchaseBO, PrintBase.PaperType.Legal, Constants.DataType.Actual)
            Using f As Form = Shown(pv)
                Dim text As String = pv.TxControl.Text
                Assert.Contains("Settlement Statement (HUD-1A)", text)
                Assert.Contains("Addendum to HUD-1A", text)
                Assert.Contains("1113.Endorsement", text)
                Assert.Contains("1114.Courier", text)
            End Using
        End Using
    End Sub

    ''' <summary>Case Management's task report of a case logged with one buyer and one seller, no second address line and a task without notes (nulls in the case database).</summary>
    <Fact>
    Public Sub CaseTaskReportListsACaseWithOneBuyerAndATaskWithoutNotes()
        ' RegisteredProvider is disposed before the test case, in reverse order of the Using list.
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim file As String = Path.Combine(t.Folder, "Jones.hud")
            Dim log As CaseLog = t.Provider.GetCaseLogBO(ActiveFilterOptions.All)
            ' The empty strings fill the second buyer, second seller and second address fields,
            ' which the next loop then turns into nulls.
            log.AddEdit(file, Constants.CaseType.HUD, "Mary Jones", "", "Bob Lee", "", "me", "F-1", "", "1 Elm St", "", "Hartford", "CT", "06101")
            ' Each of the three columns is set to DBNull, so the report meets database nulls
            ' rather than empty strings. Rows(0) is the entry just added to this new case's log.
            For Each col As String In New String() {"BuyerName2", "SellerName2", "PropAddress2"}
                log.DataTable.Rows(0)(col) = DBNull.Value
            Next
            log.Update()
            Dim tasks As CaseLogTaskList = t.Provider.GetCaseLogTaskListBO(t.Provider.GetCaseLogID(file))
            ' The task row is only added to the table, not saved. The report is built from the
            ' table itself.
            Dim task As DataRow = tasks.DataTable.NewRow
            task("CaseLogID") = t.Provider.GetCaseLogID(file)
            task("Description") = "Order survey"
            task("Notes") = DBNull.Value
            tasks.DataTable.Rows.Add(task)
            Dim uc As New Print.ucTextControl(tasks.DataTable, PrintBase.PrintType.CaselogTaskList)
            Using f As Form = Shown(uc)
                Dim text As String = uc.Controls.OfType(Of TXTextControl.TextControl)().Single().Text
                Assert.Contains("Mary Jones", text)
                Assert.Contains("1 Elm St", text)
                Assert.Contains("Order survey", text)
            End Using
        End Using
    End Sub
End Class
