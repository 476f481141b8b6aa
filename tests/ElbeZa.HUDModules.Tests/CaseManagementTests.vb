Imports System.IO
Imports ElbeZa.HUD
Imports ElbeZa.HUD.DB
Imports Xunit

''' <summary>
''' Tools > Case Management (035) over the user database, with the HUD data provider registered
''' as the program registers it.
''' </summary>
Public Class CaseManagementTests

    ''' <summary>
    ''' The HUD data provider in the Registrar under its plugin ID, where the program's plugin list
    ''' puts it (the test runner's configuration names no plugin list, so it is added directly).
    ''' </summary>
    Friend Shared Sub RegisterProvider()
        ' Reflection reads the Registrar singleton's private plugins_ field. GetField gives
        ' Nothing if that field is renamed or made static, and the GetValue call then throws. The
        ' indexer assignment below replaces any earlier entry, so each test can call
        ' RegisterProvider again without a duplicate-key error.
        Dim plugins = CType(GetType(ElbeZa.Registrar).GetField("plugins_", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ElbeZa.Registrar.Instance()), Dictionary(Of String, ElbeZa.Plugin))
        plugins("ElbeZa.HUD.Data.DataProvider") = New ElbeZa.HUD.Data.DataProvider
    End Sub

    ''' <summary>
    ''' This is the same depth-first walk as Dialogs.AllControls. Each child is yielded before its
    ''' own descendants, so First() over the result finds the first match in Controls order,
    ''' searching the whole tree rather than one level.
    ''' </summary>
    Private Shared Iterator Function All(ByVal c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grand As Control In All(child)
                Yield grand
            Next
        Next
    End Function

    ''' <summary>
    ''' The form is opened twice. First with the location the preferences give at the start, where
    ''' an empty answers.Text proves no modal window opened. Then with the location pointed at a
    ''' folder that does not exist.
    ''' </summary>
    <Fact>
    Public Sub TreeListsCaseTypesCategoriesAndTaskListsOrSaysTheDatabaseIsMissing()
        Using t As New HudTestCase, answers As New Dialogs
            RegisterProvider()

            Dim frm As New frmCaseManagement
            frm.Show()
            ' DoEvents runs the messages already queued, such as load-time work and Dialogs timer
            ' ticks, before the asserts read the tree.
            Application.DoEvents()
            Assert.Equal("", answers.Text)
            Dim tv As TreeView = All(frm).OfType(Of TreeView)().First()
            ' Assert.Equal compares the two sequences element by element, so the root nodes must
            ' come in exactly this order.
            Assert.Equal({"Case Log", "Contact", "Purchase Task List", "Refinance Task List"}, tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            ' Under Case Log (Nodes(0)) are the case types; under Contact (Nodes(1)) are the
            ' categories.
            Assert.Equal({"Purchase", "Refinance"}, tv.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({"Lenders", "Title Companies"}, tv.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            frm.Close()

            ' CreateSubKey opens the key or creates it. The "none" folder under t.Folder is only
            ' named, never created, so the database location becomes a path with nothing in it.
            Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference")
                key.SetValue("DefaultDbLocation", Path.Combine(t.Folder, "none"))
            End Using
            ' A new form is built so that the changed location is in force from its opening.
            frm = New frmCaseManagement
            frm.Show()
            Application.DoEvents()
            ' First with a predicate throws when no label matches, so this line alone fails the
            ' test if the notice is missing. The match is on the exact, case-sensitive suffix.
            Dim notice As Label = All(frm).OfType(Of Label)().First(Function(l) l.Text.EndsWith(" database Not available."))
            ' The notice begins with the location that was tried, here t.Folder\none.
            Assert.StartsWith(Path.Combine(t.Folder, "none"), notice.Text)
            frm.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The location is broken only while the first case type is selected, then restored before the
    ''' second is chosen. This checks that the grid comes back instead of the notice staying.
    ''' </summary>
    <Fact>
    Public Sub CaseLogShowsAgainWhenTheDatabaseIsBackForAnotherCaseType()
        Using t As New HudTestCase, answers As New Dialogs
            RegisterProvider()
            Dim frm As New frmCaseManagement
            frm.Show()
            Application.DoEvents()
            Dim tv As TreeView = All(frm).OfType(Of TreeView)().First()
            Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference")
                key.SetValue("DefaultDbLocation", Path.Combine(t.Folder, "none"))
                ' With the location broken, selecting the first case type under Case Log must show
                ' exactly one notice; Single fails on zero or on two.
                tv.SelectedNode = tv.Nodes(0).Nodes(0)
                Assert.Single(All(frm).OfType(Of Label)().Where(Function(l) l.Text.EndsWith(" database Not available.")))
                ' The location is restored while the key is still open, before the next selection
                ' reads it.
                key.SetValue("DefaultDbLocation", t.Folder)
            End Using
            tv.SelectedNode = tv.Nodes(0).Nodes(1)
            Application.DoEvents()
            ' The notice is gone and exactly one CaseLogGrid is present, so the new selection
            ' replaced the notice rather than adding a grid beside it.
            Assert.Empty(All(frm).OfType(Of Label)().Where(Function(l) l.Text.EndsWith(" database Not available.")))
            Assert.Single(All(frm).OfType(Of CaseLogGrid)())
            frm.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The match is on the exact Text, with no stripping of "&amp;" as Dialogs does. First throws
    ''' if no button has that text. The function always returns True, and the callers here ignore
    ''' it.
    ''' </summary>
    Private Shared Function Click(ByVal parent As Control, ByVal text As String) As Boolean
        All(parent).OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
        Return True
    End Function

    <Fact>
    Public Sub ContactsNeedANameAndACategoryAndAUsedCategoryStays()
        Using t As New HudTestCase, answers As New Dialogs()
            RegisterProvider()
            Dim categories As BO.Category = t.Provider.GetCategoryBO()
            Dim edit As New EditCategory(categories)
            edit.Show()
            All(edit).OfType(Of TextBox)().First().Text = "Surveyors"
            Click(edit, "Add")
            Assert.True(edit.CallerNeedRefresh)
            ' Row 0 of a freshly read category table is taken as the category the contact will
            ' use. The later count of 3 is this table after "Surveyors" was added.
            Dim lenders As Guid = CType(t.Provider.GetCategoryBO().DataTable.Rows(0)("CategoryID"), Guid)

            Dim host As New Form
            Dim grid As New ContactGrid
            host.Controls.Add(grid)
            host.Show()
            ' Messages are pumped before counting so that the grid shows the latest rebinding.
            Dim gridRows = Function()
                               Application.DoEvents()
                               Return All(grid).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().First().Rows.Count
                           End Function
            ' The action presses Save three times: empty, with only a company, then with the
            ' category too. WriteValue pushes each control's value into its binding at once
            ' instead of waiting for validation, so every Save sees the new values.
            Dim fill As Action(Of Form) =
                Sub(f)
                    Click(f, "Save")
                    Dim company As TextBox = Dialogs.Find(Of TextBox)(f, "txtCompany")
                    company.Text = "First Bank"
                    company.DataBindings("Text").WriteValue()
                    Click(f, "Save")
                    Dim category As ComboBox = Dialogs.Find(Of ComboBox)(f, "cboCategory")
                    category.SelectedValue = lenders
                    category.DataBindings("SelectedValue").WriteValue()
                    Click(f, "Save")
                End Sub
            ' This answer is queued before the click, so the timer hands it to the contact window
            ' when it opens. The message boxes from the failed saves find the queue empty and get
            ' "OK".
            answers.Enqueue(fill)
            ' ClickItem returns only after the modal contact window closes, so everything the
            ' action did is done by the next assert.
            Dialogs.ClickItem(All(grid).OfType(Of ToolStrip)().First().Items("New"))
            Assert.Contains("Name or Company is required to save contact.", answers.Text)
            Assert.Contains("Category is required to save contact.", answers.Text)
            ' The saved contact is read back through a new contact BO filtered to that category.
            Assert.Equal("First Bank", t.Provider.GetContactBO(lenders).DataTable.Rows(0)("CompanyName"))
            Assert.Equal(1, gridRows())

            ' A random GUID matches no category, so the grid empties. Filtering by the category
            ' again shows its one contact.
            grid.SetGridFilter(Guid.NewGuid().ToString())
            Assert.Equal(0, gridRows())
            grid.SetGridFilter(lenders.ToString())
            Assert.Equal(1, gridRows())
            host.Close()

            ' The first listed category is selected and the delete is confirmed with "Yes".
            ' Because a contact uses it, the delete is refused and the table keeps its 3 rows.
            All(edit).OfType(Of ListBox)().First().SelectedIndex = 0
            answers.Enqueue("Yes")
            Click(edit, "Delete")
            Assert.Contains("One or more Contact exist(s) for this Category", answers.Text)
            Assert.Equal(3, t.Provider.GetCategoryBO().DataTable.Rows.Count)
            edit.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AddContactBesideAnotherOpensBlankCancelsCleanlyAndLabelsPrintBoth()
        Using t As New HudTestCase, answers As New Dialogs()
            RegisterProvider()
            HudProgram.CopyForms()
            Dim lenders As Guid = Guid.NewGuid()
            Dim categories As BO.Category = t.Provider.GetCategoryBO()
            ' The category row is added by position: ID, then name. Update stores it so the
            ' contact window's combo can offer it.
            categories.DataTable.Rows.Add(lenders, "Lenders")
            categories.Update()
            Dim contacts As BO.Contact = t.Provider.GetContactBO(Guid.Empty)
            Dim first As DataRow = contacts.DataTable.NewRow()
            first("ContactName") = "Ann Lender" : first("CategoryID") = lenders
            contacts.DataTable.Rows.Add(first)
            ' ContactID is read back from the new row without the test setting it. NewRow must
            ' therefore fill it, or the cast to Guid would fail on a DBNull.
            contacts.Update(CType(first("ContactID"), Guid))

            Dim host As New Form
            Dim grid As New ContactGrid
            host.Controls.Add(grid)
            host.Show()
            Dim items As ToolStripItemCollection = All(grid).OfType(Of ToolStrip)().First().Items
            ' shown is set inside the action, which runs on the message loop while the window is
            ' open. It is filled by the time ClickItem returns.
            Dim shown As String = Nothing
            Dim cancel As Action(Of Form) = Sub(f)
                                                shown = Dialogs.Find(Of TextBox)(f, "txtName").Text
                                                Click(f, "Cancel")
                                            End Sub
            answers.Enqueue(cancel)
            Dialogs.ClickItem(items("New"))
            ' The New window opened while a contact already exists starts with an empty name, not
            ' Ann Lender's.
            Assert.Equal("", shown)
            ' This time a single Save with both the company and the category must succeed.
            Dim fill As Action(Of Form) =
                Sub(f)
                    Dim company As TextBox = Dialogs.Find(Of TextBox)(f, "txtCompany")
                    company.Text = "Second Bank"
                    company.DataBindings("Text").WriteValue()
                    Dim category As ComboBox = Dialogs.Find(Of ComboBox)(f, "cboCategory")
                    category.SelectedValue = lenders
                    category.DataBindings("SelectedValue").WriteValue()
                    Click(f, "Save")
                End Sub
            answers.Enqueue(fill)
            Dialogs.ClickItem(items("New"))
            ' No answered window may contain "Invalid".
            Assert.DoesNotContain("Invalid", answers.Text)
            Dim saved As DataTable = t.Provider.GetContactBO(lenders).DataTable
            ' Both contacts are stored under the category: Select returns each of them exactly
            ' once, compared as the pair {1, 1}.
            Assert.Equal(2, saved.Rows.Count)
            Assert.Equal({1, 1}, {saved.Select("ContactName = 'Ann Lender'").Length, saved.Select("CompanyName = 'Second Bank'").Length})

            Dim labels As New List(Of String)
            ' Single() requires the preview to add exactly one string to labels, and that one
            ' string must hold both contacts.
            answers.Enqueue(S1099JobTests.ReadPreview(labels))
            Dialogs.ClickItem(items("PrintLabels"))
            Assert.Contains("Ann Lender", labels.Single())
            Assert.Contains("Second Bank", labels.Single())
            host.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MasterTasksAddedAndRemovedAreSavedAndNewFilesGetThem()
        Using t As New HudTestCase, answers As New Dialogs
            RegisterProvider()
            Dim host As New Form
            Dim tasks As New MasterTaskListGrid
            host.Controls.Add(tasks)
            host.Show()
            ' Under the HUD filter, the counts below give 3 tasks at the start. Adding 2 gives 5
            ' for a new Purchase file, and removing 1 gives 4.
            tasks.SetGridFilter(Constants.CaseType.HUD)
            Dim items As ToolStripItemCollection = All(tasks).OfType(Of ToolStrip)().First().Items
            Dialogs.ClickItem(items("Add"))
            Dialogs.ClickItem(items("Add"))
            ' The tasks must be saved before CreateNew, since the new file reads the stored master
            ' list.
            tasks.SaveData()
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Assert.Equal(5, t.Manager.PurchaseBO.GroupTasks.GetDataView().Count)

            ' "Yes" answers the Remove confirmation. The next file already has 4 tasks with no
            ' further SaveData, so the removal is stored at once.
            answers.Enqueue("Yes")
            Dialogs.ClickItem(items("Remove"))
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Assert.Equal(4, t.Manager.PurchaseBO.GroupTasks.GetDataView().Count)
            t.Manager.CreateNew(Constants.FileType.Refinance)
            ' Refinance files keep their 2 tasks, untouched by the HUD-filtered changes. The
            ' refinance case is still read through PurchaseBO.
            Assert.Equal(2, t.Manager.PurchaseBO.GroupTasks.GetDataView().Count)
            host.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Remove deletes the task whose row header was clicked (that row highlighted) after a cell of
    ''' another task: the row header makes its row the current one.
    ''' </summary>
    <Fact>
    Public Sub MasterTaskRemoveDeletesTheTaskWhoseRowHeaderWasClicked()
        ' The single queued "Yes" answers the Remove confirmation.
        Using t As New HudTestCase, answers As New Dialogs("Yes")
            RegisterProvider()
            Dim host As New Form
            Dim tasks As New MasterTaskListGrid
            host.Controls.Add(tasks)
            host.Show()
            tasks.SetGridFilter(Constants.CaseType.HUD)
            Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = All(tasks).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().First()
            ' Row 2 is made active first, so Remove must act on row 0 because the header click
            ' moved the current row there, not because row 0 was already current.
            grid.ActiveRow = grid.Rows(2)
            ' Column -1 asks for row 0's header area rather than a cell.
            Dim header As Rectangle = grid.GetCellDisplayRectangle(-1, 0, False)
            ' Both messages go straight to WndProc, with wParam 1 on the first and 0 on the
            ' second. lParam packs y into the high 16 bits and x into the low: a header at Left 0,
            ' Top 20 gives (25 << 16) Or 5 = 1638405, 5 pixels inside its corner.
            For Each Msg As Integer In {&H201, &H202}
                GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {Message.Create(grid.Handle, Msg, New IntPtr(If(Msg = &H201, 1, 0)), New IntPtr((header.Top + 5) << 16 Or (header.Left + 5)))})
            Next
            Dialogs.ClickItem(All(tasks).OfType(Of ToolStrip)().First().Items("Remove"))
            t.Manager.CreateNew(Constants.FileType.Purchase)
            ' The descriptions are sorted before comparing, since the data view's order is not the
            ' thing tested.
            Assert.Equal({"Review contract of sale", "Schedule closing"}, t.Manager.PurchaseBO.GroupTasks.GetDataView().Cast(Of DataRowView)().Select(Function(r) CStr(r("Description"))).OrderBy(Function(d) d))
            host.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CaseLogListsSavedFilesFindsClearsAndRemoves()
        Using t As New HudTestCase, answers As New Dialogs
            RegisterProvider()
            Dim log As BO.CaseLog = t.Provider.GetCaseLogBO(BO.ActiveFilterOptions.All)
            ' The arguments are positional: path, case type, first buyer, seller, user, file
            ' number and city among them. F-1 and Trenton are later found in the printouts.
            log.AddEdit(Path.Combine(t.Folder, "Smith.hud"), Constants.CaseType.HUD, "John Smith", "", "Ann Seller", "", "me", "F-1", "", "", "", "Newark", "NJ", "")
            log.AddEdit(Path.Combine(t.Folder, "Jones.ref"), Constants.CaseType.REF, "Bob Jones", "", "", "", "me", "F-2", "", "", "", "Trenton", "NJ", "")
            ' The case is looked up by its file path, and its ID ties the task row to it.
            Dim smith As Guid = t.Provider.GetCaseLogID(Path.Combine(t.Folder, "Smith.hud"))
            Dim tasks As BO.CaseLogTaskList = t.Provider.GetCaseLogTaskListBO(smith)
            Dim task As DataRow = tasks.DataTable.NewRow()
            task("CaseLogID") = smith
            task("Description") = "Order title search"
            tasks.DataTable.Rows.Add(task)
            tasks.Update()

            Dim host As New Form
            Dim grid As New CaseLogGrid
            host.Controls.Add(grid)
            host.Show()
            ' Several grids sit in the control, so the search is limited to the panel pnlCaseLog_
            ' that holds the case list.
            Dim cases As Infragistics.Win.UltraWinGrid.UltraGrid = All(Dialogs.Find(Of Panel)(grid, "pnlCaseLog_")).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().First()
            Dim rows = Function()
                           Application.DoEvents()
                           Return cases.Rows.Count
                       End Function
            ' Filter 0 shows both entries. REF shows only the Jones file.
            grid.SetGridFilter(0)
            Assert.Equal(2, rows())
            grid.SetGridFilter(Constants.CaseType.REF)
            Assert.Equal(1, rows())
            grid.SetGridFilter(0)

            ' Two strips carry a Print item, and only the case strip also has Find.
            Dim strip As ToolStrip = All(grid).OfType(Of ToolStrip)().First(Function(s) s.Items.ContainsKey("Find"))
            ' The hosted items, in order, are the field combo, the operator combo and the value
            ' box.
            Dim search As ToolStripItem() = strip.Items.Cast(Of ToolStripItem)().Where(Function(i) TypeOf i Is ToolStripControlHost).ToArray()
            ' Field 1 with LIKE "Smith" leaves only John Smith, 1 row. Clear brings back both.
            CType(search(0), ToolStripComboBox).SelectedIndex = 1
            CType(search(1), ToolStripComboBox).SelectedItem = "LIKE"
            CType(search(2), ToolStripTextBox).Text = "Smith"
            Dialogs.ClickItem(strip.Items("Find"))
            Assert.Equal(1, rows())
            Dialogs.ClickItem(strip.Items("Clear"))
            Assert.Equal(2, rows())

            ' The preview takes its other fields from the open case, as in the program.
            t.Manager.CreateNew(Constants.FileType.Purchase)
            S1099JobTests.Register(t)
            HudProgram.CopyForms()
            Dim report As New List(Of String)
            ' The first print adds report(0). It must hold John Smith and Trenton, so both cases
            ' are listed.
            answers.Enqueue(S1099JobTests.ReadPreview(report))
            Dialogs.ClickItem(strip.Items("Print"))
            Assert.Contains("John Smith", report.Single())
            Assert.Contains("Trenton", report.Single())
            ' Smith's tasks print under its case log's buyer and file number.
            cases.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().First(Function(r) CStr(r.Cells("BuyerName1").Value) = "John Smith").Activate()
            ' The task print appends report(1), so the case list stays at report(0).
            answers.Enqueue(S1099JobTests.ReadPreview(report))
            Dialogs.ClickItem(All(grid).OfType(Of ToolStrip)().First(Function(s) s.Items.ContainsKey("Print") AndAlso Not s.Items.ContainsKey("Find")).Items("Print"))
            Assert.Contains("Order title search", report(1))
            Assert.Contains("John Smith", report(1))
            Assert.Contains("F-1", report(1))

            ' "Yes" confirms the removal, which both the grid and the stored log reflect (1 row
            ' each).
            answers.Enqueue("Yes")
            Dialogs.ClickItem(strip.Items("Remove"))
            Assert.Equal(1, rows())
            Assert.Equal(1, t.Provider.GetCaseLogBO(BO.ActiveFilterOptions.All).DataTable.Rows.Count)
            host.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The case log of a Purchase file and two Refinance files closing on 5/1/2024, filtered to a
    ''' case type as the tree does, its search bar set to a field, an operator and a value.
    ''' </summary>
    Private Shared Function SearchCaseLog(ByVal t As HudTestCase, ByVal caseType As Constants.CaseType, ByVal field As Integer, ByVal op As String, ByVal value As String) As CaseLogGrid
        ' Three entries are added: one HUD (John Smith) and two REF (Ann Smith, Bob Jones). The
        ' filter is applied before the search fields are set, and Find is left for the caller to
        ' press.
        Dim log As BO.CaseLog = t.Provider.GetCaseLogBO(BO.ActiveFilterOptions.All)
        log.AddEdit(Path.Combine(t.Folder, "Smith.hud"), Constants.CaseType.HUD, "John Smith", "", "", "", "me", "F-1", "5/1/2024", "", "", "Newark", "NJ", "")
        log.AddEdit(Path.Combine(t.Folder, "Smith.ref"), Constants.CaseType.REF, "Ann Smith", "", "", "", "me", "F-2", "5/1/2024", "", "", "Newark", "NJ", "")
        log.AddEdit(Path.Combine(t.Folder, "Jones.ref"), Constants.CaseType.REF, "Bob Jones", "", "", "", "me", "F-3", "5/1/2024", "", "", "Trenton", "NJ", "")
        Dim host As New Form
        Dim grid As New CaseLogGrid
        host.Controls.Add(grid)
        host.Show()
        grid.SetGridFilter(caseType)
        Dim search As ToolStripItem() = All(grid).OfType(Of ToolStrip)().First(Function(s) s.Items.ContainsKey("Find")).Items.Cast(Of ToolStripItem)().Where(Function(i) TypeOf i Is ToolStripControlHost).ToArray()
        CType(search(0), ToolStripComboBox).SelectedIndex = field
        CType(search(1), ToolStripComboBox).SelectedItem = op
        CType(search(2), ToolStripTextBox).Text = value
        Return grid
    End Function

    ''' <summary>
    ''' This pumps queued messages, then counts the rows of the case grid in pnlCaseLog_, as the
    ''' rows lambda above does.
    ''' </summary>
    Private Shared Function CaseRows(ByVal grid As CaseLogGrid) As Integer
        Application.DoEvents()
        Return All(Dialogs.Find(Of Panel)(grid, "pnlCaseLog_")).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().First().Rows.Count
    End Function

    ''' <summary>
    ''' Under REF there are 2 rows. Find with LIKE "Smith" leaves Ann Smith, and Clear returns to
    ''' the 2 REF rows, not the 3 of all types.
    ''' </summary>
    <Fact>
    Public Sub CaseLogFindAndClearKeepTheCaseTypeChosen()
        Using t As New HudTestCase, answers As New Dialogs
            RegisterProvider()
            Dim grid As CaseLogGrid = SearchCaseLog(t, Constants.CaseType.REF, 1, "LIKE", "Smith")
            Dim strip As ToolStrip = All(grid).OfType(Of ToolStrip)().First(Function(s) s.Items.ContainsKey("Find"))
            Assert.Equal(2, CaseRows(grid))
            Dialogs.ClickItem(strip.Items("Find"))
            Assert.Equal(1, CaseRows(grid))
            Dialogs.ClickItem(strip.Items("Clear"))
            Assert.Equal(2, CaseRows(grid))
            grid.FindForm().Close()
        End Using
    End Sub

    ''' <summary>
    ''' Field 4 with "soon" is not a date. Find reports it, and with the All filter all 3 rows stay.
    ''' </summary>
    <Fact>
    Public Sub CaseLogFindOfAClosingDateThatIsNoDateSaysSo()
        Using t As New HudTestCase, answers As New Dialogs
            RegisterProvider()
            Dim grid As CaseLogGrid = SearchCaseLog(t, Constants.CaseType.All, 4, "=", "soon")
            Dialogs.ClickItem(All(grid).OfType(Of ToolStrip)().First(Function(s) s.Items.ContainsKey("Find")).Items("Find"))
            ' StartsWith means the "Invalid: " message is the first window answered.
            Assert.StartsWith("Invalid: ", answers.Text)
            Assert.Equal(3, CaseRows(grid))
            grid.FindForm().Close()
        End Using
    End Sub

End Class
