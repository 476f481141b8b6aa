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
