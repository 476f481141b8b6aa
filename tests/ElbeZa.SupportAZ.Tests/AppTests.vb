Imports System.IO

''' <summary>The program's jobs, through its menus as the starter runs it.</summary>
Public Class AppTests
    Implements IClassFixture(Of AppFixture)

    Private ReadOnly App As AppFixture

    Public Sub New(ByVal Fixture As AppFixture)
        App = Fixture
        App.Click("NewCase", DialogResult.No)
    End Sub

    Private Shared Function CaseFile(ByVal Name As String, ByVal CaseNo As String) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "aztests")
        Directory.CreateDirectory(Folder)
        Dim FileName As String = Path.Combine(Folder, Name)
        Dim Manager As CaseManager = NewCase()
        Manager.GeneralInfoBO.CaseNo = CaseNo
        Manager.SaveFile(FileName)
        Manager.CreateNew()
        Return FileName
    End Function

    <Fact>
    Public Sub Start_ShowsTheFirstScreen_AsADemo()
        Assert.Equal("EzSupport-AZ (Untitled)", App.Form.Text)
        Assert.Equal(New String() {"File", "View", "Tools", "Help"}, App.Form.MainMenuStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Name).ToArray)
        Dim Buttons As List(Of String) = App.Toolbar.Items.Cast(Of ToolStripItem).Select(Function(i) i.Name).ToList
        For Each Key As String In New String() {"TNew", "TOpen", "TSave", "TClose", "TPrint", "THelp"}
            Assert.Contains(Key, Buttons)
        Next
        Dim Shown As List(Of String) = App.Texts(App.Form)
        Assert.Contains("Demo Version.", Shown)
        For Each Group As String In New String() {"Case Info", "Child Support Worksheets", "Finances", "Support Order"}
            Assert.Contains(Group, Shown)
            Assert.NotNull(App.MenuItem("ElbeZa.SupportAZ." & Group.Replace(" ", "")))
        Next
        Assert.Equal(200, DirectCast(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), ElbeZa.SupportAZ.Data.IDataProvider).GetDbVersion())
    End Sub

    <Fact>
    Public Sub FileNew_AsksToSaveAChangedCase_ThenGivesABlankOne()
        App.Manager.GeneralInfoBO.CaseNo = "A-1"
        ' Cancel keeps the case.
        Assert.Equal(New String() {"Save: MessageBoxForm"}.Length, App.Click("NewCase", DialogResult.Cancel).Length)
        Assert.Equal("A-1", App.Manager.GeneralInfoBO.CaseNo)
        Dim Shown() As String = App.Click("NewCase", DialogResult.No)
        Assert.Equal(New String() {"Save: Do you want to save changes?"}, Shown)
        Assert.Equal("", App.Manager.GeneralInfoBO.CaseNo)
        Assert.Equal("EzSupport-AZ (Untitled)", App.Form.Text)
    End Sub

    <Fact>
    Public Sub RecentFiles_OpenTheCase_MissingOneIsDropped_FourKept()
        Dim Recent As Infragistics.Win.UltraWinToolbars.ListTool = DirectCast(App.MenuItem("RecentFiles"), Infragistics.Win.UltraWinToolbars.ListTool)
        Recent.ListToolItems.Clear()
        Dim Files As New List(Of String)
        For i As Integer = 1 To 5
            Files.Add(CaseFile("recent" & i & ".cis", "R-" & i))
        Next
        Dim Missing As String = Path.Combine(Path.GetTempPath(), "aztests", "gone.cis")
        Recent.ListToolItems.Add(Missing, Missing)
        Recent.ListToolItems.Add(Files(0), Files(0))
        Using Catcher As New DialogCatcher(DialogResult.OK)
            Recent.DropDownItems(Missing).PerformClick()
            Assert.Equal(New String() {": " & Missing & " does not exists."}, Catcher.Shown.ToArray)
        End Using
        Assert.Equal(-1, Recent.ListToolItems.IndexOf(Missing))
        Dim Other As String = Path.Combine(Path.GetTempPath(), "aztests", "other-app.cis")
        File.WriteAllText(Other, "<?xml version=""1.0""?><valdalor><other /></valdalor>")
        Recent.ListToolItems.Add(Other, Other)
        Using Catcher As New DialogCatcher(DialogResult.OK)
            Recent.DropDownItems(Other).PerformClick()
            Assert.Equal(New String() {"Error: This is not a EzSupport-AZ file."}, Catcher.Shown.ToArray)
        End Using
        Assert.Equal("EzSupport-AZ (Untitled)", App.Form.Text)
        Recent.DropDownItems(Files(0)).PerformClick()
        Assert.Equal("R-1", App.Manager.GeneralInfoBO.CaseNo)
        Assert.Contains(Files(0), App.Form.Text)
        ' With four entries, the one opened moves to the top and the list stays four long.
        Recent.ListToolItems.Clear()
        For i As Integer = 0 To 3
            Recent.ListToolItems.Add(Files(i), Files(i))
        Next
        Assert.Equal(4, Recent.ListToolItems.Count)
        Recent.DropDownItems(Files(3)).PerformClick()
        Assert.Equal("R-4", App.Manager.GeneralInfoBO.CaseNo)
        Assert.Equal(New String() {Files(3), Files(0), Files(1), Files(2)}, New DefaultSettings().GetRecentFileList())
        App.Manager.CreateNew()
    End Sub

    <Fact>
    Public Sub Save_InTheDemo_IsRefused()
        Dim FileName As String = CaseFile("demo.cis", "D-1")
        Dim Recent As Infragistics.Win.UltraWinToolbars.ListTool = DirectCast(App.MenuItem("RecentFiles"), Infragistics.Win.UltraWinToolbars.ListTool)
        Recent.ListToolItems.Add(FileName, FileName)
        Recent.DropDownItems(FileName).PerformClick()
        App.Manager.GeneralInfoBO.CaseNo = "D-2"
        Assert.Equal(New String() {"Error: Can not save more files in Demo mode."}, App.Click("Save", DialogResult.OK))
        App.Manager.CreateNew()
        Dim Again As CaseManager = NewCase()
        Again.LoadFile(FileName)
        Assert.Equal("D-1", Again.GeneralInfoBO.CaseNo)
        Again.CreateNew()
    End Sub

    <Fact>
    Public Sub Exit_Cancelled_StaysOpen()
        App.Manager.GeneralInfoBO.CaseNo = "E-1"
        Assert.Equal(New String() {"Save: Do you want to save changes?"}, App.Click("Exit", DialogResult.Cancel))
        Assert.True(App.Form.Visible)
        Assert.Equal("E-1", App.Manager.GeneralInfoBO.CaseNo)
    End Sub
    <Fact>
    Public Sub Print_NoFormTicked_AsksForOne_PreviewMergesTheChosenForms()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 4000, 2000, 100)
        App.Manager.GeneralInfoBO.CaseNo = "P-1"
        Using Options As New ElbeZa.SupportAZ.Print.frmPrintOptions
            Options.Show()
            Using Catcher As New DialogCatcher(DialogResult.OK)
                DirectCast(Options.Controls.Find("btnPreview", True)(0), Button).PerformClick()
                Assert.Equal(New String() {": Please select atleast one form to print."}, Catcher.Shown.ToArray)
            End Using
        End Using
        App.Manager.PrintBO.ChildSupportWS = True
        App.Manager.PrintBO.SupportWSAlerts = True
        App.Manager.PrintBO.TimeLog = True
        Dim Preview As New ElbeZa.SupportAZ.Print.ucTextControl(App.Manager, App.Manager.PrintBO)
        Dim Shown As New ElbeZa.SupportAZ.Print.frmTextControl(Preview, App.Manager)
        Shown.Show()
        Dim Text As String = FindTextControl(Preview).Text
        Shown.Close()
        Assert.Contains("Child Support Worksheet", Text)
        Assert.Contains("P-1", Text)
        Assert.Contains(Format(ws.WSCommon.CombindBasicSupportAmt, "$#,##0"), Text)
        Assert.Contains(Format(ws.Husband.GuidLineSupportAmt, "$#,##0"), Text)
        Assert.Contains("Support Worksheet Alerts", Text)
        App.Manager.PrintBO.ChildSupportWS = False
        App.Manager.PrintBO.SupportWSAlerts = False
    End Sub

    Private Shared Function FindTextControl(ByVal Parent As Control) As TXTextControl.TextControl
        For Each Child As Control In Parent.Controls
            If TypeOf Child Is TXTextControl.TextControl Then Return DirectCast(Child, TXTextControl.TextControl)
            Dim Found As TXTextControl.TextControl = FindTextControl(Child)
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Timer_StartStop_AddsATimeEntry_LogShowsIt()
        Dim Rows As Integer = App.Manager.TimerBO.GetDataView().Count
        Assert.Empty(App.Click("Start"))
        Assert.False(App.MenuItem("Start").Enabled)
        Dim Shown() As String = App.Click("Stop", DialogResult.OK)
        Assert.Equal(New String() {"Time Spent: frmTimerDetail"}, Shown)
        Assert.Equal(Rows + 1, App.Manager.TimerBO.GetDataView().Count)
        Assert.Equal(Environment.UserName, App.Manager.TimerBO.GetDataView()(Rows)("UserName"))
        Assert.True(App.MenuItem("Start").Enabled)
        Assert.Single(App.Click("Log", DialogResult.Cancel))
    End Sub

    <Fact>
    Public Sub Help_MissingFilesAreReported_UpdateNeedsConfirmation_About()
        Dim Shown() As String = App.Click("PDFUsersManual", DialogResult.OK)
        Assert.Single(Shown)
        Assert.EndsWith("EzSupport - AZ User Manual.pdf file not found.", Shown(0))
        Shown = App.Click("How Do I", DialogResult.OK)
        Assert.Single(Shown)
        Assert.EndsWith(".chm file not found.", Shown(0))
        ' A demo install asks to close, then finds no update and stays open.
        Assert.Equal(New String() {"Update Download: To download update, EzSupport-AZ needs to be closed." & vbCrLf & "Do you want to continue?"}, _
                     App.Click("Download Update", DialogResult.Yes))
        Assert.True(App.Form.Visible)
        Assert.Equal(New String() {"About EzSupport-AZ: About"}, App.Click("About", DialogResult.OK))
    End Sub

    <Fact>
    Public Sub DefaultSettings_FromTheToolsMenu_SavesTheFirm()
        Assert.Contains("Default Settings: frmDefaultSettings", App.Click("Default Settings", DialogResult.Cancel, DialogResult.No))
        Assert.Equal("Jane Lawyer", New DefaultSettings().AttName)
    End Sub

    <Fact>
    Public Sub ExplorerGroupOrViewMenu_ShowsThatPage_CaptionNamesWhoPays()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 4000, 2000, 100)
        App.MenuItem("ElbeZa.SupportAZ.ChildSupportWorksheets").PerformClick()
        Dim Shown As List(Of String) = App.Texts(App.Form)
        Assert.Contains("Main Worksheet", Shown)
        Assert.Contains(Shown, Function(t) t.Contains("(Support Pay By Husband $" & Format(ws.Husband.SupportToBeOrder, "#,##0") & ")"))
        App.MenuItem("ElbeZa.SupportAZ.Finances").PerformClick()
        Assert.Contains("Children's Expenses", App.Texts(App.Form))
        App.MenuItem("ElbeZa.SupportAZ.SupportOrder").PerformClick()
        Assert.Contains("Support Modification", App.Texts(App.Form))
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        Assert.Contains("Misc Values", App.Texts(App.Form))
    End Sub
    ''' <summary>The tab control of the page on show whose pages include this caption.</summary>
    Private Function Tabs(ByVal Caption As String) As TabControl
        Return AllControls(App.Form).OfType(Of TabControl).First(Function(t) t.Visible AndAlso t.TabPages.Cast(Of TabPage).Any(Function(p) p.Text = Caption))
    End Function

    Private Shared Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Dim All As New List(Of Control)
        For Each Child As Control In Parent.Controls
            All.Add(Child)
            All.AddRange(AllControls(Child))
        Next
        Return All
    End Function

    Private Sub ClickButton(ByVal Key As String)
        App.Toolbar.Items(Key).PerformClick()
    End Sub

    <Fact>
    Public Sub PagesPreviousNext_MoveBetweenSections_CaseInfoEditsAreSavedWithTheCase()
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        Dim CaseTabs As TabControl = Tabs("Wife/Mother")
        CaseTabs.SelectedIndex = 0
        ClickButton("NextTab")
        Assert.Equal("Wife/Mother", CaseTabs.SelectedTab.Text)
        Dim FirstName As TextBox = AllControls(CaseTabs.SelectedTab).OfType(Of TextBox).First()
        FirstName.Text = "Mary"
        FirstName.DataBindings("Text").WriteValue()
        ClickButton("PreviousTab")
        ClickButton("PreviousTab")
        Assert.Equal("General", CaseTabs.SelectedTab.Text)
        Assert.Equal("Mary", App.Manager.WifeInfoBO.Name1)
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "aztests", "caseinfo.cis")
        App.Manager.SaveFile(FileName)
        App.Manager.CreateNew()
        Dim Again As CaseManager = NewCase()
        Again.LoadFile(FileName)
        Assert.Equal("Mary", Again.WifeInfoBO.Name1)
        Again.CreateNew()

        App.MenuItem("ElbeZa.SupportAZ.Finances").PerformClick()
        Dim FinTabs As TabControl = Tabs("Debts")
        FinTabs.SelectedIndex = 5
        ClickButton("NextTab")
        ClickButton("NextTab")
        Assert.Equal("Debts", FinTabs.SelectedTab.Text)
        App.MenuItem("ElbeZa.SupportAZ.SupportOrder").PerformClick()
        Dim OrderTabs As TabControl = Tabs("Support Modification")
        ClickButton("NextTab")
        Assert.Equal("Support Modification", OrderTabs.SelectedTab.Text)
        ClickButton("PreviousTab")
        Assert.Equal("Support Order", OrderTabs.SelectedTab.Text)
    End Sub

    <Fact>
    Public Sub CalcButton_PeriodicAmountsGiveTheMonthlyAmount()
        Dim Amount As SupportAZCalcAmount = App.Manager.DefaultWorkSheet.Husband.Income.Salaries_Wages_Commissions
        Amount.Weekly.Amount = 100
        Amount.Annually.Amount = 1200
        Dim Ctl As New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Ctl.MapScreenControls(Amount)
        Using Catcher As New DialogCatcher(DialogResult.OK)
            Ctl.Controls.OfType(Of Button).First().PerformClick()
            Assert.Equal(New String() {"Calc: frmCalcAmount"}, Catcher.Shown.ToArray)
        End Using
        ' 100 a week is 434.81 a month, 1,200 a year 100.
        Assert.Equal(535L, Amount.GetAmount)
        Assert.Equal(535, App.Manager.DefaultWorkSheet.Husband.GrossIncome)
    End Sub

    <Fact>
    Public Sub EndNoteAndDebtDetails_AreKeptWithTheCase()
        Using Note As New frmEndNote
            Note.init("FinBasicInfo.Notes")
            Note.Show()
            AllControls(Note).OfType(Of TextBoxBase).First().Text = "see the lease"
            AllControls(Note).OfType(Of Button).First(Function(b) b.Name = "btnSave").PerformClick()
        End Using
        Assert.Equal("see the lease", App.Manager.EndNotes.GetNote("FinBasicInfo.Notes"))
        Dim Debt As New DebtDetail()
        Using Dialog As New frmDebtDetail(Debt)
            Dialog.init(False)
            Dialog.Show()
            Dialog.Controls.OfType(Of TextBox).First().Text = "Car loan"
            Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "&OK").PerformClick()
            Assert.Equal(DialogResult.OK, Dialog.DialogResult)
        End Using
        Assert.Contains(App.Manager.AssetDebt.Debts.GetDataView().Cast(Of DataRowView), Function(r) CStr(r("Description")) = "Car loan")
    End Sub
    <Fact>
    Public Sub ParentingDaysButton_OvernightCalculator_OtherParentGetsTheRest()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 4000, 2000, 0)
        ws.Husband.Overnight.Weekly12to24hr = 1
        Using Host As New Form
            Dim Page As New ElbeZa.SupportAZ.GUI.Controls.CaseInfo(ws)
            Host.Controls.Add(Page)
            Host.Show()
            Using Catcher As New DialogCatcher(DialogResult.OK)
                DirectCast(Page.Controls.Find("btnParentingDays_F", True)(0), Button).PerformClick()
                Assert.Single(Catcher.Shown)
            End Using
        End Using
        Assert.Equal(52, ws.Husband.NumOfOverNights)
        Assert.Equal(365 - 52, ws.Wife.NumOfOverNights)
    End Sub

    <Fact>
    Public Sub ChildCareDialog_TaxCreditOnAndOff()
        Dim ws As Worksheet = Worksheet(App.Manager, 1, 4000, 3000, 100)
        ws.Wife.ChildCare.ChildCareCost.Amount = 300
        Assert.Equal(50, ws.Wife.ChildCare.TaxCredit)
        Using Dialog As New GUI.Forms.frmChildCare(ws, 1)
            Dialog.Show()
            Dim Credit As CheckBox = DirectCast(Dialog.Controls.Find("chkChildTaxCreditCalc", True)(0), CheckBox)
            Credit.Checked = False
            Assert.Equal(0, ws.Wife.ChildCare.TaxCredit)
            Assert.Equal(300, ws.WSCommon.ComNetChildCareCosts)
            Credit.Checked = True
            Assert.Equal(250, ws.WSCommon.ComNetChildCareCosts)
        End Using
    End Sub
End Class
