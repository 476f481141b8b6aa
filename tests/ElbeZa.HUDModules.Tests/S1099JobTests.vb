Imports System.IO
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' The 1099-S tab's jobs as the HUD program joins them: the tab of the purchase screen (065 HUD1),
''' the 056 control on the case's 1099-S, its previews (026) and the filing service stand-in.
''' </summary>
Public Class S1099JobTests

    ''' <summary>
    ''' Registry key under the current user that holds the default filer. WithDefaultFiler empties
    ''' it and later restores it around each job. The EditFiler test notes that the tab opens only
    ''' when a default filer name is saved here.
    ''' </summary>
    Private Const FILER_KEY As String = "Software\ValdaLor\HUD\Preference\Filer"

    ''' <summary>
    ''' Runs the job with only this default filer name saved (none: Nothing), the saved defaults put
    ''' back after; the program's forms folder beside its start-up folder, here the test runner's.
    ''' </summary>
    Private Shared Sub WithDefaultFiler(ByVal name As String, ByVal job As Action)
        HudProgram.CopyForms()
        ' Opened anew each time: saving the defaults replaces the key.
        Dim key As Func(Of RegistryKey) = Function() Registry.CurrentUser.CreateSubKey(FILER_KEY)
        ' Snapshot of every value name and its data, taken before anything is deleted. The Finally
        ' block writes these back, so a failing test still leaves the machine's saved defaults as
        ' they were.
        Dim old = key().GetValueNames().ToDictionary(Function(n) n, Function(n) key().GetValue(n))
        ' Every value is removed, not just Name1. No address or ID left on the machine can then
        ' mix into the test's default. With name Nothing the key stays empty, which is the
        ' no-default-filer case the first-open test needs.
        Array.ForEach(key().GetValueNames(), Sub(n) key().DeleteValue(n))
        If name IsNot Nothing Then key().SetValue("Name1", name)
        Try
            job()
        Finally
            ' Values the job wrote, such as a filer saved as default, are cleared before the
            ' snapshot is put back. Otherwise they would outlive the test next to the old values.
            Array.ForEach(key().GetValueNames(), Sub(n) key().DeleteValue(n))
            For Each value In old
                key().SetValue(value.Key, value.Value)
            Next
        End Try
    End Sub

    ''' <summary>A purchase whose 1099-S was prepared from the HUD data, with its filer.</summary>
    Private Shared Function NewCase(ByVal t As HudTestCase, ByVal filerTaxID As String) As BO._1099s
        ' CreateNew replaces whatever case the manager held. The seller name and line-1 amount are
        ' set before ReCreate1099 so the rebuilt 1099-S takes them. The report test later finds
        ' 300000 as "300,000.00", and re-import restores this seller name.
        t.Manager.CreateNew(Constants.FileType.Purchase)
        With t.Manager.PurchaseBO
            .Seller.Name1 = "Ann Seller"
            .Group100.Line1Amount = 300000
            .ReCreate1099()
        End With
        ' _1099sBO is read only after ReCreate1099, so the filer is written into the object that
        ' was just built.
        Dim s1099 As BO._1099s = t.Manager.PurchaseBO._1099sBO
        With s1099.FilerBO
            .Name1 = "Title Firm"
            .FedIDType = Constants.TaxIdType.EIN
            ' Callers pass a fixed ID or a fresh one from Services.NewTaxID. A fresh ID makes the
            ' filing service see a filer it has never met.
            .FedID = filerTaxID
        End With
        Return s1099
    End Function

    ''' <summary>The case's data provider in the Registrar under its plugin ID, as the program's plugin list puts it.</summary>
    Friend Shared Sub Register(ByVal t As HudTestCase)
        ' Reflection reaches the Registrar's private plugins_ dictionary. Indexer assignment adds
        ' or overwrites, so calling Register again for the same case is harmless. Any lookup of
        ' that plugin ID then gets this case's provider.
        Dim plugins = CType(GetType(ElbeZa.Registrar).GetField("plugins_", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ElbeZa.Registrar.Instance()), Dictionary(Of String, ElbeZa.Plugin))
        plugins("ElbeZa.HUD.Data.DataProvider") = t.Provider
    End Sub

    ''' <summary>The 1099-S tab on a window, as the purchase screen hosts it.</summary>
    Private Shared Function ShowTab(ByVal t As HudTestCase) As HUD._1099s
        ' Registration comes before the tab is constructed. Whatever the tab asks the Registrar
        ' for while it is built or shown then finds this case's provider.
        Register(t)
        Dim host As New Form
        Dim tab As New HUD._1099s(t.Manager.PurchaseBO) With {.Dock = DockStyle.Fill}
        host.Controls.Add(tab)
        host.Show()
        ' Pending window messages are pumped so the hosted tab's toolbars and boxes are ready
        ' before the test reads or clicks them.
        Application.DoEvents()
        Return tab
    End Function

    ''' <summary>
    ''' Searches every ToolStrip under owner, including ToolStrips nested deep in the control tree.
    ''' Items sitting on an overflow are still in Items, so they are found too. First throws if no
    ''' item has that name.
    ''' </summary>
    Private Shared Function Item(ByVal owner As Control, ByVal name As String) As ToolStripItem
        Return Dialogs.AllControls(owner).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.OfType(Of ToolStripItem)()).First(Function(i) i.Name = name)
    End Function

    ''' <summary>An answer that keeps the preview's text and closes it.</summary>
    Friend Shared Function ReadPreview(ByVal text As List(Of String)) As Action(Of Form)
        ' The lambda closes over text, and each preview answered adds one entry, so a test can
        ' count previews. Single throws unless the form holds exactly one TextControl. Closing the
        ' form ends the preview, which lets the click that opened it return.
        Return Sub(f)
                   text.Add(Dialogs.AllControls(f).OfType(Of TXTextControl.TextControl)().Single().Text)
                   f.Close()
               End Sub
    End Function

    <Fact>
    Public Sub FirstOpenWarnsThenImportsTheSellersAndAsksForTheFiler()
        ' Nothing means no default filer is saved, which is why the second opening asks for filer
        ' details.
        WithDefaultFiler(Nothing, Sub()
            Using t As New HudTestCase, answers As New Dialogs
                Register(t)
                t.Manager.CreateNew(Constants.FileType.Purchase)
                t.Manager.PurchaseBO.Seller.Name1 = "Ann Seller"
                Dim host As New Form
                Dim screen As New GUI.Controls.HUD1 With {.Dock = DockStyle.Fill}
                host.Controls.Add(screen)
                host.Show()
                Dim tabs As TabControl = Dialogs.Find(Of TabControl)(screen, "tabMain")
                Dim page As TabPage = tabs.TabPages(Constants.HudTabs.Forms1099.ToString())

                ' The first dialog, the warning that the 1099 is about to be prepared, is answered
                ' Cancel. The tab change must then be undone and no 1099-S created.
                answers.Enqueue("Cancel")
                tabs.SelectedTab = page
                Assert.Contains("Once 1099 is prepared", answers.Text)
                Assert.NotSame(page, tabs.SelectedTab)
                Assert.False(t.Manager.PurchaseBO.Is1099Exist)

                ' Answers the filer dialog. Every required field is filled so that btnOk accepts
                ' it.
                Dim filer As Action(Of Form) = Sub(f)
                                                   Dialogs.Find(Of TextBox)(f, "txtName1").Text = "New Firm"
                                                   Dim idType As ComboBox = Dialogs.Find(Of ComboBox)(f, "cboFedIDType")
                                                   idType.SelectedValue = CInt(Constants.TaxIdType.EIN)
                                                   ' Setting SelectedValue from code does not raise
                                                   ' SelectionChangeCommitted, because that event
                                                   ' follows only a user's choice. The protected
                                                   ' OnSelectionChangeCommitted is invoked by
                                                   ' reflection so the form reacts to the ID type
                                                   ' before mskFedID is filled.
                                                   GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(idType, {EventArgs.Empty})
                                                   Dialogs.Find(Of Control)(f, "mskFedID").Text = "987654321"
                                                   Dialogs.Find(Of ComboBox)(f, "cboFilerState").SelectedValue = "NJ"
                                                   Dialogs.Find(Of TextBox)(f, "txtFilerAddress").Text = "1 Main St"
                                                   Dialogs.Find(Of TextBox)(f, "txtFilerCity").Text = "Newark"
                                                   Dialogs.Find(Of Control)(f, "mskFilerZip").Text = "07102"
                                                   Dialogs.Find(Of Control)(f, "mskPhone").Text = "2125550100"
                                                   Dialogs.Find(Of Button)(f, "btnOk").PerformClick()
                                               End Sub
                ' This time the warning is answered OK, and the next dialog, the filer form, is
                ' answered by filer.
                answers.Enqueue("OK", filer)
                tabs.SelectedTab = page
                Application.DoEvents()
                Assert.Same(page, tabs.SelectedTab)
                Assert.True(t.Manager.PurchaseBO.Is1099Exist)
                ' Seen(2) is the third dialog shown: the cancelled warning, the accepted warning,
                ' then the filer form.
                Assert.StartsWith("Filer Information", answers.Seen(2))
                Assert.Equal("New Firm", t.Manager.PurchaseBO._1099sBO.FilerBO.Name1)
                ' The seller typed into the HUD before the tab opened shows up in the tab, which
                ' proves the sellers were imported from the HUD data.
                Assert.Equal("Ann Seller", Dialogs.Find(Of TextBox)(page, "txtName1").Text)
                host.Close()
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub EditsAreKeptAfterSaveAndOpenAndNewGrossProceedsGiveANotice()
        WithDefaultFiler("Title Firm", Sub()
            Using t As New HudTestCase, answers As New Dialogs
                Dim s1099 As BO._1099s = NewCase(t, "123456789")
                Dim tab As HUD._1099s = ShowTab(t)
                Dialogs.Find(Of TextBox)(tab, "txtFileNum").Text = "F-100"
                Dialogs.Find(Of TextBox)(tab, "txtName1").Text = "Ann B. Seller"
                Dialogs.Find(Of TextBox)(tab, "txtSellerCity").Text = "Newark"

                ' The amount goes to the case when the box is left, or when the tab saves to the cache.
                Dialogs.Find(Of Control)(tab, "mskGrossProceed").Text = "250000.00"
                ' SaveToCache is reached through I1099sControl. It writes mskGrossProceed to the
                ' case, and with one seller the new proceeds become that seller's gross
                ' allocation: 250000.
                CType(tab, I1099sControl).SaveToCache()
                Assert.Contains("Seller's Gross Allocations updated", answers.Text)
                Assert.Equal(250000.0, s1099.SellersList(0).GrossAllocation)

                Dim file As String = Path.Combine(t.Folder, "Seller.hud")
                t.Manager.SaveFile(file, False, False)
                ' A new case is created before LoadFile so the assertions read values that came
                ' back from the file, not values left in memory.
                t.Manager.CreateNew(Constants.FileType.Purchase)
                t.Manager.LoadFile(file)
                With t.Manager.PurchaseBO._1099sBO
                    Assert.Equal({"F-100", "Ann B. Seller", "Newark"}, {.TransInfo.FileNum, .SellersList(0).Name1, .SellersList(0).Address.City})
                    Assert.Equal(250000.0, .TransInfo.GrossProceed)
                End With
                tab.FindForm().Close()
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub AddedSellersTypedAmountIsKeptAndThePercentFollowsIt()
        WithDefaultFiler("Title Firm", Sub()
            Using t As New HudTestCase, answers As New Dialogs
                Dim s1099 As BO._1099s = NewCase(t, "123456789")
                Dim tab As HUD._1099s = ShowTab(t)
                Dialogs.ClickItem(Item(tab, "Add"))
                ' Add selects the new seller's page, so the page read here belongs to the added
                ' seller.
                Dim page As TabPage = Dialogs.Find(Of TabControl)(tab, "tabMain_").SelectedTab
                Dialogs.Find(Of Control)(page, "mskGrossAllocation").Text = "150000.00"
                ' Print and Submit save the tab to the cache first: every box writes its value.
                CType(tab, I1099sControl).SaveToCache()
                ' The percent is computed from the typed amount over the gross proceeds of 300000:
                ' 150000 / 300000 × 100 = 50.
                Assert.Equal({150000.0, 50.0}, {s1099.SellersList(1).GrossAllocation, s1099.SellersList(1).GrossAllocationPct})
                Assert.Equal("50.00", Dialogs.Find(Of Control)(page, "mskGrossPct").Text)
                tab.FindForm().Close()
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub DeleteInTheToolbarOverflowRemovesTheSellerAndClosesTheOverflow()
        WithDefaultFiler("Title Firm", Sub()
            ' The Dialogs given "Yes" answers the delete confirmation.
            Using t As New HudTestCase, answers As New Dialogs("Yes")
                Dim s1099 As BO._1099s = NewCase(t, "123456789")
                ' A second seller is added before the tab is built. With one seller Delete is
                ' unavailable, as S1099Tests shows.
                s1099.SellersList.Add()
                Dim tab As HUD._1099s = ShowTab(t)
                Dim delete As ToolStripItem = Item(tab, "Delete")
                ' In this layout Delete sits on the toolbar's overflow. The overflow is opened
                ' first, as a user would, so the test can check that deleting closes it.
                Assert.True(delete.IsOnOverflow)
                delete.Owner.OverflowButton.ShowDropDown()
                Dialogs.ClickItem(delete)
                Assert.Contains("Delete selected Seller information", answers.Text)
                ' Deleting one of the two sellers leaves one.
                Assert.Equal(1, s1099.SellersList.Count)
                Assert.False(delete.Owner.OverflowButton.DropDown.Visible)
                tab.FindForm().Close()
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub ReImportAsksThenRebuildsTheSellersFromTheHudData()
        WithDefaultFiler("Title Firm", Sub()
            Using t As New HudTestCase, answers As New Dialogs
                NewCase(t, "123456789")
                Dim tab As HUD._1099s = ShowTab(t)
                Dialogs.Find(Of TextBox)(tab, "txtName1").Text = "Someone Else"

                ' "No" refuses the re-import, so the edited name must stay in the case.
                answers.Enqueue("No")
                Item(tab, "tsReImport").PerformClick()
                Assert.Equal("Someone Else", t.Manager.PurchaseBO._1099sBO.SellersList(0).Name1)

                answers.Enqueue("Yes")
                Item(tab, "tsReImport").PerformClick()
                ' Seen(1) is the second question, the one answered Yes.
                Assert.Contains("original HUD file data will be imported", answers.Seen(1))
                ' The rebuild takes the seller name from the HUD data set in NewCase and
                ' overwrites both the case and the tab's box.
                Assert.Equal("Ann Seller", t.Manager.PurchaseBO._1099sBO.SellersList(0).Name1)
                Assert.Equal("Ann Seller", Dialogs.Find(Of TextBox)(tab, "txtName1").Text)
                tab.FindForm().Close()
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub SubstituteFormWarnsOfMissingDataThenPreviewsTheSelectedSeller()
        WithDefaultFiler("Title Firm", Sub()
            Using t As New HudTestCase, answers As New Dialogs
                Dim s1099 As BO._1099s = NewCase(t, "123456789")
                Dim second As Seller = s1099.SellersList.Add()
                second.Name1 = "Bob Seller" : second.TaxID = "987654321"
                Dim tab As HUD._1099s = ShowTab(t)
                ' Index 1 selects the second seller's page, so only that seller is printed.
                Dialogs.Find(Of TabControl)(tab, "tabMain_").SelectedIndex = 1

                Dim preview As New List(Of String)
                ' "OK" answers the missing-data warning, and ReadPreview then captures the
                ' preview.
                answers.Enqueue("OK", ReadPreview(preview))
                Dialogs.ClickItem(Item(tab, "PrintSubstitute"))
                Assert.StartsWith("Warning", answers.Seen(0))
                Assert.Contains("is missing", answers.Seen(0))
                Assert.Contains("Bob Seller", preview.Single())
                Assert.Contains("987654321", preview.Single())
                ' The first seller, not selected, must not appear on the substitute form.
                Assert.DoesNotContain("Ann Seller", preview.Single())
                Assert.Contains("Title Firm", preview.Single())
                tab.FindForm().Close()
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub SubmissionReportListsTheFilersSubmissionsOrSaysThereAreNoneInTheRange()
        ' Services.Start runs once per test run; later calls return at once through its started_
        ' flag.
        Services.Start()
        WithDefaultFiler("Title Firm", Sub()
            Using t As New HudTestCase, answers As New Dialogs
                Dim s1099 As BO._1099s = NewCase(t, Services.NewTaxID())
                With s1099.TransInfo
                    .FileNum = "F-200"
                    ' The closing date is today, so the one-year range that ends today includes
                    ' this submission.
                    .ClosingDate = Today.ToShortDateString
                End With
                s1099.SellersList(0).TaxID = "123456789"
                ' The submit form is opened for the first seller's transaction ID.
                Dim submit As New frmSubmit1099s(s1099, s1099.SellersList(0).TransID)
                submit.Show()
                Dialogs.Find(Of TextBox)(submit, "txtPwd").Text = "secret1"
                Dialogs.Find(Of CheckBox)(submit, "chkSigned").Checked = True
                Dialogs.Find(Of Button)(submit, "btnSubmit").PerformClick()
                ' answers.Text is the assertion message, so a failure shows what the dialogs said.
                Assert.True(submit.Is1099sSuccessful, answers.Text)
                submit.Close()

                Dim tab As HUD._1099s = ShowTab(t)
                Dim report As New List(Of String)
                ' Builds an answer for the report's dialog. The range runs from one year before
                ' upTo to upTo, and the password is the one used at submission.
                Dim dates As Func(Of Date, Action(Of Form)) = Function(upTo) Sub(f)
                                                                                 ' The dialog's boxes have no names: tax ID, password; from, to.
                                                                                 f.Controls.OfType(Of TextBox)()(1).Text = "secret1"
                                                                                 f.Controls.OfType(Of DateTimePicker)()(0).Value = upTo.AddYears(-1)
                                                                                 f.Controls.OfType(Of DateTimePicker)()(1).Value = upTo
                                                                                 f.AcceptButton.PerformClick()
                                                                             End Sub
                answers.Enqueue(dates(Today), ReadPreview(report))
                Dialogs.ClickItem(Item(tab, "SubmissionReport"))
                Assert.Contains("Title Firm", report.Single())
                Assert.Contains("F-200", report.Single())
                Assert.Contains("Ann Seller", report.Single())
                Assert.Contains("300,000.00", report.Single())

                ' The range from three years ago to two years ago excludes today's closing date,
                ' so a notice appears instead of a preview. No ReadPreview is queued, so report
                ' keeps its single entry.
                answers.Enqueue(dates(Today.AddYears(-2)))
                Dialogs.ClickItem(Item(tab, "SubmissionReport"))
                Assert.Contains("No 1099-S submission found between", answers.Seen.Last())
                Assert.Single(report)
                tab.FindForm().Close()
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub HelpManualThatCannotBeOpenedGivesAMessage()
        WithDefaultFiler("Title Firm", Sub()
            Using t As New HudTestCase, answers As New Dialogs
                NewCase(t, "123456789")
                Dim tab As HUD._1099s = ShowTab(t)
                ' No manual can be opened in the test run, so the click must end in a message that
                ' starts with "Error".
                Item(tab, "Help").PerformClick()
                Assert.StartsWith("Error", answers.Text)
                tab.FindForm().Close()
            End Using
        End Sub)
    End Sub

End Class
