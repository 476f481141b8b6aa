Imports System.IO
Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.GUI
Imports Xunit

''' <summary>
''' The case tabs and dialogs of the HUD page: itemizations, line 201, P.O.C. footnote, set off and
''' font setting kept in the case; the GFE comparison and its tolerances; the lines 504/505 payoff
''' calculator; tasks, linked documents, notes and the task report of the Tasks/Docs tab.
''' </summary>
Public Class CaseTabsTests

    ''' <summary>The worksheet and task reports read their templates from the start-up folder, as PrintTests do.</summary>
    Public Sub New()
        ' xUnit builds a new instance for each test, so the report templates are copied to where
        ' the print controls read them before every test in this class.
        CopyForms()
    End Sub

    ''' <summary>
    ''' Docks the control in a visible form kept off the taskbar and pumps messages once, so
    ''' handles, bindings and layout exist before the test reads the control. Callers dispose the
    ''' returned form with Using.
    ''' </summary>
    Private Shared Function Shown(ByVal ctrl As Control) As Form
        Dim f As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1000, 700)}
        ctrl.Dock = DockStyle.Fill
        f.Controls.Add(ctrl)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Searches the whole control tree for the name and casts the first match. First throws when
    ''' nothing matches, so a renamed control fails the test at this call.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).First(), T)
    End Function

    ''' <summary>
    ''' Saves the current case in the test folder, replaces it with a blank purchase and opens the
    ''' file again. Whatever the returned object holds therefore came from the file.
    ''' </summary>
    Private Shared Function SavedAndOpened(ByVal t As HudTestCase, ByVal name As String) As Purchase
        Dim file As String = Path.Combine(t.Folder, name)
        t.Manager.SaveFile(file, False, False)
        t.Manager.CreateNew(Constants.FileType.Purchase)
        t.Manager.LoadFile(file)
        Return t.Manager.PurchaseBO
    End Function

    <Fact>
    Public Sub ItemizationsLine201PocFootnoteSetOffAndFontSettingAreKeptInTheCase()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            With t.Manager.PurchaseBO
                Dim item As DataRow = .GroupMiscItems.AddNew(MiscItems.GroupID.L801, MiscItems.ItemPartyID.Buyer)
                item(MiscItems.colDescription) = "Underwriting fee"
                item(MiscItems.colAmount) = 300
                .GroupMiscItems.AddNew(MiscItems.GroupID.L802, MiscItems.ItemPartyID.Buyer)(MiscItems.colDescription) = "Rate lock"
                .Group200.Retained701Amount = 1500
                .Group200.AmountToTrust = 700
                .Group1400.POCBuyer = True
                Dim setOff As DataRow = .GroupSetOffs.AddNew()
                setOff(SetOffs.colDescription) = "Repair credit"
                setOff(SetOffs.colAmount) = 250
                setOff(SetOffs.colResponsiblePartyID) = CInt(SetOffs.PartyID.Buyer)
                setOff(SetOffs.colPayPartyID) = CInt(SetOffs.PartyID.Seller)
            End With
            Using items As New frmMiscItems(t.Manager.PurchaseBO, MiscItems.GroupID.L801, MiscItems.ItemPartyID.Buyer)
                items.Show()
                Application.DoEvents()
                ' Flattens every cell of the first grid into its formatted text, so the asserts
                ' find a description whatever column it sits in.
                Dim shownItems As String() = Dialogs.AllControls(items).OfType(Of DataGridView)().First().Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.FormattedValue))).ToArray()
                Assert.Contains("Underwriting fee", shownItems)
                Assert.DoesNotContain("Rate lock", shownItems)
            End Using
            Using font As New frmFontSetting(t.Manager.PurchaseBO)
                font.Show()
                ' The option is set through the dialog and its OK button, so the test also covers
                ' the dialog writing it into the case.
                Find(Of CheckBox)(font, "chkUnlimitedChar").Checked = True
                Find(Of Button)(font, "btnOK").PerformClick()
            End Using

            With SavedAndOpened(t, "Items.hud")
                Dim items As System.Data.DataView = .GroupMiscItems.GetDataView(MiscItems.GroupID.L801, MiscItems.ItemPartyID.Buyer)
                Assert.Equal("Underwriting fee", items(0)(MiscItems.colDescription))
                Assert.Equal(300.0, CDbl(items(0)(MiscItems.colAmount)))
                Assert.Equal(1500.0, .Group200.Retained701Amount)
                Assert.Equal(700.0, .Group200.AmountToTrust)
                Assert.True(.Group1400.POCBuyer)
                ' Only the buyer flag was set, so the lender flag staying False shows the two are
                ' stored separately.
                Assert.False(.Group1400.POCLender)
                Dim offs As DataTable = .GroupSetOffs.DataTable
                Assert.Equal(1, offs.Rows.Count)
                Assert.Equal("Repair credit", offs.Rows(0)(SetOffs.colDescription))
                ' Responsible and paying parties are separate columns; the paying party reading
                ' back as seller shows they are not swapped on open.
                Assert.Equal(CInt(SetOffs.PartyID.Seller), CInt(offs.Rows(0)(SetOffs.colPayPartyID)))
                Assert.True(.UnlimitedCharAllowed)
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Picks the fixed row of the GFE table whose row tag equals the tag's name. Single throws if
    ''' that tag is missing or repeated.
    ''' </summary>
    Private Shared Function GfeRow(ByVal bo As Purchase, ByVal tag As grpGFE.FixedRowTag) As DataRow
        Return bo.GroupGFE.GFEDS.Tables("GFE").Select(grpGFE.ColRowTag & " = '" & tag.ToString & "'").Single()
    End Function

    ''' <summary>
    ''' The GFE tab shows each line in its bucket with its tolerance, under headers that name each
    ''' column; the ten-percent bucket is over only when the HUD-1 charges pass the GFE by more than
    ''' ten percent.
    ''' </summary>
    <Fact>
    Public Sub GfeTabComparesHudChargesWithTheGfeByTolerance()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim bo As Purchase = t.Manager.PurchaseBO
            Dim gfe As New ucGFE(bo)
            gfe.RefreshControl()
            Using f As Form = Shown(gfe)
                ' The grid may sit directly on the control or one level down. Failing both, it is
                ' looked for inside the panel named PnlGrid_.
                Dim grid As DataGridView = gfe.Controls.OfType(Of Control).SelectMany(Function(c) c.Controls.OfType(Of DataGridView)()).Concat(gfe.Controls.OfType(Of DataGridView)()).FirstOrDefault()
                If grid Is Nothing Then grid = Find(Of Control)(gfe, "PnlGrid_").Controls.OfType(Of DataGridView)().First()
                Dim shown801 As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) "#801".Equals(c.FormattedValue)))
                Assert.Contains("0% Tolerance", shown801.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.FormattedValue)))
                ' Skip(1) passes over the first column, whose header is not checked.
                Assert.Equal({"Description", "Tolerance", "GFE Ref", "HUD Ref", "POC Amount", "HUD Amount", "GFE Amount", "POC+HUD Total"}, grid.Columns.Cast(Of DataGridViewColumn)().Skip(1).Select(Function(c) c.HeaderText))
            End Using

            ' Worked case: a GFE figure of 1000 against HUD 1100 differs by 100, exactly ten
            ' percent, which is not over. At 1100.1 the difference is 100.10, just past ten
            ' percent, which is over.
            GfeRow(bo, grpGFE.FixedRowTag.L1201)(grpGFE.colGFEAmount) = 1000
            bo.Group1200.Line1.BorrowerAmt = 1100
            Assert.Equal(1100.0, CDbl(GfeRow(bo, grpGFE.FixedRowTag.L1201)(grpGFE.colHUDAmount)))
            Assert.Equal("10.00%", bo.GroupGFE.TenToleranceDifferencePercent)
            Assert.False(bo.GroupGFE.IsTenTolerancePercentOver)
            bo.Group1200.Line1.BorrowerAmt = 1100.1
            Assert.Equal("100.10", bo.GroupGFE.TenToleranceDifferenceAmt)
            Assert.True(bo.GroupGFE.IsTenTolerancePercentOver)
        End Using
    End Sub

    ''' <summary>
    ''' A line given another tolerance moves to that bucket; ten-percent charges without a GFE
    ''' figure have no percentage but are over.
    ''' </summary>
    <Fact>
    Public Sub ToleranceChoosesTheBucketAndChargesWithoutAGfeFigureAreOver()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim bo As Purchase = t.Manager.PurchaseBO
            Dim row As DataRow = GfeRow(bo, grpGFE.FixedRowTag.L1001)
            Assert.Equal(CInt(grpGFE.GfeTolCategoryType.NoTol), CInt(row(grpGFE.colTolCatID)))
            row(grpGFE.colToleranceID) = grpGFE.ToleranceType.TenPercent
            Assert.Equal(CInt(grpGFE.GfeTolCategoryType.TenPctTol), CInt(row(grpGFE.colTolCatID)))
            row(grpGFE.colToleranceID) = grpGFE.ToleranceType.ZeroPercent
            Assert.Equal(CInt(grpGFE.GfeTolCategoryType.ZeroPctTol), CInt(row(grpGFE.colTolCatID)))

            ' With no GFE figure in the ten-percent bucket the percentage cannot be computed and
            ' is empty, yet a HUD charge of 500 still counts as over.
            bo.Group1200.Line1.BorrowerAmt = 500
            Assert.Equal("", bo.GroupGFE.TenToleranceDifferencePercent)
            Assert.True(bo.GroupGFE.IsTenTolerancePercentOver)
        End Using
    End Sub

    ''' <summary>
    ''' Manual GFE: each bucket's grid holds its own lines and its figures are compared as in the
    ''' automatic grid; they, the loan terms and the GFE figures are kept in the case; the
    ''' simplified GFE's worksheet lists the compared lines.
    ''' </summary>
    <Fact>
    Public Sub ManualGfeAndLoanTermsAreKeptAndTheWorksheetListsTheLines()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim bo As Purchase = t.Manager.PurchaseBO
            Dim manual As New ucGFEManual(bo)
            manual.RefreshControl()
            Using f As Form = Shown(manual)
                ' The zero-tolerance panel's grid is looked up by name first, and otherwise as the
                ' first grid anywhere inside the panel.
                Dim grid As DataGridView = Find(Of Control)(manual, "pnlZeroTol_").Controls.Find("grdGFE_", True).OfType(Of DataGridView)().FirstOrDefault()
                If grid Is Nothing Then grid = Dialogs.AllControls(Find(Of Control)(manual, "pnlZeroTol_")).OfType(Of DataGridView)().First()
                Dim zeroLines As String() = grid.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.FormattedValue))).ToArray()
                ' Transfer taxes belong in the zero bucket and recording charges do not, so the
                ' zero grid must show the one and not the other.
                Assert.Contains("Transfer taxes", zeroLines)
                Assert.DoesNotContain("Government recording charges", zeroLines)
            End Using
            ' The first ten-percent manual row is used. HUD 1200 against GFE 1000 is twenty
            ' percent more, above the ten-percent limit.
            Dim recording As DataRowView = bo.GroupManualGFE.GetDataView(grpManualGFE.ManualGfeTolType.TenPctTol)(0)
            recording(grpManualGFE.colGFEAmount) = 1000
            recording(grpManualGFE.colHUDAmount) = 1200
            Assert.True(bo.GroupManualGFE.IsTenTolerancePercentOver)
            With bo.GroupLoanTerm.Amount
                .InitLoanAmount = 240000
                .LoanTerm = "30"
            End With
            GfeRow(bo, grpGFE.FixedRowTag.L801)(grpGFE.colGFEAmount) = 900
            bo.Group800.Line1Amount = 900

            With SavedAndOpened(t, "Gfe.hud")
                Assert.Equal(1000.0, CDbl(.GroupManualGFE.GetDataView(grpManualGFE.ManualGfeTolType.TenPctTol)(0)(grpManualGFE.colGFEAmount)))
                Assert.Equal(240000.0, .GroupLoanTerm.Amount.InitLoanAmount)
                Assert.Equal("30", .GroupLoanTerm.Amount.LoanTerm)
                Assert.Equal(900.0, CDbl(GfeRow(t.Manager.PurchaseBO, grpGFE.FixedRowTag.L801)(grpGFE.colGFEAmount)))
                ' The worksheet is built from the reopened case, so its text reflects what was
                ' saved.
                Dim worksheet As New Print.ucHudGfe(t.Manager.PurchaseBO, HUDKey.clsMain.HUDModStatus.Demo_License)
                Using f As Form = Shown(worksheet)
                    Dim text As String = DirectCast(worksheet, Print.IucTxControl).TxControl.Text
                    Assert.Contains("Our origination charge", text)
                    Assert.Contains("900.00", text)
                End Using
            End With
        End Using
    End Sub

    ''' <summary>Case Info: the case details entered on the tab are kept in the case.</summary>
    <Fact>
    Public Sub CaseDetailsEnteredOnTheCaseInfoTabAreKeptInTheCase()
        ' Typing into the controls must reach the case through their bindings. The values are read
        ' back only after save and open.
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim info As New ucCaseInfo(t.Manager.PurchaseBO)
            info.RefreshControl()
            Using f As Form = Shown(info)
                Find(Of TextBox)(info, "txtFileTitle").Text = "Smith purchase"
                Find(Of ComboBox)(info, "cboTransType").SelectedValue = CInt(Constants.CaseTransType.Sale)
            End Using
            With SavedAndOpened(t, "Info.hud")
                Assert.Equal("Smith purchase", .GroupB.FileTitle)
                Assert.Equal(CInt(Constants.CaseTransType.Sale), .GroupB.TransactionType)
            End With
        End Using
    End Sub

    ''' <summary>Case Info: title notes typed on the Title tab after the contract price (which remaps the property fields) go to the title, not the survey.</summary>
    <Fact>
    Public Sub TitleNotesTypedAfterTheContractPriceAreKeptInTheTitle()
        ' Setting the contract price while the tab is shown remaps the property fields. The Title
        ' tab is then selected and the notes typed, and they must land on the title record while
        ' the survey notes stay empty or Nothing.
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim info As New ucCaseInfo(t.Manager.PurchaseBO)
            info.RefreshControl()
            Using f As Form = Shown(info)
                t.Manager.PurchaseBO.Group100.Line1Amount = 250000
                Dim title As TabPage = Find(Of TabPage)(info, "tbTitle_")
                CType(title.Parent, TabControl).SelectedTab = title
                Application.DoEvents()
                Find(Of TextBox)(info, "txtTitleNotes").Text = "Policy to follow"
            End Using
            Assert.Equal("Policy to follow", t.Manager.PurchaseBO.CaseTitle.Notes)
            ' If(..., "") treats a Nothing survey note as empty.
            Assert.Equal("", If(t.Manager.PurchaseBO.Survey.Notes, ""))
        End Using
    End Sub

    ''' <summary>
    ''' Case Info shown, then File, New: Case Info shows the new case (no error from the Transaction
    ''' Type drop-down) and a field after that drop-down edits it.
    ''' </summary>
    <Fact>
    Public Sub CaseInfoAfterFileNewShowsAndEditsTheNewCase()
        ' The first NewPurchase gives a page whose Case Info tab is selected. The second replaces
        ' the case while that tab stays selected, which is the order that reaches the Transaction
        ' Type drop-down with a new case.
        NewPurchase()
        Dim Tabs As TabControl = Find(Of TabControl)(Page(), "tabMain")
        Tabs.SelectedTab = Tabs.TabPages(Constants.HudTabs.CaseInfo.ToString)
        Dim Bo As Purchase = NewPurchase()
        ' Answers gathers the text of any dialog shown while it is alive; the assert requires that
        ' none was shown.
        Using Answers As New Dialogs
            Tabs.SelectedTab = Tabs.TabPages(Constants.HudTabs.CaseInfo.ToString)
            Find(Of TextBox)(Page(), "txtFileNum").Text = "F-12"
            Assert.Equal("", Answers.Text)
        End Using
        ' The edit must land on the object returned by the second NewPurchase, not on the earlier
        ' case.
        Assert.Equal("F-12", Bo.GroupB.FileNum)
    End Sub

    ''' <summary>
    ''' Line 504's calculator: statement amount plus per diem for each day from good-through to
    ''' receipt, shown as it is typed; OK posts it to line 504.
    ''' </summary>
    <Fact>
    Public Sub PayoffCalculatorAddsPerDiemInterestAndPostsToLine504()
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim bo As Purchase = t.Manager.PurchaseBO
            With bo.CaseMortgageCompany1
                .PerDiem = 12.5
                .GoodthroughDate = "03/01/2026"
                .PaymentReceiptDate = "03/05/2026"
            End With
            Using calc As New GUI.Forms.frmMorPayoffCalc(bo, bo.CaseMortgageCompany1)
                calc.Show()
                Application.DoEvents()
                Find(Of Infragistics.Win.UltraWinEditors.UltraCurrencyEditor)(calc, "uceMortStmtAmt").Value = 100000
                Assert.Equal(100050.0, CDbl(Find(Of Infragistics.Win.UltraWinEditors.UltraCurrencyEditor)(calc, "uceFinalAmount").Value))
                ' OK is found as the first button with that text one level inside the form.
                calc.Controls.OfType(Of Control).SelectMany(Function(c) c.Controls.OfType(Of Button)()).First(Function(b) b.Text = "OK").PerformClick()
            End Using
            Assert.Equal(100050.0, bo.Group500.Line4.Amount)
            Assert.Equal(0.0, bo.Group500.Line5.Amount)
        End Using
    End Sub

    ''' <summary>
    ''' Interest needs both dates and never runs backwards; the second company's payoff goes to
    ''' line 505.
    ''' </summary>
    <Fact>
    Public Sub PayoffInterestNeedsBothDatesInOrderAndTheSecondCompanyPostsToLine505()
        ' With only the good-through date, or with receipt four days before it, the final amount
        ' is just the statement amount. With receipt three days after it, 3 × 10 adds 30.
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim bo As Purchase = t.Manager.PurchaseBO
            With bo.CaseMortgageCompany2
                .StmtAmt = 50000
                .PerDiem = 10
                .GoodthroughDate = "03/05/2026"
                Assert.Equal(50000.0, .FinalAmt)
                .PaymentReceiptDate = "03/01/2026"
                Assert.Equal(50000.0, .FinalAmt)
                .PaymentReceiptDate = "03/08/2026"
                Assert.Equal(50030.0, .FinalAmt)
            End With
            Using calc As New GUI.Forms.frmMorPayoffCalc(bo, bo.CaseMortgageCompany2)
                calc.Show()
                ' The form's AcceptButton is pressed with no field changed, so the second
                ' company's computed amount is posted as it stands.
                calc.AcceptButton.PerformClick()
            End Using
            Assert.Equal(50030.0, bo.Group500.Line5.Amount)
            Assert.Equal(0.0, bo.Group500.Line4.Amount)
        End Using
    End Sub

    ''' <summary>
    ''' Tasks/Docs: a task added with the Tasks tab's Add, a linked document and the case notes are
    ''' kept in the case, and the task report lists the tasks.
    ''' </summary>
    <Fact>
    Public Sub TasksLinkedDocumentsAndNotesAreKeptAndTheTaskReportListsTheTasks()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider)
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim bo As Purchase = t.Manager.PurchaseBO
            Dim docsTasks As New ucDocsTasks(bo)
            Using f As Form = Shown(docsTasks)
                Dim tasks As TaskListGrid = docsTasks.Controls.Find("tbTasks_", True).First().Controls.OfType(Of TaskListGrid)().First()
                Dim strip As ToolStrip = tasks.Controls.Find("pnlTasks_", True).First().Controls.OfType(Of ToolStrip)().First()
                ' OnItemClicked is protected, so it is called through reflection to raise
                ' ItemClicked for the strip's Add item as a real click would.
                GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(strip, {New ToolStripItemClickedEventArgs(strip.Items("Add"))})
                Dim tabs As TabControl = Find(Of TabControl)(docsTasks, "tbMain_")
                ' Another tab is selected and messages pumped, so focus leaves the tasks grid
                ' before the count is checked.
                tabs.SelectedTab = Find(Of TabPage)(docsTasks, "tbCaseNotes_")
                Application.DoEvents()
                ' The three master tasks of a new purchase plus the one from Add make four.
                Assert.Equal(4, bo.GroupTasks.GetDataView().Count)
                ' The added task is the only one with an empty description, so Single finds it and
                ' fails if Add made none or several.
                Dim added As DataRow = bo.GroupTasks.GetDataTable().Rows.Cast(Of DataRow)().Single(Function(r) r("Description").ToString() = "")
                added("Description") = "Order survey"
            End Using
            Dim doc As DataRow = bo.GroupLinkedDocs.AddNew(Constants.CaseType.HUD)
            doc("Name") = "Deed"
            doc("Path") = Path.Combine(t.Folder, "deed.pdf")
            bo.GroupLinkedDocs.Update()
            bo.CaseNotes = "Call the lender"

            With SavedAndOpened(t, "Tasks.hud")
                Assert.Contains("Order survey", .GroupTasks.GetDataTable().Rows.Cast(Of DataRow)().Select(Function(r) r("Description").ToString()))
                Assert.Equal(4, .GroupTasks.GetDataView().Count)
                Dim docs As System.Data.DataView = .GroupLinkedDocs.GetDataView()
                Assert.Equal("Deed", docs(0)("Name"))
                Assert.Equal(Path.Combine(t.Folder, "deed.pdf"), docs(0)("Path"))
                Assert.Equal("Call the lender", .CaseNotes)
                ' The task report is built from the reopened task table and must show a master
                ' task as well as the added one.
                Dim report As New Print.ucTextControl(.GroupTasks.GetDataTable(), PrintBase.PrintType.TaskList)
                Using f As Form = Shown(report)
                    Dim text As String = report.Controls.OfType(Of TXTextControl.TextControl)().Single().Text
                    Assert.Contains("Order title search", text)
                    Assert.Contains("Order survey", text)
                End Using
            End With
        End Using
    End Sub

    ''' <summary>A lender item left without an amount opens without the amount of the item before it.</summary>
    <Fact>
    Public Sub LenderItemWithoutAnAmountOpensWithoutTheAmountBeforeIt()
        ' The second item's amount is DBNull after an item that has an amount. On opening it must
        ' read 0, not the 450 of the row before.
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            With t.Manager.PurchaseBO.GroupLenderItems
                Dim fee As DataRow = .AddNew()
                fee(LenderItems.colDescription) = "Appraisal"
                fee(LenderItems.colAmount) = 450
                Dim cert As DataRow = .AddNew()
                cert(LenderItems.colDescription) = "Flood certificate"
                cert(LenderItems.colAmount) = DBNull.Value
            End With
            Dim items As System.Data.DataView = SavedAndOpened(t, "Lender.hud").GroupLenderItems.GetDataView()
            Assert.Equal("Flood certificate", items(1)(LenderItems.colDescription))
            Assert.Equal(0.0, CDbl(items(1)(LenderItems.colAmount)))
        End Using
    End Sub

    ''' <summary>OK in line 504's calculator keeps the payoff request date the company already had.</summary>
    <Fact>
    Public Sub PayoffCalculatorKeepsTheRequestDate()
        ' OK is pressed with no field changed. The date is then compared as a short date string,
        ' so the stored text follows the current culture's short date format.
        Using t As New HudTestCase
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim bo As Purchase = t.Manager.PurchaseBO
            bo.CaseMortgageCompany1.RequestDate = "02/20/2026"
            Using calc As New GUI.Forms.frmMorPayoffCalc(bo, bo.CaseMortgageCompany1)
                calc.Show()
                calc.AcceptButton.PerformClick()
            End Using
            Assert.Equal(CDate("02/20/2026").ToShortDateString, bo.CaseMortgageCompany1.RequestDate)
        End Using
    End Sub

End Class
