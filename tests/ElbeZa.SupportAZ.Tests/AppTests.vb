Imports System.IO

''' <summary>The program's jobs, through its menus as the starter runs it.</summary>
Public Class AppTests
    Implements IClassFixture(Of AppFixture)

    ''' <summary>
    ''' One AppFixture is shared by every test in this class. The running form, its case and the
    ''' saved settings therefore carry from one test into the next.
    ''' </summary>
    Private ReadOnly App As AppFixture

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. Answering No to
    ''' NewCase drops the previous test's case unsaved and starts from a blank, untitled one.
    ''' </summary>
    Public Sub New(ByVal Fixture As AppFixture)
        App = Fixture
        App.Click("NewCase", DialogResult.No)
    End Sub

    ''' <summary>
    ''' Writes a case holding only the given case number to the temp aztests folder and returns its
    ''' path. The manager is blanked before returning, so later edits never reach the file.
    ''' CreateDirectory does nothing if the folder exists.
    ''' </summary>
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
        ' The demo starts untitled, with File, View, Tools and Help as its top menus.
        Assert.Equal("EzSupport-AZ (Untitled)", App.Form.Text)
        Assert.Equal(New String() {"File", "View", "Tools", "Help"}, App.Form.MainMenuStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Name).ToArray)
        Dim Buttons As List(Of String) = App.Toolbar.Items.Cast(Of ToolStripItem).Select(Function(i) i.Name).ToList
        For Each Key As String In New String() {"TNew", "TOpen", "TSave", "TClose", "TPrint", "THelp"}
            Assert.Contains(Key, Buttons)
        Next
        ' Each explorer group caption is shown on the form and is also a menu item keyed by that
        ' caption without spaces; for example, "Case Info" gives ElbeZa.SupportAZ.CaseInfo.
        Dim Shown As List(Of String) = App.Texts(App.Form)
        Assert.Contains("Demo Version.", Shown)
        For Each Group As String In New String() {"Case Info", "Child Support Worksheets", "Finances", "Support Order"}
            Assert.Contains(Group, Shown)
            Assert.NotNull(App.MenuItem("ElbeZa.SupportAZ." & Group.Replace(" ", "")))
        Next
        ' The data provider is fetched from the plugin registrar by type name and must report
        ' database version 200.
        Assert.Equal(200, DirectCast(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), ElbeZa.SupportAZ.Data.IDataProvider).GetDbVersion())
    End Sub

    <Fact>
    Public Sub FileNew_AsksToSaveAChangedCase_ThenGivesABlankOne()
        ' Changing the case number marks the case as changed, so NewCase asks to save first.
        App.Manager.GeneralInfoBO.CaseNo = "A-1"
        ' Cancel keeps the case.
        Assert.Equal(New String() {"Save: MessageBoxForm"}.Length, App.Click("NewCase", DialogResult.Cancel).Length)
        Assert.Equal("A-1", App.Manager.GeneralInfoBO.CaseNo)
        ' App.Click is read here as returning one "caption: text" entry per dialog raised, each
        ' answered in turn by the given results. Answering No drops the change, leaving an empty
        ' case number and an untitled caption.
        Dim Shown() As String = App.Click("NewCase", DialogResult.No)
        Assert.Equal(New String() {"Save: Do you want to save changes?"}, Shown)
        Assert.Equal("", App.Manager.GeneralInfoBO.CaseNo)
        Assert.Equal("EzSupport-AZ (Untitled)", App.Form.Text)
    End Sub

    <Fact>
    Public Sub RecentFiles_OpenTheCase_MissingOneIsDropped_FourKept()
        ' The shared fixture and the saved settings keep entries from earlier tests, so the recent
        ' list is cleared first.
        Dim Recent As Infragistics.Win.UltraWinToolbars.ListTool = DirectCast(App.MenuItem("RecentFiles"), Infragistics.Win.UltraWinToolbars.ListTool)
        Recent.ListToolItems.Clear()
        Dim Files As New List(Of String)
        ' Five case files, R-1 to R-5, are written; only the first four are used below.
        For i As Integer = 1 To 5
            Files.Add(CaseFile("recent" & i & ".cis", "R-" & i))
        Next
        Dim Missing As String = Path.Combine(Path.GetTempPath(), "aztests", "gone.cis")
        Recent.ListToolItems.Add(Missing, Missing)
        Recent.ListToolItems.Add(Files(0), Files(0))
        Using Catcher As New DialogCatcher(DialogResult.OK)
            ' gone.cis was never written. Opening it reports the missing file, in a box with an
            ' empty caption (hence the leading ": "), and then removes it from the list.
            Recent.DropDownItems(Missing).PerformClick()
            Assert.Equal(New String() {": " & Missing & " does not exists."}, Catcher.Shown.ToArray)
        End Using
        Assert.Equal(-1, Recent.ListToolItems.IndexOf(Missing))
        Dim Other As String = Path.Combine(Path.GetTempPath(), "aztests", "other-app.cis")
        ' An XML file that is not a case of this program is refused with an error, and the form
        ' stays on the untitled case.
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
        ' The saved list is read through a new DefaultSettings. It has the opened file on top and
        ' the still-existing other file after it; the missing one is gone.
        Assert.Equal(New String() {Files(0), Other}, New DefaultSettings().GetRecentFileList())
        ' With four entries, the one opened moves to the top and the list stays four long.
        Recent.ListToolItems.Clear()
        For i As Integer = 0 To 3
            Recent.ListToolItems.Add(Files(i), Files(i))
        Next
        Assert.Equal(4, Recent.ListToolItems.Count)
        ' Opening the fourth entry moves it to the top and shifts the rest down, keeping four
        ' entries in the order 3, 0, 1, 2.
        Recent.DropDownItems(Files(3)).PerformClick()
        Assert.Equal("R-4", App.Manager.GeneralInfoBO.CaseNo)
        Assert.Equal(New String() {Files(3), Files(0), Files(1), Files(2)}, New DefaultSettings().GetRecentFileList())
        ' A blank case is left for the next test.
        App.Manager.CreateNew()
    End Sub

    <Fact>
    Public Sub Open_ShowsTheOpenDialog_CancelLoadsNothing()
        App.Manager.GeneralInfoBO.CaseNo = "O-1"
        ' Two dialogs are answered in order: No to the save prompt, then Cancel to the Open
        ' dialog. Nothing is loaded, so the caption stays untitled.
        Dim Shown() As String = App.Click("Open", DialogResult.No, DialogResult.Cancel)
        Assert.Equal(2, Shown.Length)
        Assert.Equal("Save: Do you want to save changes?", Shown(0))
        Assert.StartsWith("Open", Shown(1))
        Assert.Equal("EzSupport-AZ (Untitled)", App.Form.Text)
    End Sub

    <Fact>
    Public Sub Save_InTheDemo_IsRefused()
        Dim FileName As String = CaseFile("demo.cis", "D-1")
        Dim Recent As Infragistics.Win.UltraWinToolbars.ListTool = DirectCast(App.MenuItem("RecentFiles"), Infragistics.Win.UltraWinToolbars.ListTool)
        Recent.ListToolItems.Add(FileName, FileName)
        ' Opening through the recent list loads D-1, which is then changed to D-2.
        Recent.DropDownItems(FileName).PerformClick()
        App.Manager.GeneralInfoBO.CaseNo = "D-2"
        ' In the demo, the Save menu only reports an error.
        Assert.Equal(New String() {"Error: Can not save more files in Demo mode."}, App.Click("Save", DialogResult.OK))
        App.Manager.CreateNew()
        ' A fresh manager reads the file back and finds D-1, so the refused save wrote nothing.
        Dim Again As CaseManager = NewCase()
        Again.LoadFile(FileName)
        Assert.Equal("D-1", Again.GeneralInfoBO.CaseNo)
        Again.CreateNew()
    End Sub

    <Fact>
    Public Sub Exit_Cancelled_StaysOpen()
        App.Manager.GeneralInfoBO.CaseNo = "E-1"
        ' Cancel at the save prompt stops the exit: the form stays visible and the unsaved change
        ' is kept.
        Assert.Equal(New String() {"Save: Do you want to save changes?"}, App.Click("Exit", DialogResult.Cancel))
        Assert.True(App.Form.Visible)
        Assert.Equal("E-1", App.Manager.GeneralInfoBO.CaseNo)
    End Sub
    <Fact>
    Public Sub Print_NoFormTicked_AsksForOne_PreviewMergesTheChosenForms_LinesInScreenOrder_EachFormOnANewPage()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 4000, 2000, 100)
        App.Manager.GeneralInfoBO.CaseNo = "P-1"
        Using Options As New ElbeZa.SupportAZ.Print.frmPrintOptions
            Options.Show()
            Using Catcher As New DialogCatcher(DialogResult.OK)
                ' With no form ticked, Preview refuses with a message.
                DirectCast(Options.Controls.Find("btnPreview", True)(0), Button).PerformClick()
                Assert.Equal(New String() {": Please select atleast one form to print."}, Catcher.Shown.ToArray)
            End Using
        End Using
        ' Four forms are ticked on the shared PrintBO, and both attorney notes must appear in the
        ' merged text.
        App.Manager.PrintBO.ChildSupportWS = True
        App.Manager.PrintBO.SupportWSAlerts = True
        App.Manager.PrintBO.TimeLog = True
        App.Manager.PrintBO.InternalCaseNotes = True
        App.Manager.AttorneyInfoBO.Notes = "Firm note"
        App.Manager.OtherAttorneyBO.Notes = "Opposing note"
        ' The preview builds one document from the ticked forms. Its text is read from the TX
        ' TextControl found inside the shown form.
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
        Assert.Contains("Firm note", Text)
        Assert.Contains("Opposing note", Text)
        ' Each line's caption with its own figures, in the screen's order.
        Dim Lines As List(Of String) = Text.Split(ChrW(10)).Select(Function(l) System.Text.RegularExpressions.Regex.Replace(l, "[\s\f]+", " ").Trim()).ToList
        ' Row joins a caption with the father's figure and then the mother's, each as whole
        ' dollars such as $1,234.
        Dim Row As Func(Of String, Integer, Integer, String) = Function(Caption, f, m) Caption & " " & Format(f, "$#,##0") & " " & Format(m, "$#,##0")
        Dim Expected() As String = {"3. Basic child support obligation " & Format(ws.WSCommon.CombindBasicSupportAmt, "$#,##0"), _
            Row("8. Adjustments subtotal", ws.Husband.AdjSubTotal, ws.Wife.AdjSubTotal), Row("9. Preliminary support amount", ws.Husband.PreliminarySupportAmount, ws.Wife.PreliminarySupportAmount), _
            Row("10. Equal share support amount", ws.Husband.EqlShareSupAmt, ws.Wife.EqlShareSupAmt), Row("11. Support amount", ws.Husband.GuidLineSupportAmt, ws.Wife.GuidLineSupportAmt), _
            "12a. Self-support reserve amount " & Format(ws.WSCommon.SelfSupportReserveAmt, "$#,##0"), Row("13. Child support to be ordered", ws.Husband.SupportToBeOrder, ws.Wife.SupportToBeOrder)}
        ' Only lines whose first word is one of the expected numbers (3., 8. through 13.) are
        ' kept. The equality therefore checks each line's figures and that these lines come in
        ' screen order.
        Assert.Equal(Expected, Lines.Where(Function(l) Expected.Any(Function(x) l.StartsWith(x.Split(" "c)(0) & " "))).ToArray)
        For Each Title As String In New String() {"Time Log", "Support Worksheet Alerts", "Internal Case Notes"}
            ' Each of these titles follows a form feed, so each of these forms starts on a new
            ' page.
            Assert.Contains(ChrW(12) & Title, Text)
        Next
        ' The worksheet and alerts ticks are cleared on the shared PrintBO.
        App.Manager.PrintBO.ChildSupportWS = False
        App.Manager.PrintBO.SupportWSAlerts = False
    End Sub

    ''' <summary>
    ''' Searches the control tree depth first for the first TX TextControl; returns Nothing if there
    ''' is none.
    ''' </summary>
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
        ' Start raises no dialog and is disabled while the timer runs.
        Assert.Empty(App.Click("Start"))
        Assert.False(App.MenuItem("Start").Enabled)
        ' Stop shows the time-spent detail, answered OK. This adds one row stamped with the
        ' current Windows user name, and Start is enabled again.
        Dim Shown() As String = App.Click("Stop", DialogResult.OK)
        Assert.Equal(New String() {"Time Spent: frmTimerDetail"}, Shown)
        Assert.Equal(Rows + 1, App.Manager.TimerBO.GetDataView().Count)
        Assert.Equal(Environment.UserName, App.Manager.TimerBO.GetDataView()(Rows)("UserName"))
        Assert.True(App.MenuItem("Start").Enabled)
        Assert.Single(App.Click("Log", DialogResult.Cancel))
    End Sub

    <Fact>
    Public Sub TimeLog_DeleteButton_RemovesTheEntryOfItsRow()
        For Each Text As String In New String() {"first", "second"}
            App.Manager.TimerBO.AddNew()("Description") = Text
        Next
        Using Log As New ElbeZa.SupportAZ.GUI.Forms.frmTimer
            Log.Show()
            Dim Grid As DataGridView = AllControls(Log).OfType(Of DataGridView).First()
            ' The row is found by its description because the grid's order need not match the
            ' order of adding.
            Dim Row As Integer = Enumerable.Range(0, Grid.Rows.Count).First(Function(i) CStr(Grid.Rows(i).Cells("Description").Value) = "second")
            ' A click on the row's delete button: the cell becomes current, then its button is pressed.
            Grid.CurrentCell = Grid.Rows(Row).Cells("Delete")
            Using Catcher As New DialogCatcher(DialogResult.Yes)
                ' A button cell has no PerformClick, so the grid's protected OnCellContentClick is
                ' called through reflection with the Delete column and the row, as a click on the
                ' button would.
                GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                    .Invoke(Grid, New Object() {New DataGridViewCellEventArgs(Grid.Columns("Delete").Index, Row)})
                ' Answering Yes to the confirmation deletes the entry from the timer data, which
                ' is checked after the form closes.
                Assert.Equal(New String() {"Delete: Delete selected record. Continue?"}, Catcher.Shown.ToArray)
            End Using
        End Using
        Dim Left As List(Of String) = App.Manager.TimerBO.GetDataView().Cast(Of DataRowView).Select(Function(r) CStr(r("Description"))).ToList
        Assert.Contains("first", Left)
        Assert.DoesNotContain("second", Left)
    End Sub

    <Fact>
    Public Sub AssetsGrids_AddNewAndDelete_InTheirOwnGroup()
        Dim Assets As Asset = App.Manager.AssetDebt.Assets
        ' The stock and bond count is noted to show that adding and deleting bank rows leaves
        ' other groups alone.
        Dim Others As Integer = Assets.GetDataView(AssetGroup.StockBond).Count
        Using Host As New Form
            Dim Page As New ucAssets()
            Host.Controls.Add(Page)
            Host.Show()
            Page.RefreshControl()
            ' DoEvents lets the shown page finish filling its grids before they are searched.
            System.Windows.Forms.Application.DoEvents()
            ' The bank grid's host is the ucAssetDebt whose tool strip's first item caption begins
            ' with "1.".
            Dim Banks As ucAssetDebt = AllControls(Page).OfType(Of ucAssetDebt).First(Function(c) AllControls(c).OfType(Of ToolStrip).First().Items(0).Text.StartsWith("1."))
            Dim Grid As DataGridView = AllControls(Banks).OfType(Of DataGridView).First()
            Dim Count As Integer = Assets.GetDataView(AssetGroup.BankCD).Count
            Assert.Equal(Count, Grid.Rows.Count)
            ' Mono's PerformClick raises no ItemClicked: the tool strip is told of the click.
            Dim Strip As ToolStrip = AllControls(Banks).OfType(Of ToolStrip).First()
            GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Strip, {New ToolStripItemClickedEventArgs(Strip.Items("Add"))})
            System.Windows.Forms.Application.DoEvents()
            ' Add adds one row to the bank group's data and one to its grid.
            Assert.Equal(Count + 1, Assets.GetDataView(AssetGroup.BankCD).Count)
            Assert.Equal(Count + 1, Grid.Rows.Count)
            Dim Bank As DataView = Assets.GetDataView(AssetGroup.BankCD)
            ' Bank(1) needs two rows in the view, so the bank group must already hold a row before
            ' Add.
            Bank(0)("Description") = "Bank A"
            Bank(1)("Description") = "Bank B"
            Dim Row As Integer = Enumerable.Range(0, Grid.Rows.Count).First(Function(i) CStr(Grid.Rows(i).Cells("Description").Value) = "Bank B")
            Grid.CurrentCell = Grid.Rows(Row).Cells("Delete")
            Using Catcher As New DialogCatcher(DialogResult.Yes)
                GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                    .Invoke(Grid, New Object() {New DataGridViewCellEventArgs(Grid.Columns("Delete").Index, Row)})
                Assert.Equal(New String() {"Delete: Delete selected record. Continue?"}, Catcher.Shown.ToArray)
            End Using
        End Using
        ' Only Bank B is gone, and the stock and bond group keeps its count.
        Dim Left As List(Of String) = Assets.GetDataView(AssetGroup.BankCD).Cast(Of DataRowView).Select(Function(r) CStr(r("Description"))).ToList
        Assert.Contains("Bank A", Left)
        Assert.DoesNotContain("Bank B", Left)
        Assert.Equal(Others, Assets.GetDataView(AssetGroup.StockBond).Count)
    End Sub

    <Fact>
    Public Sub Help_MissingFilesAreReported_UpdateNeedsConfirmation_About()
        ' Neither the PDF manual nor the help file is found in the test run, so each menu shows
        ' one not-found message.
        Dim Shown() As String = App.Click("PDFUsersManual", DialogResult.OK)
        Assert.Single(Shown)
        Assert.EndsWith("EzSupport - AZ User Manual.pdf file not found.", Shown(0))
        Shown = App.Click("How Do I", DialogResult.OK)
        Assert.Single(Shown)
        Assert.EndsWith(".chm file not found.", Shown(0))
        ' A demo install asks to close, then finds no update and stays open.
        Assert.Equal(New String() {"Update Download: To download update, EzSupport-AZ needs to be closed." & vbCrLf & "Do you want to continue?"}, _
                     App.Click("Download Update", DialogResult.Yes))
        ' After Yes, no update is found and the form stays open.
        Assert.True(App.Form.Visible)
        Assert.Equal(New String() {"About EzSupport-AZ: About"}, App.Click("About", DialogResult.OK))
    End Sub

    <Fact>
    Public Sub DefaultSettings_FromTheToolsMenu_UnchangedClosesWithoutAsking_ZipOnTheStateRowIsSaved()
        ' Cancelled with no changes, the dialog closes without a save prompt; the only entry is
        ' the dialog itself.
        Assert.Equal(New String() {"Default Settings: frmDefaultSettings"}, App.Click("Default Settings", DialogResult.Cancel))
        ' The attorney name read through a fresh DefaultSettings is unchanged, so Cancel saved
        ' nothing.
        Assert.Equal("Jane Lawyer", New DefaultSettings().AttName)
        Using Dialog As New ElbeZa.SupportAZ.GUI.frmDefaultSettings(False, DefSettingsTabs.No_Local)
            Dialog.Show()
            ' Only bound text boxes are kept, and State and Zip are told apart by the field each
            ' is bound to.
            Dim Boxes As List(Of TextBox) = AllControls(Dialog).OfType(Of TextBox).Where(Function(t) t.DataBindings("Text") IsNot Nothing).ToList
            Dim State As TextBox = Boxes.First(Function(t) t.DataBindings("Text").BindingMemberInfo.BindingField = "State")
            Dim Zip As TextBox = Boxes.First(Function(t) t.DataBindings("Text").BindingMemberInfo.BindingField = "Zip")
            ' Zip sits on the State row, to its right.
            Assert.Equal(State.Top, Zip.Top)
            Assert.True(Zip.Left > State.Right)
            Zip.Text = "85201"
            ' Save stores the bound Zip, which is read back through a new DefaultSettings.
            Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "&Save").PerformClick()
        End Using
        Assert.Equal("85201", New DefaultSettings().Address.Zip)
    End Sub

    <Fact>
    Public Sub ExplorerGroupOrViewMenu_ShowsThatPage_CaptionNamesWhoPays()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 4000, 2000, 100)
        App.MenuItem("ElbeZa.SupportAZ.ChildSupportWorksheets").PerformClick()
        Dim Shown As List(Of String) = App.Texts(App.Form)
        Assert.Contains("Main Worksheet", Shown)
        ' The worksheet caption names the paying parent and the amount to be ordered, in whole
        ' dollars with separators.
        Assert.Contains(Shown, Function(t) t.Contains("(Support Pay By Husband $" & Format(ws.Husband.SupportToBeOrder, "#,##0") & ")"))
        App.MenuItem("ElbeZa.SupportAZ.Finances").PerformClick()
        Assert.Contains("Children's Expenses", App.Texts(App.Form))
        App.MenuItem("ElbeZa.SupportAZ.SupportOrder").PerformClick()
        Assert.Contains("Support Modification", App.Texts(App.Form))
        ' Ending on Case Info leaves that page on show for the next test.
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        Assert.Contains("Misc Values", App.Texts(App.Form))
    End Sub
    <Fact>
    Public Sub PageOnShow_PickedOnItsTab_ShowsTheOpenedCase_UnderItsOwnCaption()
        Dim FileName As String = CaseFile("shown.cis", "S-1")
        App.MenuItem("ElbeZa.SupportAZ.ChildSupportWorksheets").PerformClick()
        ' The Case Info tab is picked on the tab control itself rather than through its menu item.
        Dim Pages = AllControls(App.Form).OfType(Of Infragistics.Win.UltraWinTabControl.UltraTabControl).First(Function(t) t.Tabs.Exists("ElbeZa.SupportAZ.CaseInfo"))
        Pages.SelectedTab = Pages.Tabs("ElbeZa.SupportAZ.CaseInfo")
        Dim Recent As Infragistics.Win.UltraWinToolbars.ListTool = DirectCast(App.MenuItem("RecentFiles"), Infragistics.Win.UltraWinToolbars.ListTool)
        Recent.ListToolItems.Add(FileName, FileName)
        ' Showing the worksheet page marks the new case as changed, so opening a file asks to
        ' save; No drops it.
        Using New DialogCatcher(DialogResult.No)
            Recent.DropDownItems(FileName).PerformClick()
        End Using
        Assert.Contains("S-1", App.Texts(Tabs("General")))
        ' No caption on the form names a paying parent, so the caption on show belongs to Case
        ' Info and not to the worksheet page.
        Assert.DoesNotContain(App.Texts(App.Form), Function(t) t.Contains("(Support Pay By"))
    End Sub

    <Fact>
    Public Sub CaseInfoGeneral_CountyIsStoredAndShownByName()
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        App.Manager.GeneralInfoBO.County = "Maricopa"
        ' RefreshControl reloads the Case Info tabs from the changed BO.
        AllControls(App.Form).OfType(Of CaseInfoTabs).First().RefreshControl()
        Dim County As ComboBox = AllControls(Tabs("General").TabPages(0)).OfType(Of ComboBox).First()
        Assert.Equal("Maricopa", County.Text)
        County.SelectedIndex = County.FindStringExact("Coconino")
        ' WriteValue pushes the pick into the BO at once, and the county is stored by its name.
        County.DataBindings(0).WriteValue()
        Assert.Equal("Coconino", App.Manager.GeneralInfoBO.County)
    End Sub

    <Fact>
    Public Sub CountyList_OffersTheFifteenArizonaCountiesOnly()
        ' Rows with an empty description are dropped before counting; exactly fifteen remain.
        Dim Counties As String() = NewProvider().GetCountyList().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Description"))).Where(Function(d) d <> "").ToArray
        Assert.DoesNotContain("Belknap", Counties)
        Assert.Equal(15, Counties.Length)
    End Sub

    <Fact>
    Public Sub CaseInfoChildren_AddMakesAChildOfThatGrid_KeysNotShown()
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        Dim Page As TabPage = Tabs("Children").TabPages("Children")
        Tabs("Children").SelectedTab = Page
        ' The last Add on the page belongs to the last grid. The new child goes into ChildrenBO's
        ' Wife group and is that grid's only row.
        AllControls(Page).OfType(Of Button).Last(Function(b) b.Text = "Add").PerformClick()
        Dim Grid As DataGridView = AllControls(Page).OfType(Of DataGridView).Last()
        Assert.Equal(1, App.Manager.ChildrenBO.GetDataView(ChildParty.Wife).Count)
        Assert.Equal(1, Grid.Rows.Count)
        ' No visible column's name ends in ID, so the key columns stay hidden.
        Assert.DoesNotContain(Grid.Columns.Cast(Of DataGridViewColumn), Function(c) c.Visible AndAlso c.Name.EndsWith("ID"))
    End Sub

    <Fact>
    Public Sub CaseInfoChildren_ADateThatReordersTheGrid_StaysWithItsChild()
        For Each Child As String() In {New String() {"Ben", "06/01/2010"}, New String() {"Eve", "11/02/2015"}}
            ' The children are added straight to ChildrenBO; ChildrenGrid refreshes the page so
            ' the grid shows them.
            Dim Row As DataRow = App.Manager.ChildrenBO.AddNew(ChildParty.Husand)
            Row("FName") = Child(0)
            Row("Date of Birth") = CDate(Child(1))
        Next
        Dim Grid As DataGridView = ChildrenGrid(False)
        ' Ben's date typed later than Eve's, then a click on Eve's row.
        Grid.CurrentCell = Grid.Rows(0).Cells("Date of Birth")
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = "01/01/2020"
        ' Moving to the other row commits Ben's date. The grid then orders by date of birth, and
        ' Ben's row takes his new date to second place.
        Grid.CurrentCell = Grid.Rows(1).Cells("FName")
        Assert.Equal(New String() {"Eve 11/2/2015", "Ben 1/1/2020"}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("FName").Value & " " & CDate(r.Cells("Date of Birth").Value).ToShortDateString).ToArray)
    End Sub

    <Fact>
    Public Sub CaseInfoChildren_TypingOnAcrossARowWhoseDateMovesIt_GoesIntoThatChild()
        Dim Row As DataRow = App.Manager.ChildrenBO.AddNew(ChildParty.Wife)
        Row("FName") = "Cal"
        Row("Date of Birth") = CDate("02/02/2011")
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        Dim Page As TabPage = Tabs("Children").TabPages("Children")
        Tabs("Children").SelectedTab = Page
        ' Add puts the new, dateless child on row 0, ahead of Cal.
        AllControls(Page).OfType(Of Button).Last(Function(b) b.Text = "Add").PerformClick()
        Dim Grid As DataGridView = AllControls(Page).OfType(Of DataGridView).Last()
        ' Dan's date, later than Cal's, then his ResideWith, then a click on Cal's row.
        For Each Cell As String() In {New String() {"FName", "Dan"}, New String() {"Date of Birth", "03/03/2015"}, New String() {"ResideWith", "Mother"}}
            ' All three cells are reached through Rows(0). The expected "Dan Mother" shows that
            ' the ResideWith typed after Dan's later date still reaches Dan and not Cal.
            Grid.CurrentCell = Grid.Rows(0).Cells(Cell(0))
            Grid.BeginEdit(True)
            Grid.EditingControl.Text = Cell(1)
        Next
        ' Clicking Rows(1), Cal's row, leaves Dan's row, and the two end up in date order.
        Grid.CurrentCell = Grid.Rows(1).Cells("FName")
        Assert.Equal(New String() {"Cal ", "Dan Mother"}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("FName").Value & " " & r.Cells("ResideWith").Value).ToArray)
    End Sub

    <Fact>
    Public Sub CaseInfoChildren_RejectedValuesCorrectedInARowWhoseDateMovesIt_GoIntoThatChild()
        For Each Child As String() In {New String() {"Ann", "01/01/2009"}, New String() {"Cal", "02/02/2011"}, New String() {"Eve", "03/03/2013"}}
            Dim Row As DataRow = App.Manager.ChildrenBO.AddNew(ChildParty.Wife)
            Row("FName") = Child(0)
            Row("Date of Birth") = CDate(Child(1))
        Next
        Dim Grid As DataGridView = ChildrenGrid(True)
        ' Cal's date typed abc and Tab (the cell keeps it), corrected to a date later than Eve's and Tab,
        ' then his Sex typed x and Tab, corrected to 2 and Tab, then a click on Ann's row.
        Grid.CurrentCell = Grid.Rows(1).Cells("Date of Birth")
        ' Each pair is the text typed and the cell moved to next. A rejected text (abc, then x)
        ' keeps the cell in edit mode, so the correction is typed without a new BeginEdit.
        ' DoEvents lets pending messages run between steps.
        For Each Typed As String() In {New String() {"abc", "Sex"}, New String() {"04/04/2016", "Sex"}, New String() {"x", "Race"}, New String() {"2", "Race"}}
            If Not Grid.IsCurrentCellInEditMode Then Grid.BeginEdit(True)
            Grid.EditingControl.Text = Typed(0)
            Grid.CurrentCell = Grid.Rows(1).Cells(Typed(1))
            System.Windows.Forms.Application.DoEvents()
        Next
        ' Clicking Ann's row commits Cal's row. It sorts last by its 2016 date with Sex 2, while
        ' Ann and Eve keep Sex 0.
        Grid.CurrentCell = Grid.Rows(0).Cells("FName")
        Assert.Equal(New String() {"Ann 0 1/1/2009", "Eve 0 3/3/2013", "Cal 2 4/4/2016"}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("FName").Value & " " & r.Cells("Sex").Value & " " & CDate(r.Cells("Date of Birth").Value).ToShortDateString).ToArray)
    End Sub

    <Fact>
    Public Sub CaseInfoChildren_AValueRejectedAgainBeforeTheGridIsDone_TheRowKeepsItsTypedValues()
        Dim Row As DataRow = App.Manager.ChildrenBO.AddNew(ChildParty.Wife)
        Row("FName") = "Ivy"
        Row("LName") = "Other"
        Dim Grid As DataGridView = ChildrenGrid(True)
        ' Ivy's LName typed Othery and Tab, her date qqq and Tab (the cell keeps it), rejected again (as a scroll does)
        ' before the grid is done, then corrected and Tab.
        Grid.CurrentCell = Grid.Rows(0).Cells("LName")
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = "Othery"
        ' Moving to the date cell commits Othery to LName.
        Grid.CurrentCell = Grid.Rows(0).Cells("Date of Birth")
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = "qqq"
        Grid.CurrentCell = Grid.Rows(0).Cells("ResideWith")
        ' qqq is refused twice: on the move to ResideWith, and again on the move to Sex before the
        ' grid is done with the first refusal.
        Grid.CurrentCell = Grid.Rows(0).Cells("Sex")
        System.Windows.Forms.Application.DoEvents()
        ' The date cell is still being edited, so the correction is typed into its editor without
        ' BeginEdit.
        Grid.EditingControl.Text = "05/05/2010"
        Grid.CurrentCell = Grid.Rows(0).Cells("ResideWith")
        System.Windows.Forms.Application.DoEvents()
        ' EndEdit commits any edit still open before the DataRow is read.
        Grid.EndEdit()
        ' Both the earlier LName and the corrected date reached the child's row.
        Assert.Equal("Othery 5/5/2010", Row("LName") & " " & CDate(Row("Date of Birth")).ToShortDateString)
    End Sub

    <Fact>
    Public Sub CaseInfoChildren_ARowClickedWhileTheRowLeftMoves_TakesTheTypingForTheChildShownThere()
        Dim Row As DataRow = App.Manager.ChildrenBO.AddNew(ChildParty.Wife)
        Row("FName") = "Ann"
        Row("Date of Birth") = CDate("01/01/2010")
        ' The two dateless children come before Ann in the grid, so the first empty row is row 0.
        App.Manager.ChildrenBO.AddNew(ChildParty.Wife)
        App.Manager.ChildrenBO.AddNew(ChildParty.Wife)
        Dim Grid As DataGridView = ChildrenGrid(True)
        ' Cal and a date later than Ann's typed in the first empty row, then a click on the second one and Eve typed.
        For Each Cell As String() In {New String() {"0", "FName", "Cal"}, New String() {"0", "Date of Birth", "02/02/2011"}, New String() {"1", "FName", "Eve"}}
            Grid.CurrentCell = Grid.Rows(CInt(Cell(0))).Cells(Cell(1))
            ' DoEvents after each click lets the grid finish with the row it left, including a
            ' move by date, before typing starts.
            System.Windows.Forms.Application.DoEvents()
            Grid.BeginEdit(True)
            Grid.EditingControl.Text = Cell(2)
        Next
        Grid.EndEdit()
        ' Eve went into the other empty child, which has no date and stays first; Cal's 2011 date
        ' puts him after Ann.
        Assert.Equal(New String() {"Eve", "Ann", "Cal"}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FName").Value)).ToArray)
    End Sub

    <Fact>
    Public Sub CaseInfoChildren_AddClickedMidEdit_TheGridTakesTypingAgain()
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        Dim Page As TabPage = Tabs("Children").TabPages("Children")
        Tabs("Children").SelectedTab = Page
        Dim Add As Button = AllControls(Page).OfType(Of Button).First(Function(b) b.Text = "Add")
        Dim Grid As DataGridView = AllControls(Page).OfType(Of DataGridView).First()
        Add.PerformClick()
        Grid.Focus()
        Grid.CurrentCell = Grid.Rows(0).Cells("Date of Birth")
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = "06/01/2010"
        ' A click on Add while the date is typed (the button is selected, then clicked), then a click on the new row.
        Add.Select()
        Add.PerformClick()
        Grid.Select()
        ' Selecting the grid after the mid-edit Add gives it focus again.
        Assert.True(Grid.Focused)
        ' The date typed before Add was committed to the first child, which now sits on row 1
        ' below the new row.
        Assert.Equal(CDate("06/01/2010"), Grid.Rows(1).Cells("Date of Birth").Value)
    End Sub

    ''' <summary>Case Info > Children shown again with the case's children: its grid of this relationship, or of other relationships.</summary>
    Private Function ChildrenGrid(ByVal OtherRelationships As Boolean) As DataGridView
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        ' RefreshControl reloads the tabs, so children added straight to ChildrenBO appear in the
        ' grids.
        AllControls(App.Form).OfType(Of CaseInfoTabs).First().RefreshControl()
        Dim Page As TabPage = Tabs("Children").TabPages("Children")
        Tabs("Children").SelectedTab = Page
        Dim Grids As IEnumerable(Of DataGridView) = AllControls(Page).OfType(Of DataGridView)()
        ' The page holds two grids: the first for this relationship, the last for other
        ' relationships.
        Return If(OtherRelationships, Grids.Last(), Grids.First())
    End Function

    ''' <summary>The tab control of the page on show whose pages include this caption.</summary>
    Private Function Tabs(ByVal Caption As String) As TabControl
        ' Hidden pages may hold tab controls with the same captions, so only a visible one is
        ' taken; First throws if none matches.
        Return AllControls(App.Form).OfType(Of TabControl).First(Function(t) t.Visible AndAlso t.TabPages.Cast(Of TabPage).Any(Function(p) p.Text = Caption))
    End Function

    ''' <summary>
    ''' Returns every descendant depth first, each control before its own children. The list is
    ''' built at once, so controls added later are not in it.
    ''' </summary>
    Private Shared Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Dim All As New List(Of Control)
        For Each Child As Control In Parent.Controls
            All.Add(Child)
            All.AddRange(AllControls(Child))
        Next
        Return All
    End Function

    Private Sub ClickButton(ByVal Key As String)
        ' Presses the main toolbar item with this key, such as the NextTab and PreviousTab page
        ' buttons.
        App.Toolbar.Items(Key).PerformClick()
    End Sub

    <Fact>
    Public Sub PagesPreviousNext_MoveBetweenSections_CaseInfoEditsAreSavedWithTheCase()
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        Dim CaseTabs As TabControl = Tabs("Wife/Mother")
        CaseTabs.SelectedIndex = 0
        ' From General, NextTab selects Wife/Mother.
        ClickButton("NextTab")
        Assert.Equal("Wife/Mother", CaseTabs.SelectedTab.Text)
        Dim FirstName As TextBox = AllControls(CaseTabs.SelectedTab).OfType(Of TextBox).First()
        FirstName.Text = "Mary"
        ' WriteValue pushes the typed first name into WifeInfoBO without leaving the box.
        FirstName.DataBindings("Text").WriteValue()
        ClickButton("PreviousTab")
        ' The second PreviousTab, already on General, stays there.
        ClickButton("PreviousTab")
        Assert.Equal("General", CaseTabs.SelectedTab.Text)
        Assert.Equal("Mary", App.Manager.WifeInfoBO.Name1)
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "aztests", "caseinfo.cis")
        ' SaveFile is called on the manager directly, not through the Save menu the demo refuses;
        ' a fresh manager reads the name back.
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
        ' Debts is the last Finances tab, and NextTab does not wrap past it.
        ClickButton("NextTab")
        Assert.Equal("Debts", FinTabs.SelectedTab.Text)
        App.MenuItem("ElbeZa.SupportAZ.SupportOrder").PerformClick()
        Dim OrderTabs As TabControl = Tabs("Support Modification")
        ' From Support Order, NextTab reaches Support Modification and PreviousTab returns.
        ClickButton("NextTab")
        Assert.Equal("Support Modification", OrderTabs.SelectedTab.Text)
        ClickButton("PreviousTab")
        Assert.Equal("Support Order", OrderTabs.SelectedTab.Text)
    End Sub

    <Fact>
    Public Sub CalcButton_AtTheRightEdgeOfTheAmount_PeriodicAmountsGiveTheMonthlyAmount()
        Dim Amount As SupportAZCalcAmount = App.Manager.DefaultWorkSheet.Husband.Income.Salaries_Wages_Commissions
        Amount.Weekly.Amount = 100
        Amount.Annually.Amount = 1200
        App.MenuItem("ElbeZa.SupportAZ.ChildSupportWorksheets").PerformClick()
        Tabs("Income").SelectedTab = Tabs("Income").TabPages.Cast(Of TabPage).First(Function(p) p.Text = "Income")
        ' Only the amount controls on show are checked.
        Dim Amounts As List(Of ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount) = AllControls(App.Form).OfType(Of ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount).Where(Function(c) c.Visible).ToList
        Assert.NotEmpty(Amounts)
        ' The mouse at the right edge of each amount reaches its Calc button.
        Assert.All(Amounts, Sub(c) Assert.IsType(Of Button)(c.GetChildAtPoint(New Point(c.Width - 3, 10))))
        Dim Ctl As Control = Amounts.First(Function(c) c.Name = "uccSalaries_F")
        Using Catcher As New DialogCatcher(DialogResult.OK)
            ' The Calc button opens the amount calculator, answered OK.
            DirectCast(Ctl.GetChildAtPoint(New Point(Ctl.Width - 3, 10)), Button).PerformClick()
            Assert.Equal(New String() {"Calc: frmCalcAmount"}, Catcher.Shown.ToArray)
        End Using
        ' 100 a week is 434.81 a month, 1,200 a year 100.
        Assert.Equal(535L, Amount.GetAmount)
        ' Salary is the only income set, so the father's gross income is that monthly 535.
        Assert.Equal(535, App.Manager.DefaultWorkSheet.Husband.GrossIncome)
        ' The tests after start on Case Info (a new case shown on the worksheet page is marked changed).
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
    End Sub

    <Fact>
    Public Sub EndNoteAndDebtDetails_AreKeptWithTheCase()
        Using Note As New frmEndNote
            ' init takes the note's key, under which Save stores the text in EndNotes.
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
            ' OK closes the dialog with OK and adds the detail as a row in the Debts group.
            Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "&OK").PerformClick()
            Assert.Equal(DialogResult.OK, Dialog.DialogResult)
        End Using
        Assert.Contains(App.Manager.AssetDebt.Debts.GetDataView(DebtGroup.Debts).Cast(Of DataRowView), Function(r) CStr(r("Description")) = "Car loan")
    End Sub

    <Fact>
    Public Sub AssetDetails_OKUnchanged_KeepsCategoryOwnershipAndStatus()
        Dim Row As DataRow = App.Manager.AssetDebt.Assets.AddNew(AssetGroup.StocksBonds)
        ' TitleID and StatusID are stored as enum numbers. The dialog shows them as W and
        ' Estimated, and the StocksBonds group as Investments.
        Row("Description") = "Bonds" : Row("TitleID") = ALPartyType.Wife : Row("StatusID") = ALStatusType.Estimated
        ' The detail is found through the row's AssetDebtID.
        Using Dialog As New frmAssetDetail(New AssetDetail(CType(Row("AssetDebtID"), Guid)))
            Dialog.init(True)
            Dialog.Show()
            Assert.Equal(New String() {"Investments", "W", "Estimated"}, Dialog.Controls.OfType(Of ComboBox).Select(Function(c) c.Text).ToArray)
            Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "&OK").PerformClick()
        End Using
        Dim Bonds As DataRowView = App.Manager.AssetDebt.Assets.GetDataView(AssetGroup.StocksBonds).Cast(Of DataRowView).Single(Function(r) r("Description").ToString = "Bonds")
        ' OK with nothing changed writes back the same title and status numbers.
        Assert.Equal(New Integer() {ALPartyType.Wife, ALStatusType.Estimated}, New Integer() {CInt(Bonds("TitleID")), CInt(Bonds("StatusID"))})
    End Sub
    <Fact>
    Public Sub DebtDetail_AmountSetToNothing_IsRefusedAsNotNumeric_OldAmountKept()
        Dim Debt As New DebtDetail With {.TotalOwed = 1000}
        ' Assigning Nothing throws a plain Exception with this message, and TotalOwed keeps 1000.
        Assert.Equal("Value must be numeric.", Assert.Throws(Of Exception)(Sub() Debt.TotalOwed = Nothing).Message)
        Assert.Equal(1000, Debt.TotalOwed)
    End Sub

    <Fact>
    Public Sub ParentingDaysButton_OvernightCalculator_OtherParentGetsTheRest()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 4000, 2000, 0)
        ' One full day a week gives 52 overnights a year.
        ws.Husband.Overnight.Weekly12to24hr = 1
        Using Host As New Form
            Dim Page As New ElbeZa.SupportAZ.GUI.Controls.CaseInfo(ws)
            Host.Controls.Add(Page)
            Host.Show()
            Using Catcher As New DialogCatcher(DialogResult.OK)
                ' The button opens the overnight calculator, the only dialog, answered OK.
                DirectCast(Page.Controls.Find("btnParentingDays_F", True)(0), Button).PerformClick()
                Assert.Single(Catcher.Shown)
            End Using
        End Using
        Assert.Equal(52, ws.Husband.NumOfOverNights)
        ' The mother gets the rest of the year: 365 − 52 = 313.
        Assert.Equal(365 - 52, ws.Wife.NumOfOverNights)
    End Sub

    <Fact>
    Public Sub WorksheetLabelsAndTableBoxes_FollowTheWorksheet_OvernightTotalsFollowTheEntries()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 5000, 3000, 0)
        Using Host As New Form
            Dim Basic As New ElbeZa.SupportAZ.GUI.Controls.CaseInfo(ws), Main As New MainWorksheet(ws)
            Host.Controls.AddRange(New Control() {Basic, Main})
            Host.Show()
            ' Both pages are marked active before the worksheet changes they are expected to show.
            Basic.IsControlActive = True
            Main.IsControlActive = True
            Using Dialog As New ElbeZa.SupportAZ.GUI.Forms.frmOvernight(ws.Husband)
                Dialog.Show()
                ' Three full days a week (156 nights) and 44 more, each written as its box is left.
                For Each Entry As String() In {New String() {"uneWeekly12to24hr", "3"}, New String() {"uneAddAnnual", "44"}}
                    Dim Box As Control = Dialog.Controls.Find(Entry(0), True)(0)
                    Box.Text = Entry(1)
                    ' WriteValue pushes each entry into the father's overnight data as if the box
                    ' were left, and the totals are recomputed.
                    Box.DataBindings("Text").WriteValue()
                Next
                ' 3 full days × 52 weeks = 156, and adding 44 gives a year's total of 200.
                Assert.Equal("156", Dialog.Controls.Find("uneWeekly12to24Total", True)(0).Text)
                Assert.Equal("200", Dialog.Controls.Find("uneTotal", True)(0).Text)
                DirectCast(Dialog.Controls.Find("btnOK", True)(0), Button).PerformClick()
            End Using
            ' With 200 of 365 nights, the father is the custodial parent on both pages.
            Assert.Equal("Father", Basic.Controls.Find("txtCostodialParentIs", True)(0).Text)
            Assert.Equal("Father", Main.Controls.Find("txtCostodialparentis", True)(0).Text)
            ' The noncustodial count shown is the rest of the year: 365 − 200 = 165.
            Assert.Equal("165", Main.Controls.Find("lblNCPOvernight", True)(0).Text)
            Dim TableA As CheckBox = DirectCast(Main.Controls.Find("chkTableA", True)(0), CheckBox)
            ' Ticking Table B sets the worksheet flag and clears Table A, so the two are
            ' exclusive.
            DirectCast(Main.Controls.Find("chkTableB", True)(0), CheckBox).Checked = True
            Assert.True(ws.WSCommon.PTTableBFlag)
            Assert.False(TableA.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub MainWorksheetChildCounts_FollowTheWorksheet()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 5000, 3000, 0)
        Using Host As New Form
            Dim Main As New MainWorksheet(ws)
            Host.Controls.Add(Main)
            Host.Show()
            Main.IsControlActive = True
            ws.BasicInfo.ChildThisGuidelines.Amount = 7
            ws.BasicInfo.ChildThisGuidelinesOver12.Amount = 2
            ' Two worksheet amounts reach three boxes: the over-12 count of 2 shows in both
            ' uneNumOfChildInOver12 and uneNumOfChildrenOver12.
            Assert.Equal(New String() {"7", "2", "2"}, New String() {"uneNumOfChildInThisGuidlines", "uneNumOfChildInOver12", "uneNumOfChildrenOver12"}.Select(Function(n) Main.Controls.Find(n, True)(0).Text).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub BasicInfoNames_FollowCaseInfo_ATabWritesNoOldName()
        Using Host As New Form
            Dim Basic As New ElbeZa.SupportAZ.GUI.Controls.CaseInfo(App.Manager.DefaultWorkSheet)
            Host.Controls.Add(Basic)
            Host.Show()
            Basic.IsControlActive = True
            ' The names change in the case BOs after the page is active, and its boxes follow.
            App.Manager.HusbandInfoBO.Name1 = "Jon"
            App.Manager.WifeInfoBO.MiddleInitial = "Q"
            App.Manager.WifeInfoBO.Name2 = "Lee"
            Assert.Equal(New String() {"Jon", "Q", "Lee"}, New String() {"txtFirstName_F", "txtMiddleName_M", "txtLastName_M"}.Select(Function(n) Basic.Controls.Find(n, True)(0).Text).ToArray)
            ' Writing the box back pushes the name it now shows, so Name1 stays Jon.
            Basic.Controls.Find("txtFirstName_F", True)(0).DataBindings("Text").WriteValue()
            Assert.Equal("Jon", App.Manager.HusbandInfoBO.Name1)
        End Using
    End Sub

    <Fact>
    Public Sub BasicInfoAndMainWorksheetCaseFields_FollowCaseInfo_ATabWritesNoOldNumber()
        Using Host As New Form
            Dim Basic As New ElbeZa.SupportAZ.GUI.Controls.CaseInfo(App.Manager.DefaultWorkSheet), Main As New MainWorksheet(App.Manager.DefaultWorkSheet)
            Host.Controls.AddRange(New Control() {Basic, Main})
            Host.Show()
            Basic.IsControlActive = True
            Main.IsControlActive = True
            With App.Manager.GeneralInfoBO
                ' PetitionerIs 3 shows as Other in its combo.
                .CaseNo = "CV-A2" : .ATLASNo = "AT-2" : .County = "Pinal" : .PetitionerIs = 3 : .OtherName = "Zed"
            End With
            ' The case and ATLAS numbers appear on both pages.
            Assert.Equal(New String() {"CV-A2", "AT-2", "Pinal", "Other", "Zed", "CV-A2", "AT-2"}, New String() {"txtCaseNo", "txtATLASNo", "cboCounty", "cboPetitionerIs", "txtOtherName"}.Select(Function(n) Basic.Controls.Find(n, True)(0).Text).Concat({"txtCaseNo", "txtATLASNo"}.Select(Function(n) Main.Controls.Find(n, True)(0).Text)).ToArray)
            ' The box writes back CV-A2, the number it now shows.
            Basic.Controls.Find("txtCaseNo", True)(0).DataBindings("Text").WriteValue()
            Assert.Equal("CV-A2", App.Manager.GeneralInfoBO.CaseNo)
        End Using
    End Sub

    <Fact>
    Public Sub ChildCareDialog_TaxCreditOnAndOff()
        Dim ws As Worksheet = Worksheet(App.Manager, 1, 4000, 3000, 100)
        ws.Wife.ChildCare.ChildCareCost.Amount = 300
        ' A child care cost of 300 gives a tax credit of 50.
        Assert.Equal(50, ws.Wife.ChildCare.TaxCredit)
        Using Dialog As New GUI.Forms.frmChildCare(ws, 1)
            Dialog.Show()
            Dim Credit As CheckBox = DirectCast(Dialog.Controls.Find("chkChildTaxCreditCalc", True)(0), CheckBox)
            ' Unticking the credit sets it to 0, leaving the full 300 as the net child care cost.
            Credit.Checked = False
            Assert.Equal(0, ws.Wife.ChildCare.TaxCredit)
            Assert.Equal(300, ws.WSCommon.ComNetChildCareCosts)
            Credit.Checked = True
            ' Ticking it again restores the credit: 300 − 50 = 250.
            Assert.Equal(250, ws.WSCommon.ComNetChildCareCosts)
        End Using
    End Sub
End Class
