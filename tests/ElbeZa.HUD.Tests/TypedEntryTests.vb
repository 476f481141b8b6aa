Imports System.Windows.Forms
Imports ElbeZa.HUD
Imports Infragistics.Win.UltraWinEditors
Imports Xunit

''' <summary>
''' What the user types on the purchase HUD-1 page: amounts keystroke by keystroke, with the totals
''' following, and dates kept through save and open.
''' </summary>
Public Class TypedEntryTests

    ''' <summary>Types into the box as the keyboard does: it takes the focus, then one character message a key.</summary>
    Friend Shared Sub Type(ByVal box As Control, ByVal keys As String)
        Assert.True(box.Focus())
        Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        For Each key As Char In keys
            wndProc.Invoke(box, New Object() {Message.Create(box.Handle, &H102, New IntPtr(AscW(key)), IntPtr.Zero)})
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>A window message to the control as the message loop hands it on (a mouse message at 5,5 in it).</summary>
    Friend Shared Sub Send(ByVal box As Control, ByVal msg As Integer, ByVal wParam As Integer)
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, New Object() {Message.Create(box.Handle, msg, New IntPtr(wParam), New IntPtr(&H50005))})
    End Sub

    ''' <summary>
    ''' Line 801 rebinds section 800 at each keystroke (line 803 follows it): the typed digits stay
    ''' in order, and the charge reaches line 1400, line 103 and the cash of line 303.
    ''' </summary>
    <Fact>
    Public Sub AmountTypedIntoLine801IsKeptAndCarriedIntoTheTotals()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1200, 900)}, answers As New Dialogs
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim screen = PartyContactsTests.ShowPurchaseScreen(host)
            Dim shown As Func(Of String, String) = Function(name) Dialogs.Find(Of Control)(screen, name).Text
            Type(Dialogs.Find(Of UltraCurrencyEditor)(screen, "uce801Amt"), "1500")
            Assert.Equal("1500", shown("uce801Amt"))
            Type(Dialogs.Find(Of UltraCurrencyEditor)(screen, "uce802Amt"), "")
            Assert.Equal(1500.0, t.Manager.PurchaseBO.Group800.Line1Amount)
            Assert.Equal("$1,500.00", shown("uce801Amt"))
            Assert.Equal("$1,500.00", shown("uce1400Amt_B"))
            Assert.Equal("$1,500.00", shown("uce103Amt"))
            Assert.Equal("$1,500.00", shown("uce303Amt"))
        End Using
    End Sub
    ''' <summary>Ticks the picker's box, picks the date and leaves the picker for the next box.</summary>
    Friend Shared Sub PickDate(ByVal picker As DateTimePicker, ByVal day As Date, ByVal nextBox As Control)
        Assert.True(picker.Focus())
        picker.Checked = True
        picker.Value = day
        Type(nextBox, "")
    End Sub

    ''' <summary>Saves the case, starts a new one, opens the case again and shows it, as File Open does.</summary>
    Private Shared Sub SaveAndReopen(ByVal t As HudTestCase, ByVal screen As GUI.Controls.HUD1)
        Dim file As String = IO.Path.Combine(t.Folder, "Dates.hud")
        t.Manager.SaveFile(file, False, False)
        t.Manager.CreateNew(Constants.FileType.Purchase)
        screen.RefreshControl()
        t.Manager.LoadFile(file)
        screen.RefreshControl()
    End Sub

    ''' <summary>
    ''' A proration date ticked and picked on line 510, then left for the next box, is in the case
    ''' saved, and the reopened case shows it.
    ''' </summary>
    <Fact>
    Public Sub DatePickedOnLine510IsSavedAndShownAgain()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1200, 900)}, answers As New Dialogs
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim screen = PartyContactsTests.ShowPurchaseScreen(host)
            PickDate(Dialogs.Find(Of DateTimePicker)(screen, "dtp510From"), New Date(2026, 3, 15), Dialogs.Find(Of Control)(screen, "txt510Desc"))
            SaveAndReopen(t, screen)
            Assert.True(t.Manager.PurchaseBO.Group500.Line10.FromDateExists)
            Dim picker As DateTimePicker = Dialogs.Find(Of DateTimePicker)(screen, "dtp510From")
            Assert.True(picker.Checked)
            Assert.Equal(New Date(2026, 3, 15), picker.Value.Date)
        End Using
    End Sub

    ''' <summary>A month typed into line 510's date (7) and left at once is in the case, not only on screen.</summary>
    <Fact>
    Public Sub DateTypedOnLine510AndLeftIsKept()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1200, 900)}, answers As New Dialogs
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim screen = PartyContactsTests.ShowPurchaseScreen(host)
            Dim picker As DateTimePicker = Dialogs.Find(Of DateTimePicker)(screen, "dtp510From")
            PickDate(picker, New Date(2026, 3, 15), Dialogs.Find(Of Control)(screen, "txt510Desc"))
            Send(picker, &H100, Keys.Right)
            Type(picker, "7")
            Type(Dialogs.Find(Of Control)(screen, "txt510Desc"), "")
            Assert.Equal("7/15/2026", t.Manager.PurchaseBO.Group500.Line10.FromDate)
        End Using
    End Sub

    ''' <summary>The Case Info tab's dates (a designer-made control) are kept the same way.</summary>
    <Fact>
    Public Sub ContractDatePickedOnCaseInfoIsSaved()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1200, 900)}, answers As New Dialogs
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim screen = PartyContactsTests.ShowPurchaseScreen(host)
            Dim tabs As TabControl = Dialogs.Find(Of TabControl)(screen, "tabMain")
            tabs.SelectedTab = tabs.TabPages(Constants.HudTabs.CaseInfo.ToString)
            PickDate(Dialogs.Find(Of DateTimePicker)(screen, "dtpContractDate"), New Date(2026, 2, 1), Dialogs.Find(Of Control)(screen, "uceTransAmt"))
            SaveAndReopen(t, screen)
            Assert.True(t.Manager.PurchaseBO.GroupB.ContractDateExists)
            Assert.Equal(New Date(2026, 2, 1), CDate(t.Manager.PurchaseBO.GroupB.ContractDate))
        End Using
    End Sub
    ''' <summary>The Linked Docs search box has room on its tool strip to type the text searched for.</summary>
    <Fact>
    Public Sub LinkedDocsSearchBoxCanBeTypedIn()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1200, 900)}, answers As New Dialogs
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim docs As New GUI.ucLinkedDocs(t.Manager.PurchaseBO) With {.Dock = DockStyle.Fill}
            host.Controls.Add(docs)
            host.Show()
            Application.DoEvents()
            Dim search As ToolStripTextBox = Dialogs.AllControls(docs).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.OfType(Of ToolStripTextBox)()).Single()
            Assert.True(search.Bounds.Width >= 100)
            Type(search.TextBox, "deed")
            Assert.Equal("deed", search.Text)
        End Using
    End Sub

    ''' <summary>
    ''' 101 and 102 typed in: 401 and 402 follow, and so do 420, 601 and the cash to the seller
    ''' (603); the cash lines show their whole text; the price also becomes the assessed value and
    ''' the brokerage sale price.
    ''' </summary>
    <Fact>
    Public Sub SalesPriceAndPersonalPropertyReachTheSellersSide()
        Using t As New HudTestCase, registered As New RegisteredProvider(t.Provider), host As New Form With {.ShowInTaskbar = False, .Size = New Drawing.Size(1200, 900)}, answers As New Dialogs
            t.Manager.CreateNew(Constants.FileType.Purchase)
            Dim screen = PartyContactsTests.ShowPurchaseScreen(host)
            Dim shown As Func(Of String, String) = Function(name) Dialogs.Find(Of Control)(screen, name).Text
            Type(Dialogs.Find(Of Control)(screen, "uce101Amt"), "250000")
            Type(Dialogs.Find(Of Control)(screen, "uce102Amt"), "")
            Assert.Equal("$250,000.00", shown("uce420Amt"))
            Type(Dialogs.Find(Of Control)(screen, "uce102Amt"), "2000")
            Type(Dialogs.Find(Of Control)(screen, "txt104Desc"), "")
            Assert.Contains("Sales price has changed", answers.Text)
            Assert.Equal("$250,000.00", shown("uce401Amt"))
            Assert.Equal("$2,000.00", shown("uce402Amt"))
            Assert.Equal("$252,000.00", shown("uce420Amt"))
            Assert.Equal("$252,000.00", shown("uce601Amt"))
            Assert.Equal("$252,000.00", shown("uce603Amt"))
            Assert.Equal("603. Cash To Seller", shown("lbl603"))
            Dim cash As Label = Dialogs.Find(Of Label)(screen, "lbl303")
            Assert.Equal("303. Cash From Borrower", cash.Text)
            Assert.InRange(cash.PreferredWidth, 1, cash.Width)
            Assert.Equal(250000.0, t.Manager.PurchaseBO.PropertyLocation.AssessedValue)
            Assert.Equal(250000.0, t.Manager.PurchaseBO.Group700.SalePrice)
        End Using
    End Sub

End Class
