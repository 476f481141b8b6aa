' Hosts a finance plugin that pairs a navigator panel with a detail view. The navigator is an
' explorer bar listing finance sections read from the data provider. The detail view holds a
' tabbed control. InitPlugin creates the view and an empty navigator panel, and associate fetches
' the main menu provider. The first StartPlugin then builds the controls, fills the section items
' and checks the CaseId item. Checking an item selects the matching tab, and the Previous and Next
' toolbar items step through the tabs. StopPlugin takes the toolbar items and the click handler
' off again.
Imports ElbeZa.SupportAZ.Common
Imports Infragistics.Win
Imports Infragistics.Shared
Imports Infragistics.Win.Misc
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.Registrar
Imports Infragistics.Win.UltraWinToolbars
Imports ElbeZa.SupportAZ.GUI.Controls

Public Class Finances
    Inherits ElbeZa.Plugin
    ''' <summary>
    ''' Serve both as the toolbar item keys when adding and removing them and as the keys matched in
    ''' the menu click handler.
    ''' </summary>
    Private Const MenuPreviousTab As String = "PreviousTab"
    Private Const MenuNextTab As String = "NextTab"

    Private SupportAZView_ As ElbeZa.View
    Private WithEvents ToolStripReport As ToolStrip
    Public navigationContainer_ As Panel
    Private moDataProvider_ As IDataProvider
    Private informationMenu_ As IMenuProvider
    Private WithEvents ExpBarNav_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Private WithEvents ExpBarMainGrp_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
    Private WithEvents ExpBarReportGrp_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
    ''' <summary>
    ''' Stays Nothing until the first ItemCheckStateChanged event, and that first event only stores
    ''' the item.
    ''' </summary>
    Private SelectedExpBarItem_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = Nothing
    Private WithEvents FinancesTabsCtrl_ As FinancesTabs

    Private Enum NavGrp
        Main = 1
    End Enum

    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        imageId_ = "imgCispages"
        SupportAZView_ = New ElbeZa.View
        With SupportAZView_
            .GridTitle = ""
            .GridToolStrip.Hide()
        End With
        navigationContainer_ = New Panel
        Return 0
    End Function

    Public Overrides Function GetPluginNavigator() As Control
        Return navigationContainer_
    End Function

    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        ' The data provider doubles as a first-run flag, so the controls and items are built only
        ' once per plugin instance.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)
            InitControls()
            RefreshMainGrpItems()
            ' Checking this item raises ItemCheckStateChanged while SelectedExpBarItem_ is still
            ' Nothing, so the item is only recorded. The RefreshPlugin call on the next line then
            ' loads the panel. This lookup needs a data row whose FinancesNavDTID equals the
            ' CaseId name.
            ExpBarNav_.Groups.Item(NavGrp.Main.ToString).Items.Item(FinancesSection.CaseId.ToString).Checked = True
            RefreshPlugin("AddPrevNextMenu")
        Else
            RefreshPlugin("AddPrevNextMenu")
        End If
        setParentText(True)
        Return 0
    End Function
    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        Try
            ' Any non-Nothing data adds the two toolbar items and attaches the click handler, and
            ' Nothing skips straight to refreshing the detail.
            If Not data Is Nothing AndAlso Not informationMenu_ Is Nothing Then
                With informationMenu_
                    .AddToolbarItem(MenuPreviousTab, "&Previous", "imgMovePrevious", Shortcut.None, "Previous (ALT+P)")
                    .AddToolbarItem(MenuNextTab, "&Next", "imgMoveNext", Shortcut.None, "Next (ALT+N)")
                    If Not informationMenu_ Is Nothing Then
                        AddHandler informationMenu_.OnMenuItemClicked, AddressOf Me.informationMenu__OnMenuItemClicked
                    End If
                End With
            End If
            ' Needs SelectedExpBarItem_ to be set. Any exception from the refresh is shown in a
            ' message box instead of propagating.
            RefreshDetail()
            setParentText(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", System.Windows.Forms.MessageBoxButtons.OK)
        End Try
    End Sub

    Public Overrides Function StopPlugin(ByVal data As Object) As Integer

        ' Detaching the handler and removing both items undoes what RefreshPlugin added, so a
        ' later start can add them again.
        If Not informationMenu_ Is Nothing Then
            informationMenu_.Clear()
            informationMenu_.RemoveToolbarItem("MainToolbar", MenuPreviousTab)
            informationMenu_.RemoveToolbarItem("MainToolbar", MenuNextTab)
            RemoveHandler informationMenu_.OnMenuItemClicked, AddressOf Me.informationMenu__OnMenuItemClicked
        End If
        Return 0
    End Function

    Public Overrides Function GetWidget() As Windows.Forms.Control
        Return SupportAZView_.Container
    End Function
    Public Overrides Function associate() As Integer
        ' Registers this plugin as a child of the explorer plugin when that plugin is found. The
        ' menu provider is fetched regardless.
        Dim oParent As Plugin = Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Explorer")
        If Not oParent Is Nothing Then
            oParent.Childs.Add(Me)
        End If
        informationMenu_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.MainMenu"), IMenuProvider)
        Return 0
    End Function

    ''' <summary>
    ''' Only the NeedFocus argument has an effect here. StartPlugin passes True to focus the
    ''' explorer bar, and RefreshPlugin passes False.
    ''' </summary>
    Private Sub setParentText(Optional ByVal NeedFocus As Boolean = False)
        Dim oParent As Plugin = Registrar.Instance.GetPlugin(Me.Parent)
        If NeedFocus Then
            ExpBarNav_.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The tab control goes into the grid panel before the report tool strip, which is then docked
    ''' at the top of the same panel.
    ''' </summary>
    Private Sub InitControls()
        InitNavigatorControl()
        InitFinancesTabs()
        InitReportToolStrip()
    End Sub

    Private Sub InitFinancesTabs()
        FinancesTabsCtrl_ = New FinancesTabs()
        FinancesTabsCtrl_.Dock = DockStyle.Fill
        With SupportAZView_
            ' Clears the grid panel first so the tab control is its only content before the tool
            ' strip is added.
            .PanelGrid.Controls.Clear()
            .DetailHeightPercentage = "0"
            .PanelGrid.Controls.Add(FinancesTabsCtrl_)
        End With
    End Sub

    Private Sub InitNavigatorControl()
        ExpBarNav_ = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        With ExpBarNav_
            .Name = "ExpBarNav"
            .GroupSettings.ShowExpansionIndicator = DefaultableBoolean.False
            .ItemSettings.Style = UltraWinExplorerBar.ItemStyle.StateButton
            .Dock = DockStyle.Fill
        End With

        ExpBarMainGrp_ = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        With ExpBarMainGrp_
            .Text = "Financials Data"
            .Key = NavGrp.Main.ToString
        End With
        ExpBarNav_.Groups.Add(ExpBarMainGrp_)
        navigationContainer_.Controls.Add(ExpBarNav_)
    End Sub

    Private Sub RefreshMainGrpItems()
        Dim oDataTable As DataTable = moDataProvider_.GetFinancesNavData 'Getting finances section names and IDs from database
        Dim oItem As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = Nothing
        For Each row As DataRow In oDataTable.Rows
            ' Each row becomes an item whose key is the FinancesNavDTID value and whose text is
            ' the Description.
            oItem = ExpBarMainGrp_.Items.Add(row.Item("FinancesNavDTID").ToString, row.Item("Description"))
            With oItem
                ' The Tag holds the group key, which RefreshDetail reads to decide whether the
                ' item loads a tab.
                .Tag = ExpBarMainGrp_.Key()
                ' Compares the row's ID with the FinancesSection names to choose an icon. Rows
                ' with any other ID get no image.
                Select Case row.Item("FinancesNavDTID")
                    Case FinancesSection.CaseId.ToString
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgCaseinfo")
                    Case FinancesSection.Income.ToString
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgIncome")
                    Case FinancesSection.ResourcesIncome.ToString
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgIncome")
                    Case FinancesSection.Expenses.ToString
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgExp")
                    Case FinancesSection.Resources.ToString
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgIncome")
                    Case FinancesSection.Assets.ToString
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgAssets")
                    Case FinancesSection.Liabilities.ToString
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgAssets")
                End Select
            End With
        Next
    End Sub

    ''' <summary>
    ''' The explorer item key, that is the FinancesNavDTID, is passed as the tab key. The control is
    ''' refreshed before the tab is selected.
    ''' </summary>
    Private Sub LoadDetailPanel(ByVal ItemKey As String)
        If Not FinancesTabsCtrl_ Is Nothing Then
            With FinancesTabsCtrl_
                .BringToFront()
                .RefreshControl()
                .SelectTab(ItemKey)
            End With
        End If
    End Sub

    Private Sub InitReportToolStrip()
        ToolStripReport = New ToolStrip
        SupportAZView_.PanelGrid.Controls.Add(ToolStripReport)
        ToolStripReport.Dock = DockStyle.Top
    End Sub

    ''' <summary>
    ''' With state-button items, unchecking also raises this event. Only a newly checked item
    ''' triggers a refresh, and the very first event is left to StartPlugin's refresh.
    ''' </summary>
    Private Sub ExpBarNav__ItemCheckStateChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles ExpBarNav_.ItemCheckStateChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            If SelectedExpBarItem_ Is Nothing Then
                SelectedExpBarItem_ = e.Item
            Else
                If e.Item.Checked Then
                    SelectedExpBarItem_ = e.Item
                    RefreshDetail()
                End If
            End If
        Catch ex As Exception
            ' Resets the cursor before the message box so the box doesn't show a wait cursor. The
            ' Finally block resets it again on every path.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub RefreshDetail()
        ' Items outside the Main group fall through, leaving the current tab unchanged.
        Select Case SelectedExpBarItem_.Tag()
            Case NavGrp.Main.ToString
                LoadDetailPanel(SelectedExpBarItem_.Key())
        End Select
    End Sub
    ''' <summary>
    ''' Keys of other toolbar items fall through unhandled. Previous and Next map to the control's
    ''' ChangeTab with the matching direction value.
    ''' </summary>
    Private Sub informationMenu__OnMenuItemClicked(Sender As Object, Key As String)
        If Not informationMenu_ Is Nothing Then
            Select Case Key
                Case MenuPreviousTab
                    FinancesTabsCtrl_.ChangeTab(ChangeTabTo.Prev)
                Case MenuNextTab
                    FinancesTabsCtrl_.ChangeTab(ChangeTabTo.Nest)
            End Select
        End If
    End Sub
End Class
