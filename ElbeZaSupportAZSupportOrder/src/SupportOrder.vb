Option Explicit On

Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinExplorerBar

Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.GUI
Imports ElbeZa.SupportAZ.GUI.Controls
' <summary>
' Support Order Plugin
' </summary>
Public Class SupportOrder
    Inherits Plugin

    Private Const MenuPreviousTab As String = "PreviousTab"
    Private Const MenuNextTab As String = "NextTab"

    'View
    Dim SupportAZView_ As View
    Private WithEvents ToolStripReport As ToolStrip

    Public navigationContainer_ As Panel

    'Data provider for session data. 
    'It can b shared throughout the app.            
    Dim moDataProvider_ As IDataProvider

    Dim informationMenu_ As IMenuProvider

    Private WithEvents ExpBarNav_ As UltraExplorerBar
    Private WithEvents ExpBarMainGrp_ As UltraExplorerBarGroup
    Private WithEvents ExpBarReportGrp_ As UltraExplorerBarGroup

    Private SelectedExpBarItem_ As UltraExplorerBarItem = Nothing

    Private WithEvents SupportOrderTabsCtrl_ As SupportOrdersTabs

    ''' <summary>
    ''' Only the name of this value is used, through ToString, never the number.
    ''' </summary>
    Private Enum NavGrp
        Main = 1
    End Enum

    ' <summary>
    ' Override of base class. Instantiates the necessary controls
    ' </summary>
    ' <param name="data"></param>
    ' <returns>0 if success, -1 otherwise</returns>
    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        imageId_ = "imgCispages"

        SupportAZView_ = New View
        With SupportAZView_
            .GridTitle = ""
            .GridToolStrip.Hide()
        End With
        ' The panel is created here so GetPluginNavigator returns a control before StartPlugin
        ' has added the explorer bar to it.
        navigationContainer_ = New Panel()

        Return 0
    End Function

    '<summary>
    'Override of base class. Getter of a control to be added in the navigator Panel.
    '</summary>
    '<returns>Widget to be added into the Navigation Panel of the MainView</returns>
    Public Overrides Function GetPluginNavigator() As Control
        Return navigationContainer_
    End Function


    '<summary>
    'Entry point of the plugin. Called in a lazy loading basis.
    'All the necessary controls initialization (according 
    'whether this will be used as a standalone or in 
    'conjunction with other plugin) also happen here.
    '</summary>
    '<param name="data"></param>
    '<returns>0 if success, -1 otherwise</returns>
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        ' The data provider doubles as the first-start flag, so controls and navigation items
        ' are built only once. Later starts only add the toolbar items again.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)

            ' The controls must exist before RefreshMainGrpItems, which adds items to
            ' ExpBarMainGrp_.
            InitControls()

            RefreshMainGrpItems()

            'Set item checked
            Dim ItemValue As String = Common.SupportOrderSection.Tickets.ToString()

            ' Checking this item raises ItemCheckStateChanged. Because no item is selected
            ' yet, the handler only records it, and the RefreshPlugin call below loads its
            ' tab. The navigation data must contain a Tickets row for this lookup to find an
            ' item.
            ExpBarNav_.Groups(NavGrp.Main.ToString()).Items(ItemValue).Checked = True

            ' Any non-Nothing argument adds the Previous and Next toolbar items and the click
            ' handler. StopPlugin removes them, so every start must be paired with a stop or
            ' the handler is attached more than once.
            RefreshPlugin("AddPrevNextMenu")
        Else
            RefreshPlugin("AddPrevNextMenu")
        End If

        setParentText(True)

        Return 0
    End Function

    ' <summary>
    ' Override of base class. Called after every start. The respective data reload should be done here.
    ' <param name="data"></param>                
    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        Try

            ' Passing Nothing skips the toolbar setup and only reloads the detail for the
            ' selected item.
            If Not (data Is Nothing) AndAlso Not (informationMenu_ Is Nothing) Then
                With informationMenu_
                    .AddToolbarItem(MenuPreviousTab, "&Previous", "imgMovePrevious", Shortcut.None, "Previous (ALT+P)")
                    .AddToolbarItem(MenuNextTab, "&Next", "imgMoveNext", Shortcut.None, "Next (ALT+N)")

                    If Not (informationMenu_ Is Nothing) Then
                        AddHandler informationMenu_.OnMenuItemClicked, AddressOf informationMenu__OnMenuItemClicked
                    End If
                End With
            End If

            ' SelectedExpBarItem_ must already be set. RefreshDetail reads its Tag without a
            ' check, and any exception is shown in the message box below.
            RefreshDetail()

            setParentText()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    '<summary>
    'Override of base class, called after the component is shut down.
    'Any persistence and cleaning should be done here.
    '</summary>
    '<param name="data"></param>
    '<returns>0 if success, -1 otherwise</returns>
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        If Not (informationMenu_ Is Nothing) Then
            informationMenu_.Clear()
            informationMenu_.RemoveToolbarItem("MainToolbar", MenuPreviousTab)
            informationMenu_.RemoveToolbarItem("MainToolbar", MenuNextTab)
            ' This must match the AddHandler in RefreshPlugin so that repeated starts do not
            ' stack handlers.
            RemoveHandler informationMenu_.OnMenuItemClicked, AddressOf informationMenu__OnMenuItemClicked
        End If

        Return 0
    End Function

    '<summary>
    'Getter for the widget which contains all the controls that will be shown in the main view 
    'for this component.
    'It will be alled by the GUI system at the moment of rendering the component.
    '</summary>
    '<returns>Main Widget</returns>
    Public Overrides Function GetWidget() As Control
        ' SupportAZView_ is created in InitPlugin, so this requires InitPlugin to have run.
        Return SupportAZView_.Container
    End Function


    '<summary>
    'Adds the new component to the treeview.
    '</summary>
    '<returns>0 if success, -1 otherwise</returns>
    Public Overrides Function associate() As Integer
        Dim explorer As Plugin
        explorer = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Explorer")

        If Not (explorer Is Nothing) Then
            explorer.Childs.Add(Me)
        End If

        ' The menu provider is fetched here, not in StartPlugin, so associate must run before
        ' the first start for the Previous and Next buttons to appear.
        informationMenu_ = CType(Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.MainMenu"), IMenuProvider)

        Return 0
    End Function

    Private Sub setParentText(Optional ByVal NeedFocus As Boolean = False)
        Dim parent As Plugin
        parent = Registrar.Instance.GetPlugin(Me.Parent)

        If NeedFocus Then
            'Set focus on Navigation Control 
            ExpBarNav_.Focus()
        End If
    End Sub

#Region "Initialization"


    Private Sub InitControls()
        InitNavigatorControl()

        InitSupportOrderTabs()

        InitReportToolStrip()
    End Sub


    Private Sub InitSupportOrderTabs()
        SupportOrderTabsCtrl_ = New SupportOrdersTabs

        SupportOrderTabsCtrl_.Dock = DockStyle.Fill

        With SupportAZView_
            .PanelGrid.Controls.Clear()
            .DetailHeightPercentage = "0"
            .PanelGrid.Controls.Add(SupportOrderTabsCtrl_)
        End With

    End Sub


    Private Sub InitNavigatorControl()
        ExpBarNav_ = New UltraExplorerBar ' Navigation Control: ExplorerBar
        With ExpBarNav_
            .Name = "ExpBarNav"
            'Hide expansion indicator (the double arrow circle to show/hide more items)
            .GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.False
            ' StateButton items carry a Checked state, which is what raises
            ' ItemCheckStateChanged.
            .ItemSettings.Style = ItemStyle.StateButton
            .Dock = DockStyle.Fill
        End With

        ' The key is the enum name "Main". StartPlugin looks the group up by it, and
        ' RefreshDetail compares item tags against it.
        ExpBarMainGrp_ = New UltraExplorerBarGroup() With _
            {
                .Text = "Support Order",
                .Key = NavGrp.Main.ToString()
            }

        ExpBarNav_.Groups.Add(ExpBarMainGrp_)

        navigationContainer_.Controls.Add(ExpBarNav_)
    End Sub

#End Region

#Region "Main Groups Items"


    Private Sub RefreshMainGrpItems()
        Dim dt As DataTable = moDataProvider_.GetSupportOrdersNavData()

        Dim item As UltraExplorerBarItem = Nothing

        For Each row As DataRow In dt.Rows
            ' The item key is the FinancesNavDTID text. LoadDetailPanel passes it to
            ' SelectTab, so it must match a tab key in SupportOrdersTabs.
            item = ExpBarMainGrp_.Items.Add(row("FinancesNavDTID").ToString, CStr(row("Description")))

            With item
                ' RefreshDetail only loads the detail for items whose tag equals the main
                ' group key.
                .Tag = ExpBarMainGrp_.Key

                Dim FinancesNavDTID As Object = row("FinancesNavDTID")

                ' The row value is compared with the enum name, e.g. "Tickets". Rows matching
                ' neither section get no image.
                If FinancesNavDTID = Common.SupportOrderSection.Tickets.ToString() Then
                    .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance.GetImage("imgCaseinfo")
                ElseIf FinancesNavDTID = Common.SupportOrderSection.Priority.ToString() Then
                    .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance.GetImage("imgIncome")
                End If
            End With

        Next
    End Sub

#End Region

#Region "General Methods "

    Private Sub LoadDetailPanel(ByVal ItemKey As String)
        Dim ControlKey As String = ItemKey

        'base the next method is to change the tab depending 
        ' of section selected
        If SupportOrderTabsCtrl_ IsNot Nothing Then
            With SupportOrderTabsCtrl_
                .BringToFront()
                ' The tabs are refreshed before the requested tab is selected.
                .RefreshControl()
                .SelectTab(ControlKey)
            End With
        End If
    End Sub

#End Region

#Region "Report toolstrip"

    Private Sub InitReportToolStrip()
        ToolStripReport = New ToolStrip()
        SupportAZView_.PanelGrid.Controls.Add(ToolStripReport)
        ToolStripReport.Dock = DockStyle.Top
    End Sub

#End Region

    Private Sub ExpBarNav__ItemCheckStateChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles ExpBarNav_.ItemCheckStateChanged
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' The first check event only records the item. StartPlugin loads the detail
            ' through RefreshPlugin.
            If SelectedExpBarItem_ Is Nothing Then
                SelectedExpBarItem_ = e.Item
            Else
                ' Uncheck events are ignored, so only the newly checked item triggers a
                ' reload.
                If e.Item.Checked Then
                    SelectedExpBarItem_ = e.Item
                    RefreshDetail()
                End If
            End If
            Return
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on both paths, so the wait cursor is always cleared.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub RefreshDetail()
        Select Case SelectedExpBarItem_.Tag
            Case NavGrp.Main.ToString()
                LoadDetailPanel(SelectedExpBarItem_.Key)
        End Select
    End Sub

    Private Sub informationMenu__OnMenuItemClicked(ByVal Sender As Object, ByVal Key As String)
        If Not informationMenu_ Is Nothing Then
            Select Case Key

                Case MenuPreviousTab
                    ' Left moves to the previous tab and Right to the next.
                    SupportOrderTabsCtrl_.ChangeTab(Common.ChangeTabTo.Left)
                Case MenuNextTab
                    SupportOrderTabsCtrl_.ChangeTab(Common.ChangeTabTo.Right)
            End Select
        End If
    End Sub
End Class
