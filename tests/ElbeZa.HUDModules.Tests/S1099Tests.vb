Imports ElbeZa.HUD
Imports ElbeZa.HUD.BO
Imports Xunit

''' <summary>
''' The 1099-S tab (056) over the case's 1099-S objects and the filing service stand-in.
''' </summary>
Public Class S1099Tests

    ''' <summary>
    ''' This variant sets the 1099-S fields directly after ReCreate1099: file number, today's
    ''' closing date, proceeds and allocation of 300000, and the seller's tax ID. That gives a
    ''' submission every entry it needs.
    ''' </summary>
    Private Shared Function NewCase(ByVal t As HudTestCase, ByVal filerTaxID As String) As BO._1099s
        t.Manager.CreateNew(Constants.FileType.Purchase)
        t.Manager.PurchaseBO.Seller.Name1 = "Ann Seller"
        t.Manager.PurchaseBO.ReCreate1099()
        Dim s1099 As BO._1099s = t.Manager.PurchaseBO._1099sBO
        With s1099.FilerBO
            .Name1 = "Title Firm"
            .FedIDType = Constants.TaxIdType.EIN
            .FedID = filerTaxID
        End With
        With s1099.TransInfo
            .FileNum = "F-100"
            .ClosingDate = Today.ToShortDateString
            .GrossProceed = 300000
        End With
        With s1099.SellersList(0)
            .Name1 = "Ann Seller"
            .TaxID = "123456789"
            .GrossAllocation = 300000
        End With
        Return s1099
    End Function

    ''' <summary>
    ''' The form is shown so its controls exist, then filled and submitted. It is returned open so
    ''' the caller can read Is1099sSuccessful.
    ''' </summary>
    Private Shared Function Submit(ByVal s1099 As BO._1099s, ByVal sellerIndex As Integer, ByVal pwd As String, ByVal signed As Boolean) As frmSubmit1099s
        Dim frm As New frmSubmit1099s(s1099, s1099.SellersList(sellerIndex).TransID)
        frm.Show()
        Dialogs.Find(Of TextBox)(frm, "txtPwd").Text = pwd
        Dialogs.Find(Of CheckBox)(frm, "chkSigned").Checked = signed
        Dialogs.Find(Of Button)(frm, "btnSubmit").PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub SubmitGivesAConfirmationNumberOnlyWhenSignedWithTheFilersPassword()
        Services.Start()
        Using t As New HudTestCase, answers As New Dialogs
            ' A new tax ID makes this filer new at the service. The first signed submission sets
            ' the password, so a later submission with a different password is refused.
            Dim s1099 As BO._1099s = NewCase(t, Services.NewTaxID())
            Dim seller As Seller = s1099.SellersList(0)

            ' Left unsigned, the submission fails and the seller gets no confirmation number.
            Assert.False(Submit(s1099, 0, "secret1", False).Is1099sSuccessful)
            Assert.Contains("signed by Seller checkbox must be selected", answers.Text)
            Assert.Equal("", seller.ConfirmationID)

            Assert.True(Submit(s1099, 0, "secret1", True).Is1099sSuccessful)
            Assert.NotEqual("", seller.ConfirmationID)
            Assert.DoesNotContain("Can not save password", answers.Text)

            Dim second As Seller = s1099.SellersList.Add()
            second.Name1 = "Bob Seller" : second.TaxID = "987654321"
            ' The same filer with a different password: the service refuses it, and the second
            ' seller stays unconfirmed.
            Assert.False(Submit(s1099, 1, "other99", True).Is1099sSuccessful)
            Assert.Contains("Invalid filer tax ID or password", answers.Text)
            Assert.Equal("", second.ConfirmationID)
        End Using
    End Sub

    ''' <summary>
    ''' Only direct children, in Controls order. The tests rely on these indexes: old, new and
    ''' confirm in the password form, and tax ID then password in the report form.
    ''' </summary>
    Private Shared Function Boxes(ByVal frm As Form) As List(Of TextBox)
        Return frm.Controls.OfType(Of TextBox)().ToList()
    End Function

    <Fact>
    Public Sub ChangedPasswordIsTheOneTheSubmissionReportTakes()
        Services.Start()
        Using t As New HudTestCase, answers As New Dialogs
            Dim s1099 As BO._1099s = NewCase(t, Services.NewTaxID())
            Assert.True(Submit(s1099, 0, "secret1", True).Is1099sSuccessful)

            ' frmPassword is created by name through Activator with s1099 as the constructor
            ' argument. pwd is typed Object, so Show, AcceptButton and CallerNeedRefresh are
            ' late-bound calls.
            Dim pwd As Object = Activator.CreateInstance(GetType(frmSubmit1099s).Assembly.GetType("ElbeZa.HUD.frmPassword"), s1099)
            pwd.Show()
            ' Each entry is old, new and confirm. The first is rejected for length, the second for
            ' mismatch, and only the third is a valid change.
            For Each entry As String() In {New String() {"secret1", "short", "short"}, New String() {"secret1", "secret22", "secret23"}, New String() {"secret1", "secret22", "secret22"}}
                For i As Integer = 0 To 2
                    Boxes(pwd)(i).Text = entry(i)
                Next
                pwd.AcceptButton.PerformClick()
            Next
            ' Counted from the end: the third and second messages from last belong to the two
            ' rejected entries.
            Assert.Contains("Password must be between", answers.Seen(answers.Seen.Count - 3))
            Assert.Contains("do not match", answers.Seen(answers.Seen.Count - 2))
            Assert.True(pwd.CallerNeedRefresh, answers.Text)

            Dim report As New frmFiler1099sRpt(s1099)
            report.Show()
            ' Index 1 is the password box. The old password must now fail at the service.
            Boxes(report)(1).Text = "secret1"
            report.AcceptButton.PerformClick()
            Assert.False(report.Is1099sDataRetSuccessful)
            Assert.Contains("Invalid filer tax ID or password", answers.Text)
            Boxes(report)(1).Text = "secret22"
            report.AcceptButton.PerformClick()
            Assert.True(report.Is1099sDataRetSuccessful)
            Dim row As DataRow = report.Filer1099sData.Rows(0)
            Assert.Equal("Ann Seller", row("Name1"))
            Assert.Equal("Title Firm", row("FirmName"))
            ' The report row returns the submitted data, including the 300000 allocation.
            Assert.Equal(300000.0, row("AllocationAmt"))
        End Using
    End Sub

    <Fact>
    Public Sub AddedSellersGetNumberedTabsAndDeleteRenumbersThem()
        Using t As New HudTestCase, answers As New Dialogs
            Dim s1099 As BO._1099s = NewCase(t, Services.NewTaxID())
            Dim host As New Form
            Dim sellers As New ucSellersList(t.Manager.PurchaseBO)
            host.Controls.Add(sellers)
            host.Show()
            Dim tabs As TabControl = Dialogs.Find(Of TabControl)(sellers, "tabMain_")
            ' The seller toolbar is the first ToolStrip inside grpSeller_.
            Dim items As ToolStripItemCollection = sellers.Controls.Find("grpSeller_", True).First().Controls.OfType(Of ToolStrip)().First().Items
            Assert.Equal({"Seller 1"}, tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
            ' With a single seller Delete is hidden, so the list can never be emptied.
            Assert.False(items("Delete").Available)

            Dialogs.ClickItem(items("Add"))
            Dialogs.ClickItem(items("Add"))
            Assert.Equal({"Seller 1", "Seller 2", "Seller 3"}, tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
            Assert.Equal(3, s1099.SellersList.Count)
            Assert.True(items("Delete").Available)

            ' The middle tab is deleted. The remaining tabs are renumbered, so "Seller 3" becomes
            ' "Seller 2".
            tabs.SelectedIndex = 1
            answers.Enqueue("Yes")
            Dialogs.ClickItem(items("Delete"))
            Assert.Equal({"Seller 1", "Seller 2"}, tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
            Assert.Equal(2, s1099.SellersList.Count)
            host.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ExemptionFormWithAnAssuranceMissingAsksForA1099S()
        Using t As New HudTestCase, answers As New Dialogs
            Dim s1099 As BO._1099s = NewCase(t, Services.NewTaxID())
            Dim host As New Form
            Dim sellers As New ucSellersList(t.Manager.PurchaseBO)
            host.Controls.Add(sellers)
            host.Show()
            Dim items As ToolStripItemCollection = Dialogs.AllControls(sellers).OfType(Of ToolStrip)().First().Items
            ' The action clicks the OK button of whichever form comes next.
            answers.Enqueue(New Action(Of Form)(Sub(f) Dialogs.AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()))
            Dialogs.ClickItem(items("PrintException"))
            ' The first dialog names the Seller Assurances. A later message says a 1099-S return
            ' is required.
            Assert.Contains("Seller Assurances", answers.Seen(0))
            Assert.Contains("you are required to file 1099-S return", answers.Text)
            host.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EditFilerBindsEveryEntryOfANewFilerAndSaveAsDefaultWritesThem()
        ' The data provider is registered before the tab is built.
        CaseManagementTests.RegisterProvider()
        ' The saved defaults, put back after; a default filer of this name only, so the tab opens.
        Dim regKey As Func(Of Microsoft.Win32.RegistryKey) = Function() Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference\Filer")
        Dim oldValues = regKey().GetValueNames().ToDictionary(Function(n) n, Function(n) regKey().GetValue(n))
        Array.ForEach(regKey().GetValueNames(), Sub(n) regKey().DeleteValue(n))
        regKey().SetValue("Name1", "Old Firm")
        Using t As New HudTestCase, answers As New Dialogs
            ' An empty filer tax ID, so the test can check that the ID typed in the dialog is
            ' bound.
            Dim s1099 As BO._1099s = NewCase(t, "")
            Dim host As New Form
            Dim tab As New HUD._1099s(t.Manager.PurchaseBO)
            host.Controls.Add(tab)
            host.Show()
            Try
                Dim fill As Action(Of Form) = Nothing
                ' fill queues itself again and dismisses any other form, so it still reaches
                ' frmDefaultSettings if a notice opens first.
                fill = Sub(f)
                        ' The gross-proceeds notice may come first.
                        If f.GetType().Name <> "frmDefaultSettings" Then answers.Enqueue(fill) : Dialogs.AllControls(f).OfType(Of Button)().First().PerformClick() : Return
                        Dialogs.Find(Of TextBox)(f, "txtName1").Text = "New Firm"
                        Dialogs.Find(Of Control)(f, "mskFedID").Text = "987654321"
                        Dialogs.Find(Of ComboBox)(f, "cboFilerState").SelectedValue = "NY"
                        Dialogs.Find(Of TextBox)(f, "txtFilerAddress").Text = "1 Main St"
                        Dialogs.Find(Of TextBox)(f, "txtFilerCity").Text = "New York"
                        Dialogs.Find(Of Control)(f, "mskFilerZip").Text = "10001"
                        Dialogs.Find(Of CheckBox)(f, "chkSaveAsDefault").Checked = True
                        ' The first OK has no phone number, so "Filer Phone # is required."
                        ' appears. The phone is then typed and OK pressed again.
                        Dialogs.Find(Of Button)(f, "btnOk").PerformClick()
                        Dialogs.Find(Of Control)(f, "mskPhone").Text = "2125550100"
                        Dialogs.Find(Of Button)(f, "btnOk").PerformClick()
                    End Sub
                answers.Enqueue(fill)
                Dialogs.AllControls(tab).OfType(Of ToolStrip)().SelectMany(Function(ts) ts.Items.OfType(Of ToolStripItem)()).First(Function(i) i.Name = "tsEditFiler").PerformClick()
                Assert.Contains("Filer Phone # is required.", answers.Text)
                Assert.Equal({"New Firm", "987654321", "NY"}, {s1099.FilerBO.Name1, s1099.FilerBO.FedID, s1099.FilerBO.Address.State})
                ' A new Default1099Settings reads the saved defaults back, proving that Save as
                ' default wrote them.
                Dim saved As New BO.Default1099Settings
                Assert.Equal({"New Firm", "987654321", "NY"}, {saved.Name1, saved.FedID, saved.Address.State})
            Finally
                ' Values written by the test are cleared before the old defaults are restored.
                Array.ForEach(regKey().GetValueNames(), Sub(n) regKey().DeleteValue(n))
                For Each value In oldValues
                    regKey().SetValue(value.Key, value.Value)
                Next
                host.Close()
            End Try
        End Using
    End Sub

End Class
