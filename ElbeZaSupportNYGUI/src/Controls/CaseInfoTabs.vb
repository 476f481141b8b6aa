Namespace Controls
    ''' <summary>
    ''' Pages of one navigation group on tabs, keyed like the group's items; Previous/Next move
    ''' between them. A refresh re-reads the current case on every page.
    ''' </summary>
    Public MustInherit Class ucSectionTabs
        Inherits System.Windows.Forms.UserControl

#Region " Fields "
        ''' <summary>
        ''' Derived classes fill this through AddPage; SelectTab and ChangeTab move its selection.
        ''' </summary>
        Protected tabMain_ As New TabControl
        ''' <summary>
        ''' Holds every control passed to AddPage, not the tab pages, so RefreshControl reaches each
        ''' control including the extra ones below a page's main control.
        ''' </summary>
        Private Pages_ As New List(Of Control)
#End Region

        Protected Sub New()
            tabMain_.Dock = DockStyle.Fill
            Controls.Add(tabMain_)
        End Sub

        ''' <summary>A page for the key: the first control fills it, any others sit below it.</summary>
        Protected Sub AddPage(ByVal Key As String, ByVal Text As String, ByVal ParamArray PageControls() As Control)
            ' The page is named by the key, which is what SelectTab looks up; a key used twice
            ' leaves SelectTab finding only one of the pages.
            Dim Page As New TabPage(Text) With {.Name = Key, .AutoScroll = True}
            For i As Integer = PageControls.Length - 1 To 0 Step -1
                PageControls(i).Dock = If(i = 0, DockStyle.Fill, DockStyle.Bottom)
                Page.Controls.Add(PageControls(i))
                ' Anything added here must have a public RefreshControl method, because
                ' RefreshControl calls it late-bound by name and a missing method fails only at
                ' run time.
                Pages_.Add(PageControls(i))
            Next
            tabMain_.TabPages.Add(Page)
        End Sub

        Public Sub RefreshControl()
            For Each Page As Control In Pages_
                ' Each control is refreshed in the order it was recorded.
                CallByName(Page, "RefreshControl", CallType.Method)
            Next
        End Sub

        Public Sub SelectTab(ByVal Key As String)
            ' An unknown key is ignored and the current tab stays selected.
            If tabMain_.TabPages.ContainsKey(Key) Then tabMain_.SelectedTab = tabMain_.TabPages(Key)
        End Sub

        ''' <summary>
        ''' Stops at either end instead of wrapping: with the nine Case Info pages, MoveNext on
        ''' index 8 (TabCount - 1) and MovePrevious on index 0 do nothing.
        ''' </summary>
        Public Sub ChangeTab(ByVal MoveTo As ChangeTabTo)
            Select Case MoveTo
                Case ChangeTabTo.MovePrevious
                    If tabMain_.SelectedIndex > 0 Then tabMain_.SelectedIndex -= 1
                Case ChangeTabTo.MoveNext
                    If tabMain_.SelectedIndex < tabMain_.TabCount - 1 Then tabMain_.SelectedIndex += 1
            End Select
        End Sub
    End Class

    ''' <summary>The Case Info pages, keyed by the Case Info navigation data.</summary>
    Public Class CaseInfoTabs
        Inherits ucSectionTabs

        Public Sub New()
            ' Keys are enum member names, so SelectTab needs the same ToString text; the order of
            ' these calls is the tab order that ChangeTab steps through.
            AddPage(CaseInfoSection.CaseInfo.ToString, "General", New ucGeneral)
            AddPage(CaseInfoSection.Mother.ToString, "Wife/Mother", New ucWifeInfo)
            AddPage(CaseInfoSection.Father.ToString, "Husband/Father", New ucHusbandInfo)
            AddPage(CaseInfoSection.Children.ToString, "Children", New ucChildreInfo)
            AddPage(CaseInfoSection.Court.ToString, "Court Info", New ucCourtInfo)
            AddPage(CaseInfoSection.Att.ToString, "Your Firm", New ucAttorneyInfo)
            AddPage(CaseInfoSection.OppAtt.ToString, "Opposing Attorney", New ucOtherAttorney)
            AddPage(CaseInfoSection.Misc.ToString, "Misc Parties", New ucMiscParties)
            AddPage(CaseInfoSection.MiscValues.ToString, "Misc Values", New ucMiscValues)
        End Sub
    End Class

    ''' <summary>The Finances pages, keyed by the Finances navigation data.</summary>
    Public Class FinancesTabs
        Inherits ucSectionTabs

        Public Sub New()
            AddPage(FinancesSection.BasicInfo.ToString, "Basic Info", New ucFinancesBasicInfo)
            AddPage(FinancesSection.Exps1.ToString, "Expense1", New Expense1)
            AddPage(FinancesSection.Exps2.ToString, "Expense2", New Expense2)
            AddPage(FinancesSection.Income.ToString, "Gross Income", New GrossIncome)
            ' The Assets page holds two controls: ucAssets fills it and ucAssetsTransferred sits
            ' at the bottom, 220 high; both are refreshed together.
            AddPage(FinancesSection.Assets.ToString, "Assets", New ucAssets, New ucAssetsTransferred(Nothing) With {.Height = 220})
            AddPage(FinancesSection.Debts.ToString, "Debts", New ucDebts)
            AddPage(FinancesSection.Statements.ToString, "Statements", New ucStatements)
        End Sub
    End Class
End Namespace
