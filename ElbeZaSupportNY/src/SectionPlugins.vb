Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinExplorerBar
Imports ElbeZa.SupportNY.GUI.Controls
Imports ElbeZa.SupportNY.Common

''' <summary>
''' A page plugin like CaseInfo: its navigation data as items of one Explorer group, a detail
''' control in its view, Previous/Next on the main toolbar while it shows. The detail is read
''' from the case again when the case was replaced (RefreshNeeded) or first shown.
''' </summary>
Public MustInherit Class SectionPlugin
    Inherits ElbeZa.Plugin

#Region " Fields "
    ''' <summary>
    ''' These keys are used by StartPlugin to add the buttons, by StopPlugin to remove them and by
    ''' the click handler to tell them apart, so all three must use the same strings.
    ''' </summary>
    Private Const MenuPreviousTab As String = "PreviousTab"
    Private Const MenuNextTab As String = "NextTab"
    Private View_ As ElbeZa.View
    Private navigationContainer_ As Panel
    Protected moDataProvider_ As ElbeZa.SupportNY.Data.IDataProvider
    Private informationMenu_ As IMenuProvider
    Private WithEvents ExpBarNav_ As UltraExplorerBar
    ''' <summary>
    ''' Holds the key of the navigation item whose page is shown. InitControls sets it to the first
    ''' item's key, and every refresh passes it to ShowDetail.
    ''' </summary>
    Private SelectedKey_ As String
    ''' <summary>
    ''' Stays False until the first successful RefreshPlugin, so the first showing always reloads
    ''' the case into the detail.
    ''' </summary>
    Private Loaded_ As Boolean
    Private Detail_ As Control
#End Region

    Protected MustOverride ReadOnly Property Title() As String
    ''' <summary>The navigation data: the item key in column 0, its text in column 1.</summary>
    Protected MustOverride Function GetNavData() As DataTable
    ''' <summary>
    ''' Called once, from InitControls; the returned control is docked to fill the view's grid
    ''' panel.
    ''' </summary>
    Protected MustOverride Function CreateDetail() As Control
    ''' <summary>Shows the page of the key; Reload reads the case into the detail first.</summary>
    Protected MustOverride Sub ShowDetail(ByVal Key As String, ByVal Reload As Boolean)
    ''' <summary>
    ''' Called by the toolbar's Previous and Next buttons.
    ''' </summary>
    Protected MustOverride Sub ChangeTab(ByVal MoveTo As ChangeTabTo)

    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        View_ = New ElbeZa.View
        View_.GridTitle = ""
        View_.GridToolStrip.Hide()
        navigationContainer_ = New Panel
    End Function

    Public Overrides Function GetPluginNavigator() As Control
        Return navigationContainer_
    End Function

    Public Overrides Function GetWidget() As Control
        Return View_.Container
    End Function

    ''' <summary>
    ''' The plugin joins the Explorer only if that plugin is registered. If the menu plugin is
    ''' missing, informationMenu_ stays Nothing and the toolbar steps in Start and Stop are skipped.
    ''' </summary>
    Public Overrides Function associate() As Integer
        Dim ExplorerProvider As ElbeZa.Plugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Explorer")
        If Not ExplorerProvider Is Nothing Then ExplorerProvider.Childs.Add(Me)
        informationMenu_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.MainMenu"), IMenuProvider)
    End Function

    ''' <summary>
    ''' A Nothing data provider marks the first start, so the controls are built only once. The
    ''' buttons and the click handler are added on every start, so each start must be paired with a
    ''' StopPlugin; otherwise a second AddHandler would make each click run twice.
    ''' </summary>
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), ElbeZa.SupportNY.Data.IDataProvider)
            InitControls()
        End If
        If Not informationMenu_ Is Nothing Then
            informationMenu_.AddToolbarItem(MenuPreviousTab, "&Previous", "imgMovePrevious", Shortcut.None, "Previous (ALT+P)")
            informationMenu_.AddToolbarItem(MenuNextTab, "&Next", "imgMoveNext", Shortcut.None, "Next (ALT+N)")
            AddHandler informationMenu_.OnMenuItemClicked, AddressOf informationMenu__OnMenuItemClicked
        End If
        ' On the first start, Loaded_ is False, so this reloads the case for the first item.
        RefreshPlugin(Nothing)
    End Function

    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        If Not informationMenu_ Is Nothing Then
            informationMenu_.RemoveToolbarItem("MainToolbar", MenuPreviousTab)
            informationMenu_.RemoveToolbarItem("MainToolbar", MenuNextTab)
            RemoveHandler informationMenu_.OnMenuItemClicked, AddressOf informationMenu__OnMenuItemClicked
        End If
    End Function

    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        ' Before the first StartPlugin, no detail control exists, so there is nothing to show.
        If moDataProvider_ Is Nothing Then Return
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The detail is reloaded only when needed. First call: Loaded_ is False, so Reload is
            ' True. Later, with RefreshNeeded False, a switch of item only selects the tab.
            ShowDetail(SelectedKey_, RefreshNeeded OrElse Not Loaded_)
            ' The flags are cleared only after ShowDetail succeeds, so a failed load is tried
            ' again on the next refresh.
            Loaded_ = True
            RefreshNeeded = False
        Catch ex As Exception
            ' The cursor is reset before the message box so the dialog does not show the wait
            ' cursor.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub InitControls()
        ExpBarNav_ = New UltraExplorerBar With {.Name = "ExpBarNav", .Dock = DockStyle.Fill}
        ExpBarNav_.GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.False
        ExpBarNav_.ItemSettings.Style = ItemStyle.StateButton
        Dim Group As New UltraExplorerBarGroup With {.Text = Title, .Key = "Main"}
        ExpBarNav_.Groups.Add(Group)
        ' Each row gives an item keyed by column 0 and captioned by column 1.
        For Each NavRow As DataRow In GetNavData().Rows
            Group.Items.Add(NavRow(0).ToString, NavRow(1).ToString)
        Next
        navigationContainer_.Controls.Add(ExpBarNav_)
        ' Items(0) needs at least one navigation row; empty data fails here.
        SelectedKey_ = Group.Items(0).Key
        Detail_ = CreateDetail()
        Detail_.Dock = DockStyle.Fill
        View_.PanelGrid.Controls.Clear()
        ' A zero detail height gives the whole view to the grid panel that holds the detail.
        View_.DetailHeightPercentage = "0"
        View_.PanelGrid.Controls.Add(Detail_)
        ' SelectedKey_ already equals this item's key, so the check handler returns at once. No
        ' refresh runs before StartPlugin calls RefreshPlugin.
        Group.Items(0).Checked = True
    End Sub

    Private Sub ExpBarNav__ItemCheckStateChanged(ByVal sender As Object, ByVal e As ItemEventArgs) Handles ExpBarNav_.ItemCheckStateChanged
        ' Uncheck events are ignored, as are checks of the item already shown.
        If Not e.Item.Checked OrElse e.Item.Key = SelectedKey_ Then Return
        SelectedKey_ = e.Item.Key
        RefreshPlugin(Nothing)
    End Sub

    Private Sub informationMenu__OnMenuItemClicked(ByVal Sender As Object, ByVal Key As String)
        Select Case Key
            Case MenuPreviousTab : ChangeTab(ChangeTabTo.MovePrevious)
            Case MenuNextTab : ChangeTab(ChangeTabTo.MoveNext)
        End Select
    End Sub
End Class

''' <summary>The Finances pages: basic info, expenses, income, assets, debts and statements.</summary>
Public Class Finances
    Inherits SectionPlugin

    ''' <summary>
    ''' Set by CreateDetail, so ShowDetail and ChangeTab depend on InitControls having run.
    ''' </summary>
    Private Tabs_ As FinancesTabs

    Protected Overrides ReadOnly Property Title() As String
        Get
            Return "Finances"
        End Get
    End Property

    Protected Overrides Function GetNavData() As DataTable
        Return moDataProvider_.GetFinancesNavData()
    End Function

    Protected Overrides Function CreateDetail() As Control
        Tabs_ = New FinancesTabs
        Return Tabs_
    End Function

    Protected Overrides Sub ShowDetail(ByVal Key As String, ByVal Reload As Boolean)
        ' The tabs are refreshed before the tab is selected, so the selection applies to current
        ' data.
        If Reload Then Tabs_.RefreshControl()
        Tabs_.SelectTab(Key)
    End Sub

    Protected Overrides Sub ChangeTab(ByVal MoveTo As ChangeTabTo)
        Tabs_.ChangeTab(MoveTo)
    End Sub
End Class

''' <summary>The case's worksheets, one tab each; the navigation picks the tab of the selected worksheet.</summary>
Public Class SpousalWorksheets
    Inherits SectionPlugin

    Private List_ As ucWsSpousalsList

    Protected Overrides ReadOnly Property Title() As String
        Get
            Return "Worksheets"
        End Get
    End Property

    Protected Overrides Function GetNavData() As DataTable
        Return moDataProvider_.GetChildSupportWorksheetsNavData()
    End Function

    Protected Overrides Function CreateDetail() As Control
        ' The list is given the data provider's case manager.
        List_ = New ucWsSpousalsList(moDataProvider_.CaseManager)
        Return List_
    End Function

    Protected Overrides Sub ShowDetail(ByVal Key As String, ByVal Reload As Boolean)
        ' On reload, the list is rebuilt from the case manager's current SpousalWorksheets.
        If Reload Then List_.RefreshControl(moDataProvider_.CaseManager.SpousalWorksheets)
        ' The navigation key picks the tab, so the worksheet navigation keys must match the list's
        ' tab keys.
        List_.MoveToTab(Key)
    End Sub

    Protected Overrides Sub ChangeTab(ByVal MoveTo As ChangeTabTo)
        List_.ChangeTab(MoveTo)
    End Sub
End Class
