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
