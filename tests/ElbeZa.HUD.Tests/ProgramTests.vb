Imports System.IO
Imports ElbeZa.HUD
Imports ElbeZa.HUD.GUI.Controls
Imports Xunit

''' <summary>
''' The HUD program as its starter starts it: the first screen, a second start, the View, Modules
''' and Help menus and Exit, through the Application plugin's menu handler as the main menu calls it.
''' </summary>
Public Class ProgramTests

    Private Shared Function StatusText() As String
        Return Dialogs.AllControls(Shell()).OfType(Of Infragistics.Win.UltraWinStatusBar.UltraStatusBar)().Single().Text
    End Function

    <Fact>
    Public Sub StartShowsAnUntitledPurchaseInDemoAndASecondStartDoesNothing()
        Assert.Equal(500, Provider().GetDbVersion())
        Assert.Equal("Purchase (Untitled)", Shell().Text)
        Assert.Equal({"File", "View", "Tools", "Modules", "Help"}, Shell().Controls.OfType(Of MenuStrip)().Single().Items.Cast(Of ToolStripItem)().Select(Function(i) i.Name))
        Dim Toolbar As ToolStrip = Shell().Controls.OfType(Of ToolStrip)().First(Function(t) t.Name = "MainToolbar")
        Assert.Equal({"NewCase", "Open"}, Toolbar.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Name).Take(2))
        Assert.Equal(1, ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Explorer").Childs.Count)
        Assert.IsType(Of HUD1)(Page())
        Assert.Equal("Demo Version.", StatusText())
        Assert.False(Provider().IsAppActive)

        ' While this run holds the program's single-instance lock, the starter ends at once.
        Assert.True(ElbeZa.Utility.isFirstInstance("valdalor_HUD_single_instance"))
        Using Second As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ElbeZaHUDStarter.exe") & """") With {.UseShellExecute = False})
            Dim Ended As Boolean = Second.WaitForExit(60000)
            If Not Ended Then Second.Kill()
            Assert.True(Ended)
            Assert.Equal(0, Second.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub ViewAndModulesEntriesShowTheirTab()
        NewPurchase()
        Dim Tabs As TabControl = Dialogs.AllControls(Page()).OfType(Of TabControl)().First()
        ClickMenu("mnuPage2")
        Assert.Equal(Constants.HudTabs.Page2.ToString(), Tabs.SelectedTab.Name)
        ' The ledger is made from the case on its first showing (and the demo install told it is unlicensed).
        Using Answers As New Dialogs("OK", "OK")
            ClickMenu("mnuLedger")
            Assert.Contains("Once disbursement ledger is prepared", Answers.Text)
        End Using
        Assert.Equal(Constants.HudTabs.Ledger.ToString(), Tabs.SelectedTab.Name)
        ClickMenu("mnuPage1")
        Assert.Equal(Constants.HudTabs.Page1.ToString(), Tabs.SelectedTab.Name)
    End Sub

    ''' <summary>
    ''' HUD-1 page 2 scrolled to its end keeps its place and its vertical scroll bar after a tab switch;
    ''' the captions of the pages' rows and sections are line numbers or the code's texts, never a
    ''' control's name (such as "SellerNAme1", "GroupBox2" or "hj").
    ''' </summary>
    <Fact>
    Public Sub Page2KeepsItsScrollPlaceAfterATabSwitchAndNoCaptionIsAControlName()
        NewPurchase()
        ClickMenu("mnuPage2")
        Dim Pages As TabControl = Dialogs.AllControls(Page()).OfType(Of TabControl)().First()
        Dim Page2 As TabPage = Pages.SelectedTab
        Page2.AutoScrollPosition = New Point(0, 5000)
        Dim Place As Point = Page2.AutoScrollPosition
        ' A user's clicks, the window's messages handled between them.
        For Each Key As String In {"mnuPage1", "mnuPage2"}
            ClickMenu(Key)
            Application.DoEvents()
        Next
        Assert.True(Page2.VerticalScroll.Visible)
        Assert.True(Place.Y < 0)
        Assert.Equal(Place, Page2.AutoScrollPosition)
        Dim Names As String() = Dialogs.AllControls(Page()).Select(Function(c) c.Name).ToArray()
        Dim Captions As String() = Dialogs.AllControls(Pages.TabPages(0)).Concat(Dialogs.AllControls(Page2)).Where(Function(c) TypeOf c Is Label OrElse TypeOf c Is GroupBox).Select(Function(c) c.Text).ToArray()
        Assert.Empty(Captions.Where(Function(t) t.Length > 0 AndAlso Not IsNumeric(t) AndAlso Names.Any(Function(n) n.EndsWith(t))))
        Assert.Equal({"HUD Page 1", "HUD Page 2", "GFE", "Ledger", "1099s", "Release Track", "Case Info", "Tasks Docs", "Docs"}, Pages.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
    End Sub

    <Fact>
    Public Sub ActivateIsRefusedAndTheInstallStaysDemo()
        Provider()
        Dim Activate As Action(Of Form) = Sub(f)
                                              Dialogs.Find(Of TextBox)(f, "txtProductID").Text = "AB12C"
                                              Dialogs.Find(Of Button)(f, "btnDownload").PerformClick()
                                              Dialogs.Find(Of Button)(f, "btnExit").PerformClick()
                                          End Sub
        Using Answers As New Dialogs(Activate, "OK")
            ClickMenu("Activate")
            Assert.Contains("Unsuccessful", Answers.Text)
        End Using
        Assert.Equal("Demo Version.", StatusText())
        Assert.False(Provider().IsAppActive)
    End Sub

    <Fact>
    Public Sub DownloadUpdateDoesNothingInDemoAndTheManualIsReportedMissing()
        NewPurchase()
        Using Answers As New Dialogs("Yes", "OK", "OK")
            ClickMenu("Download Update")
            ClickMenu("PDF Manual")
            ClickMenu("About")
            Assert.Equal(3, Answers.Seen.Count)
            Assert.Contains("To download update, Easy HUD needs to be closed.", Answers.Seen(0))
            Assert.EndsWith("Easy HUD Manual.pdf file not found.", Answers.Seen(1))
            Assert.StartsWith("About HUD", Answers.Seen(2))
        End Using
        Assert.True(Shell().Visible)
    End Sub

    <Fact>
    Public Sub ExitOrClosingTheWindowAsksToSaveAndCancelKeepsTheProgram()
        NewPurchase().Borrower.Name1 = "John Smith"
        Using Answers As New Dialogs("Cancel", "Cancel")
            ClickMenu("Exit")
            Shell().Close()
            Assert.Equal(2, Answers.Seen.Count)
            Assert.All(Answers.Seen, Sub(s) Assert.Contains("Do you want to save changes?", s))
        End Using
        Assert.True(Shell().Visible)
        Assert.Equal("John Smith", Provider().CaseManager.PurchaseBO.Borrower.Name1)
    End Sub

    <Fact>
    Public Sub ToolbarNewAsksToSaveOnceFromAnEntryOfItsArrowAndOnceFromItsButton()
        NewPurchase().Borrower.Name1 = "John Smith"
        Dim NewButton As ToolStripDropDownItem = Shell().Controls.OfType(Of ToolStrip)().First(Function(t) t.Name = "MainToolbar").Items("NewCase")
        Using Answers As New Dialogs("Cancel", "Cancel")
            ' The mouse on the arrow raises the toolbar's ItemClicked; the entry then asks.
            Dialogs.ClickItem(NewButton)
            NewButton.DropDownItems("NewPurchase").PerformClick()
            Assert.Equal(1, Answers.Seen.Count)
            DirectCast(NewButton, ToolStripSplitButton).PerformButtonClick()
            Assert.Equal(2, Answers.Seen.Count)
            Assert.All(Answers.Seen, Sub(s) Assert.Contains("Do you want to save changes?", s))
        End Using
        Assert.Equal("John Smith", Provider().CaseManager.PurchaseBO.Borrower.Name1)
    End Sub

End Class
