Imports System.IO
Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' The Release Track tab's jobs (077 over 038's ReleaseTrack, its letters and report in 026),
''' driven through its tool strips and dialogs as a user would.
''' </summary>
Public Class ReleaseTrackJobTests

    ''' <summary>
    ''' The case's data provider and the HUD application plugin (052, which saves the file before a
    ''' submit) under their plugin IDs, as the program has them once started; taken out again after.
    ''' </summary>
    Private NotInheritable Class Program
        Implements IDisposable

        ''' <summary>
        ''' Reads the private plugin table of the registrar's single instance by reflection, so the
        ''' test can put entries in and take them out directly. Every test shares this one
        ''' dictionary, so whatever New adds must be removed again in Dispose.
        ''' </summary>
        Private ReadOnly plugins_ As Dictionary(Of String, ElbeZa.Plugin) = CType(GetType(ElbeZa.Registrar).GetField("plugins_", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ElbeZa.Registrar.Instance()), Dictionary(Of String, ElbeZa.Plugin))

        Public Sub New(ByVal t As HudTestCase)
            ' The indexer assignment overwrites an entry that is already under this ID instead of
            ' throwing on a duplicate key.
            plugins_("ElbeZa.HUD.Data.DataProvider") = t.Provider
            ' Loads the application assembly from the folder that holds the assembly with the
            ' Release Track control. If no type has that name, GetType returns Nothing and the
            ' next line's CreateInstance fails.
            Dim appType As Type = Reflection.Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(GetType(ElbeZa.HUD.ReleaseTrack).Assembly.Location), "ElbeZaHUD.dll")).GetType("ElbeZa.HUD.Application")
            Dim app As ElbeZa.Plugin = CType(Activator.CreateInstance(appType), ElbeZa.Plugin)
            ' Writes the application's private provider field, so the application works over the
            ' same provider as the test case's manager.
            appType.GetField("moDataProvider_", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(app, t.Provider)
            plugins_("ElbeZa.HUD.Application") = app
        End Sub

        ''' <summary>
        ''' Removes both IDs that New added; Remove returns False rather than throwing when a key is
        ''' absent.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            plugins_.Remove("ElbeZa.HUD.Application")
            plugins_.Remove("ElbeZa.HUD.Data.DataProvider")
        End Sub
    End Class

    ''' <summary>A saved purchase: a seller, two mortgages to pay off, the property.</summary>
    Private Shared Function NewCase(ByVal t As HudTestCase) As Purchase
        ' Starts a new purchase file. The fields below are what the order import reads.
        t.Manager.CreateNew(Constants.FileType.Purchase)
        Dim p As Purchase = t.Manager.PurchaseBO
        p.Seller.Name1 = "Ann Seller"
        p.CaseMortgageCompany1.Name2 = "First Bank"
        p.CaseMortgageCompany1.Account1 = "L-1"
        ' Only the first mortgage company gets an account and an amount; the second has just a
        ' name. The import still turns each of them into a lien, which is why the tests expect two
        ' liens.
        p.CaseMortgageCompany1.Acct1Amount = 150000
        p.CaseMortgageCompany2.Name2 = "Second Bank"
        p.PropertyLocation.Address.Address1 = "5 Oak Rd"
        ' Saving gives the manager a loaded file name. NewOrder saves under it again, and the
        ' reload test reopens it.
        t.Manager.SaveFile(Path.Combine(t.Folder, "Order.hud"), False, False)
        Return p
    End Function

    ''' <summary>The case's order as the tab imports it, with a filer that has an account.</summary>
    Private Shared Function NewOrder(ByVal t As HudTestCase, ByVal taxID As String) As BO.ReleaseTrack
        Dim p As Purchase = NewCase(t)
        ' Builds the Release Track order from the purchase just filled in.
        p.ReCreateReleaseTrack()
        Dim rt As BO.ReleaseTrack = p.ReleaseTrackBO
        ReleaseTrackTests.FillFiler(rt.FilerBO, taxID)
        ' Every lien gets a lien date five years back and a payoff date of today. Both are written
        ' as current-culture short date strings.
        For Each lien As Track In rt.TracksList
            lien.LienDate = Today.AddYears(-5).ToShortDateString
            lien.PayoffDate = Today.ToShortDateString
        Next
        ' CreateAccount returns a message instead of throwing; the success text confirms the
        ' account exists before the order is used.
        Assert.Equal("Release Track account created.", rt.FilerBO.CreateAccount("secret1", "secret1"))
        ' Saves again so the file holds the filer and the lien dates as well.
        t.Manager.SaveFile(t.Manager.LoadedFileName, False, False)
        Return rt
    End Function

    ''' <summary>The tab on a window, as the HUD screen builds it (065 HUD1.LoadReleaseTrackControl).</summary>
    Private Shared Function ShowTab(ByVal p As Purchase) As ElbeZa.HUD.ReleaseTrack
        ' A fixed window size gives the docked tab room to lay out all of its boxes.
        Dim host As New Form With {.Size = New Size(1100, 900)}
        Dim tab As New ElbeZa.HUD.ReleaseTrack(p) With {.Dock = DockStyle.Fill}
        host.Controls.Add(tab)
        host.Show()
        Return tab
    End Function

    ''' <summary>A tool-strip or menu item of that name anywhere on the control.</summary>
    Private Shared Function Item(ByVal c As Control, ByVal name As String) As ToolStripItem
        ' The lambda is declared first and assigned next so that it can call itself.
        Dim all As Func(Of ToolStripItemCollection, IEnumerable(Of ToolStripItem)) = Nothing
        ' Flattens items depth-first: each item comes first, then all of its drop-down items. For
        ' example, a menu with two sub-items yields the menu item and then the two sub-items.
        all = Function(items) items.Cast(Of ToolStripItem)().SelectMany(Function(i) (New ToolStripItem() {i}).Concat(If(TypeOf i Is ToolStripDropDownItem, all(CType(i, ToolStripDropDownItem).DropDownItems), Enumerable.Empty(Of ToolStripItem)())))
        ' First throws if no item has the name, so a renamed item fails the test right here.
        Return Dialogs.AllControls(c).OfType(Of ToolStrip)().SelectMany(Function(s) all(s.Items)).First(Function(i) i.Name = name)
    End Function

    ''' <summary>
    ''' Returns the page captions of the tab control named tabMain_, in display order, for example
    ''' Lien 1 and Lien 2.
    ''' </summary>
    Private Shared Function LienTabs(ByVal c As Control) As String()
        Return Dialogs.Find(Of TabControl)(c, "tabMain_").TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray()
    End Function

    ''' <summary>Answers a window with the text of the document it shows, then closes it.</summary>
    Private Shared Function ReadDocument(ByVal into As List(Of String)) As Action(Of Form)
        ' The action runs when the document window opens. Closing the window lets the code that
        ' showed it go on to its next step.
        Return Sub(f)
                   into.Add(Dialogs.AllControls(f).OfType(Of TXTextControl.TextControl)().First(Function(x) x.Name = "txTextControl_").Text)
                   f.Close()
               End Sub
    End Function

    <Fact>
    Public Sub FirstOpenOfTheTabWarnsAndOkImportsTheOrderAndItsLiens()
        ' A Using with several resources disposes them in reverse order: answers first, then
        ' program, then the test case.
        Using t As New HudTestCase, program As New Program(t), answers As New Dialogs
            Dim p As Purchase = NewCase(t)
            Dim host As New Form With {.Size = New Size(1100, 900)}
            Dim hud As New ElbeZa.HUD.GUI.Controls.HUD1 With {.Dock = DockStyle.Fill}
            host.Controls.Add(hud)
            host.Show()
            ' The HUD screen's own tab control; the Release Track tab's inner control uses the
            ' name tabMain_ instead.
            Dim tabs As TabControl = Dialogs.Find(Of TabControl)(hud, "tabMain")
            Dim page As TabPage = tabs.TabPages(Constants.HudTabs.ReleaseTrack.ToString())

            ' Cancel on the first-open warning keeps the previous tab selected and creates no
            ' order.
            answers.Enqueue("Cancel")
            tabs.SelectedTab = page
            Assert.NotSame(page, tabs.SelectedTab)
            Assert.False(p.IsReleaseTrackExist)

            ' OK on the same warning lets the tab open and imports the order.
            answers.Enqueue("OK")
            tabs.SelectedTab = page
            Assert.Contains("Once Release Track is prepared", answers.Seen.Last())
            Assert.True(p.IsReleaseTrackExist)
            ' There is one lien per mortgage company that has a name, so two here.
            Assert.Equal({"Lien 1", "Lien 2"}, LienTabs(page))
            ' The import puts the last word of the seller's name into the last-name box.
            Assert.Equal("Seller", Dialogs.Find(Of TextBox)(page, "txtLName_S1").Text)
            Assert.Equal("5 Oak Rd", Dialogs.Find(Of TextBox)(page, "txtPropStreet").Text)
            Assert.Equal({"First Bank", "Second Bank"}, Dialogs.AllControls(page).OfType(Of TextBox)().Where(Function(b) b.Name = "txtPayoffEntity").Select(Function(b) b.Text))
            host.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MoreBuyersAddsEditsAndRemovesNamesThatTheFileKeeps()
        Using t As New HudTestCase, answers As New Dialogs
            Dim p As Purchase = NewCase(t)
            p.ReCreateReleaseTrack()
            Dim tab As ElbeZa.HUD.ReleaseTrack = ShowTab(p)
            ' Fills the detail dialog and presses OK. A Nothing first name leaves that box as it
            ' is, which lets an edit change only the last name.
            Dim detail = Function(first As String, last As String) New Action(Of Form)(
                Sub(f)
                    If first IsNot Nothing Then Dialogs.Find(Of TextBox)(f, "txtFName").Text = first
                    Dialogs.Find(Of TextBox)(f, "txtLName").Text = last
                    Dialogs.Find(Of Button)(f, "btnOK").PerformClick()
                End Sub)
            ' Each click below opens a dialog that takes the next queued answer, so every answer
            ' is queued before its click.
            answers.Enqueue(New Action(Of Form)(
                Sub(more)
                    Dim strip As ToolStrip = Dialogs.AllControls(more).OfType(Of ToolStrip)().First()
                    answers.Enqueue(detail("Bob", "Brown"))
                    Dialogs.ClickItem(strip.Items("New"))
                    answers.Enqueue(detail("Cy", "Cole"))
                    Dialogs.ClickItem(strip.Items("New"))
                    ' Edit acts on the row that was added last, so the name made of Cy and Cole
                    ' becomes Cy Coleman.
                    answers.Enqueue(detail(Nothing, "Coleman"))
                    Dialogs.ClickItem(strip.Items("Edit"))
                    answers.Enqueue("Yes")
                    ' Moves the grid's binding position to the first row, so Remove, after the
                    ' queued Yes, deletes the name made of Bob and Brown.
                    CType(more.Controls.Find("pnlTrans_", True).First().Controls.OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().First().DataSource, BindingSource).Position = 0
                    Dialogs.ClickItem(strip.Items("Remove"))
                    Dialogs.Find(Of Button)(more, "btnOK").PerformClick()
                End Sub))
            Dialogs.Find(Of Button)(tab, "btnBorrMore").PerformClick()

            ' The lambda captures the variable p, not its value, so after p is reassigned below it
            ' reads the reloaded purchase.
            Dim names = Function() p.ReleaseTrackBO.OrderInfo.MoreBorrowers.DataView.Cast(Of DataRowView).Select(Function(r) r("FName").ToString() & " " & r("LName").ToString()).ToArray()
            Assert.Equal({"Cy Coleman"}, names())
            t.Manager.SaveFile(t.Manager.LoadedFileName, False, False)
            t.Manager.LoadFile(t.Manager.LoadedFileName)
            ' LoadFile gives the manager a new purchase object, so p must be taken again.
            p = t.Manager.PurchaseBO
            Assert.Equal({"Cy Coleman"}, names())
            tab.FindForm().Close()
        End Using
    End Sub

    <Fact>
    Public Sub ServiceAccountIsCreatedOnlyWithMatchingPasswords()
        ' Started before the case is built, as in each test here that creates an account or
        ' submits an order.
        Services.Start()
        Using t As New HudTestCase, program As New Program(t), answers As New Dialogs
            Dim p As Purchase = NewCase(t)
            p.ReCreateReleaseTrack()
            Dim tab As ElbeZa.HUD.ReleaseTrack = ShowTab(p)
            answers.Enqueue(New Action(Of Form)(
                Sub(f)
                    Dialogs.Find(Of TextBox)(f, "txtCompany").Text = "Title Firm"
                    Dialogs.Find(Of TextBox)(f, "txtContactName").Text = "Jane Agent"
                    Dialogs.Find(Of TextBox)(f, "txtPhone").Text = "555-0100"
                    Dialogs.Find(Of TextBox)(f, "txtEmail").Text = "jane@title.example"
                    Dialogs.Find(Of TextBox)(f, "txtFilerAddress").Text = "1 Main St"
                    Dialogs.Find(Of TextBox)(f, "txtFilerCity").Text = "Newark"
                    Dialogs.Find(Of ComboBox)(f, "cboFilerState").SelectedValue = "NJ"
                    Dialogs.Find(Of Control)(f, "mskFilerZip").Text = "07102"
                    Dim type As ComboBox = Dialogs.Find(Of ComboBox)(f, "cboFedIDType")
                    type.SelectedValue = CInt(Constants.TaxIdType.EIN)
                    ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so
                    ' the handler the dialog needs is invoked by reflection.
                    GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(type, {EventArgs.Empty})
                    ' A fresh tax ID makes the account new on every run.
                    Dialogs.Find(Of Control)(f, "mskFedID").Text = Services.NewTaxID()
                    Dialogs.Find(Of CheckBox)(f, "chkSaveAsDefault").Checked = False
                    Dialogs.Find(Of CheckBox)(f, "chkAgreeTerms").Checked = True
                    Dialogs.Find(Of TextBox)(f, "txtNewPwd").Text = "secret1"
                    ' The passwords differ on the first submit, which must be refused with a
                    ' message.
                    Dialogs.Find(Of TextBox)(f, "txtReNewPwd").Text = "secret2"
                    Dialogs.Find(Of Button)(f, "btnSubmit").PerformClick()
                    Dialogs.Find(Of TextBox)(f, "txtReNewPwd").Text = "secret1"
                    Dialogs.Find(Of Button)(f, "btnSubmit").PerformClick()
                    ' Closes the dialog only if the successful submit left it open.
                    If f.Visible Then f.Close()
                End Sub))
            Item(tab, "tsRTSrvAct_").PerformClick()
            ' Seen(0) is the filer dialog itself. A count of three means no window appeared
            ' besides the dialog and its two messages.
            Assert.Contains("The passwords you typed do not match", answers.Seen(1))
            Assert.Contains("Release Track account created.", answers.Seen(2))
            Assert.Equal(3, answers.Seen.Count)
            tab.FindForm().Close()
        End Using
    End Sub

    <Fact>
    Public Sub EditFilerKeepsTheDigitsOfTaxIDAndZipThatTheSubmitChecks()
        Using t As New HudTestCase, program As New Program(t), answers As New Dialogs
            Dim p As Purchase = NewCase(t)
            p.ReCreateReleaseTrack()
            Dim tab As ElbeZa.HUD.ReleaseTrack = ShowTab(p)
            answers.Enqueue(New Action(Of Form)(
                Sub(f)
                    Dim type As ComboBox = Dialogs.Find(Of ComboBox)(f, "cboFedIDType")
                    type.SelectedValue = CInt(Constants.TaxIdType.EIN)
                    GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(type, {EventArgs.Empty})
                    ' Typed as bare digits into the mask.
                    Dialogs.Find(Of Control)(f, "mskFedID").Text = "123456789"
                    Dialogs.Find(Of Control)(f, "mskFilerZip").Text = "07102"
                    Dialogs.Find(Of CheckBox)(f, "chkSaveAsDefault").Checked = False
                    Dialogs.Find(Of Button)(f, "btnOk").PerformClick()
                End Sub))
            Item(tab, "tsEditFiler_").PerformClick()
            ' The filer keeps only the digits, as the submit expects them.
            Assert.Equal({"123456789", "07102"}, {p.ReleaseTrackBO.FilerBO.FedID, p.ReleaseTrackBO.FilerBO.Address.Zip})
            tab.FindForm().Close()
        End Using
    End Sub

    <Fact>
    Public Sub SubmitRefusesAWrongPasswordThenGivesNumbersAndTheLetters()
        Services.Start()
        Using t As New HudTestCase, program As New Program(t), answers As New Dialogs
            Dim rt As BO.ReleaseTrack = NewOrder(t, Services.NewTaxID())
            Dim tab As ElbeZa.HUD.ReleaseTrack = ShowTab(t.Manager.PurchaseBO)
            Dim password = Function(pwd As String) New Action(Of Form)(
                Sub(f)
                    Dialogs.Find(Of TextBox)(f, "txtPwd").Text = pwd
                    ' Presses whatever button the form's AcceptButton names, not a button found by
                    ' its name.
                    f.AcceptButton.PerformClick()
                End Sub)
            ' Yes confirms the submit; the password form then gets a wrong password.
            answers.Enqueue("Yes", password("wrong99"))
            Dialogs.ClickItem(Item(tab, "Submit"))
            Assert.Contains("Invalid filer tax ID or password", answers.Seen.Last())
            Assert.False(rt.IsReleaseTrackSubmitted)

            Dim letters As New List(Of String)
            ' The queue holds, in order: the confirmation, the correct password, two message
            ' boxes, and the window with the letters.
            answers.Enqueue("Yes", password("secret1"), "OK", "OK", ReadDocument(letters))
            Dialogs.ClickItem(Item(tab, "Submit"))
            Assert.True(rt.IsReleaseTrackSubmitted, answers.Text)
            Assert.Contains("Order Submitted Successfully", answers.Text)
            ' A lien's confirmation number is the order's number followed by a dash and more text.
            Assert.StartsWith(rt.OrderInfo.ConfirmationID & "-", rt.TracksList(1).ConfirmationID)
            ' Sorting places the order's number first, because a string sorts before any longer
            ' string that starts with it.
            Assert.Equal({rt.OrderInfo.ConfirmationID, rt.TracksList(0).ConfirmationID, rt.TracksList(1).ConfirmationID}, Dialogs.AllControls(tab).OfType(Of TextBox)().Where(Function(b) b.Name = "txtConfirmationNum").Select(Function(b) b.Text).OrderBy(Function(n) n))
            Assert.Contains("Release Tracking Invoice", letters(0))
            Assert.Contains(rt.OrderInfo.ConfirmationID, letters(0))
            ' Splitting on the greeting gives one more part than it has occurrences, so the
            ' expected two letters are one per lien.
            Assert.Equal(2, letters(0).Split({"Dear Sir or Madam:"}, StringSplitOptions.None).Length - 1)
            ' The loan number comes from the first mortgage company's account.
            Assert.Contains("Re: Payoff of loan # L-1", letters(0))
            Assert.Contains("Second Bank", letters(0))
            tab.FindForm().Close()
        End Using
    End Sub

    <Fact>
    Public Sub PrintOfASubmittedOrderGivesTheChosenLettersOnly()
        Services.Start()
        Using t As New HudTestCase, program As New Program(t), answers As New Dialogs
            Dim rt As BO.ReleaseTrack = NewOrder(t, Services.NewTaxID())
            ' Submits through the business object, without the dialogs, so that Print finds an
            ' order that is already submitted.
            rt.SubmitOrder("secret1")
            Dim tab As ElbeZa.HUD.ReleaseTrack = ShowTab(t.Manager.PurchaseBO)
            Dim letters As New List(Of String)
            Dim options = Function(invoice As Boolean, payoff As Boolean) New Action(Of Form)(
                Sub(f)
                    Dialogs.Find(Of CheckBox)(f, "chkInv_").Checked = invoice
                    Dialogs.Find(Of CheckBox)(f, "chkPayoff_").Checked = payoff
                    Dialogs.Find(Of Button)(f, "btnOk").PerformClick()
                    If f.Visible Then f.Close()
                End Sub)
            ' With neither box checked, the form shows a message, which the queued OK answers.
            answers.Enqueue(options(False, False), "OK")
            Dialogs.ClickItem(Item(tab, "Print"))
            Assert.Contains("No print option is selected.", answers.Seen.Last())
            ' Payoff letters only: both mortgage companies appear and the invoice does not.
            answers.Enqueue(options(False, True), ReadDocument(letters))
            Dialogs.ClickItem(Item(tab, "Print"))
            ' Invoice only: the second document has no letter greeting.
            answers.Enqueue(options(True, False), ReadDocument(letters))
            Dialogs.ClickItem(Item(tab, "Print"))

            Assert.DoesNotContain("Invoice", letters(0))
            Assert.Contains("First Bank", letters(0))
            Assert.Contains("Second Bank", letters(0))
            Assert.Contains("Release Tracking Invoice", letters(1))
            Assert.DoesNotContain("Dear Sir or Madam", letters(1))
            tab.FindForm().Close()
        End Using
    End Sub

    <Fact>
    Public Sub OrderStatusRefusesFromAfterToAndShowsAndPrintsTheOrders()
        Services.Start()
        Using t As New HudTestCase, program As New Program(t), answers As New Dialogs
            Dim rt As BO.ReleaseTrack = NewOrder(t, Services.NewTaxID())
            rt.SubmitOrder("secret1")
            Dim tab As ElbeZa.HUD.ReleaseTrack = ShowTab(t.Manager.PurchaseBO)
            Dim grid As DataTable = Nothing
            Dim report As New List(Of String)
            ' Answers, in order: the status form, the OK for the date message, the grid window,
            ' and the printed report.
            answers.Enqueue(New Action(Of Form)(
                Sub(f)
                    Dialogs.Find(Of RadioButton)(f, "optAllFiles").Checked = True
                    Dialogs.Find(Of TextBox)(f, "txtPwd").Text = "secret1"
                    ' A From date after To, which is left at its default, must be refused with a
                    ' message.
                    Dialogs.Find(Of DateTimePicker)(f, "dtpFromDate").Value = Today.AddDays(1)
                    Dialogs.Find(Of Button)(f, "btnShow").PerformClick()
                    ' Yesterday keeps the range valid, so Show opens the grid window.
                    Dialogs.Find(Of DateTimePicker)(f, "dtpFromDate").Value = Today.AddDays(-1)
                    Dialogs.Find(Of Button)(f, "btnShow").PerformClick()
                End Sub), "OK", New Action(Of Form)(
                Sub(f)
                    ' The grid's DataSource is kept so its rows can be checked after the window
                    ' closes.
                    grid = CType(Dialogs.AllControls(f).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().First().DataSource, DataTable)
                    Dialogs.Find(Of Button)(f, "btnPrint_").PerformClick()
                End Sub), ReadDocument(report))
            Dialogs.ClickItem(Item(tab, "OrderStatus"))
            Assert.Contains("From date must not be later than To date.", answers.Seen(1))
            Assert.Equal({"First Bank", "Second Bank"}, grid.Rows.Cast(Of DataRow).Select(Function(r) r("PayoffEntity").ToString()).OrderBy(Function(s) s))
            Assert.Contains("Release Track Order Status", report(0))
            Assert.Contains("Title Firm", report(0))
            Assert.Contains("Second Bank", report(0))
            tab.FindForm().Close()
        End Using
    End Sub

    <Fact>
    Public Sub EditedTemplateIsSavedInTheUserFolderAndRestoreGoesBackToTheOriginal()
        Using t As New HudTestCase, answers As New Dialogs
            Dim p As Purchase = NewCase(t)
            p.ReCreateReleaseTrack()
            Dim tab As ElbeZa.HUD.ReleaseTrack = ShowTab(p)
            ' The path of the invoice template inside the user's template folder.
            Dim userCopy As String = ElbeZa.HUD.Common.GetUserRTTemplateFolderPath(True) & ElbeZa.HUD.Common.GetRTTemplateName(Constants.RTTemplateID.Invoice)
            ' A list of the folder's files before the test, so that Finally deletes only files
            ' this test created.
            Dim before As String() = Directory.GetFiles(ElbeZa.HUD.Common.GetUserRTTemplateFolderPath(False))
            Dim editable As Boolean
            Try
                answers.Enqueue(New Action(Of Form)(
                    Sub(f)
                        Dim strip As ToolStrip = Dialogs.AllControls(f).OfType(Of ToolStrip)().First(Function(s) s.Items.ContainsKey("tsEdit_"))
                        strip.Items("tsEdit_").PerformClick()
                        Dim doc As TXTextControl.TextControl = Dialogs.AllControls(f).OfType(Of TXTextControl.TextControl)().First()
                        ' The document must become editable once Edit is clicked.
                        editable = Not doc.ReadOnly
                        ' Inserts text at the very start of the document.
                        doc.Select(0, 0)
                        doc.SelectedText = "Our own "
                        strip.Items("tsSave_").PerformClick()
                        f.Close()
                    End Sub))
                Item(tab, "tsESInvEdit_").PerformClick()
                Assert.True(editable)
                ' After Save, the template's full name resolves to the edited user copy.
                Assert.StartsWith("Our own Release Tracking Invoice", ReadText(ElbeZa.HUD.Common.GetRTTemplateFullName(Constants.RTTemplateID.Invoice)))
                Assert.Equal(userCopy, ElbeZa.HUD.Common.GetRTTemplateFullName(Constants.RTTemplateID.Invoice))

                ' Yes confirms the restore; OK answers the completion message.
                answers.Enqueue("Yes", "OK")
                Item(tab, "tsESInvRestore_").PerformClick()
                Assert.Contains("Restore complete successfully.", answers.Text)
                ' Restore deletes the user copy, so the full name resolves back to the original
                ' template.
                Assert.False(File.Exists(userCopy))
                Assert.StartsWith("Release Tracking Invoice", ReadText(ElbeZa.HUD.Common.GetRTTemplateFullName(Constants.RTTemplateID.Invoice)))
            Finally
                ' Removes only the files that were added, even when an assertion above failed.
                For Each f As String In Directory.GetFiles(ElbeZa.HUD.Common.GetUserRTTemplateFolderPath(False)).Except(before)
                    File.Delete(f)
                Next
                tab.FindForm().Close()
            End Try
        End Using
    End Sub

    ''' <summary>The text of an RTF template as the text control shows it.</summary>
    Private Shared Function ReadText(ByVal fileName As String) As String
        Using doc As New TXTextControl.TextControl
            ' Loads the file as RTF into a control that is never shown. Text then gives the plain
            ' text without formatting.
            doc.Load(fileName, TXTextControl.StreamType.RichTextFormat)
            Return doc.Text
        End Using
    End Function

    <Fact>
    Public Sub ReImportRebuildsTheOrderFromTheFileAfterConfirmation()
        Using t As New HudTestCase, answers As New Dialogs
            Dim p As Purchase = NewCase(t)
            p.ReCreateReleaseTrack()
            Dim tab As ElbeZa.HUD.ReleaseTrack = ShowTab(p)
            ' Adds a third lien, and the first lien's payoff box is changed, so the re-import has
            ' changes to throw away.
            Dialogs.ClickItem(Item(tab, "Add"))
            Dialogs.Find(Of TextBox)(tab, "txtPayoffEntity").Text = "Changed Bank"
            Assert.Equal({"Lien 1", "Lien 2", "Lien 3"}, LienTabs(tab))

            ' No keeps every change in the order.
            answers.Enqueue("No")
            Item(tab, "tsReImport").PerformClick()
            Assert.Equal("Changed Bank", p.ReleaseTrackBO.TracksList(0).PayoffEntity)

            ' Yes rebuilds the order from the saved purchase: two liens again, with the first
            ' mortgage company's name.
            answers.Enqueue("Yes")
            Item(tab, "tsReImport").PerformClick()
            Assert.Contains("All changes made in the Release Track will be lost", answers.Seen.Last())
            Assert.Equal({"Lien 1", "Lien 2"}, LienTabs(tab))
            Assert.Equal("First Bank", p.ReleaseTrackBO.TracksList(0).PayoffEntity)
            Assert.Equal("First Bank", Dialogs.Find(Of TextBox)(tab, "txtPayoffEntity").Text)
            tab.FindForm().Close()
        End Using
    End Sub

End Class
