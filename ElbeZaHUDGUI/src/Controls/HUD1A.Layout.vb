Namespace Controls
Partial Public Class HUD1A

    ''' <summary>
    ''' Creates the refinance screen's declared controls: the page tabs named as RefTabs, the GFE
    ''' tabs named as GFETab, and the sections on page 1.
    ''' </summary>
    Public Sub New()
        ScreenBuilder.CreateDeclaredControls(Me)
        ScreenBuilder.AddPages(tabMain_, tbPage1, Constants.RefTabs.HUD1.ToString, tbTasksDocs, Constants.RefTabs.Tab2.ToString, _
            tbGFE, Constants.RefTabs.Tab3.ToString, tbLedger, Constants.RefTabs.Tab4.ToString, tbCaseInfo, Constants.RefTabs.Tab5.ToString, _
            tbDocs, Constants.RefTabs.Tab6.ToString)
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
        ScreenBuilder.LayoutSections(Me, tbPage1, tbPage1, Integer.MaxValue)
        Controls.Add(tabMain_)
        ' The handlers written without a Handles clause.
        AddHandler tabMain_.Deselecting, AddressOf tabMain__Deselecting
        AddHandler tabMain_.Selecting, AddressOf tabMain__Selecting
        AddHandler tabMain_.Selected, AddressOf tabMain__Selected
        AddHandler btnBorrMore.Click, AddressOf btnBorrMore_Click
        AddHandler cmdCopyPropAddress.Click, AddressOf cmdCopyPropAddress_Click
        AddHandler btnLenderList.Click, AddressOf btnLenderList_Click
        AddHandler btnBorroList.Click, AddressOf btnBorroList_Click
        AddHandler lblA.Click, AddressOf lblA_Click
    End Sub

End Class
End Namespace
