Namespace Controls
Partial Public Class HUD1

    ''' <summary>
    ''' Creates the purchase screen's declared controls: the page tabs named as HudTabs, the GFE
    ''' tabs named as GFETab, and the sections 100-600 on page 1, 700-1500 on page 2.
    ''' </summary>
    Public Sub New()
        ScreenBuilder.CreateDeclaredControls(Me)
        ScreenBuilder.AddPages(tabMain, HUDPage1, Constants.HudTabs.HUD1.ToString, HUDPage2, Constants.HudTabs.Tab2.ToString, _
            tbGFE, Constants.HudTabs.GFE.ToString, tbLedger, Constants.HudTabs.Ledger.ToString, tb1099s, Constants.HudTabs.Forms1099.ToString, _
            tbReleaseTrack, Constants.HudTabs.ReleaseTrack.ToString, tbCaseInfo, Constants.HudTabs.CaseInfo.ToString, _
            tbTasksDocs, tbTasksDocs.Name, tbDocs, Constants.HudTabs.DOCUMENTS.ToString)
        ScreenBuilder.AddPages(tabGFE_, tabAutoGFE_, Constants.GFETab.tabAutoGFE_.ToString, tabManualGFE_, Constants.GFETab.tabManualGFE_.ToString)
        pnlGFE_.Dock = DockStyle.Fill
        tabAutoGFE_.Controls.Add(pnlGFE_)
        grpLoanTerm_.Dock = DockStyle.Bottom
        grpLoanTerm_.Height = 220
        tbGFE.Controls.Add(tabGFE_)
        tbGFE.Controls.Add(grpLoanTerm_)
        ' The label whose click shows the manual GFE box, with the box, above the GFE tabs.
        Dim GfePrintOpt As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 26}
        lblGfePrintOpt_.Text = "GFE print option"
        lblGfePrintOpt_.AutoSize = True
        chkManualGfe_.Text = "Manual GFE"
        GfePrintOpt.Controls.AddRange(New Control() {lblGfePrintOpt_, chkManualGfe_})
        tbGFE.Controls.Add(GfePrintOpt)
        ScreenBuilder.LayoutSections(Me, HUDPage1, HUDPage2, 700)
        Controls.Add(tabMain)
        ' The handlers written without a Handles clause.
        AddHandler optFHA.CheckedChanged, AddressOf optFHA_CheckedChanged
        AddHandler optRHS.CheckedChanged, AddressOf optRHS_CheckedChanged
        AddHandler optConvUnins.CheckedChanged, AddressOf optConvUnins_CheckedChanged
        AddHandler optVA.CheckedChanged, AddressOf optVA_CheckedChanged
        AddHandler optConvIns.CheckedChanged, AddressOf optConvIns_CheckedChanged
        AddHandler tabMain.Deselecting, AddressOf tabMain_Deselecting
        AddHandler tabMain.Selecting, AddressOf tabMain_Selecting
        AddHandler tabMain.Selected, AddressOf tabMain_Selected
        AddHandler btnBorrMore.Click, AddressOf btnBorrMore_Click
    End Sub

End Class
End Namespace
