' Hosts the child support worksheets page as a plugin: a View whose grid panel holds the worksheet
' list, and a navigator panel with an explorer bar whose items come from the data provider's
' navigation table. The host is expected to call associate first, to reach the explorer plugin and
' main menu, then InitPlugin, which creates the View and the empty navigator panel, and then
' StartPlugin. The first StartPlugin resolves the data provider and case manager, builds the
' controls, fills the navigator and loads the list; later starts reload only when RefreshNeeded is
' set. The parent plugin's caption shows who pays support under the default worksheet and how
' much, and it is refreshed on start, on refresh and on events from the list and the case manager.
Imports ElbeZa.View
Imports ElbeZa.SupportAZ.Common
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.BO

Public Class ChildSupportWorksheets : Inherits ElbeZa.Plugin

#Region "Private Members Declarations"

    ''' <summary>
    ''' Toolbar item keys shared by StartPlugin, which adds the items, and StopPlugin, which removes
    ''' them by the same keys.
    ''' </summary>
    Private Const MenuPreviousTab As String = "PreviousTab"
    Private Const MenuNextTab As String = "NextTab"

    Private ChildSupportWorksheets_ As View
    Private WithEvents ToolStripReport As ToolStrip
    ''' <summary>
    ''' Created empty in InitPlugin and returned by GetPluginNavigator; the explorer bar is added to
    ''' it only on the first StartPlugin.
    ''' </summary>
    Public navigationContainer_ As Panel
    Private moDataProvider_ As IDataProvider
    Private informationMenu_ As IMenuProvider
    Private WithEvents Manager_ As CaseManager

    Private WithEvents ExpBarNav_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Private WithEvents ExpBarMainGrp_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
    ''' <summary>
    ''' Holds the last item recorded by ItemCheckStateChanged; while it is Nothing, the next state
    ''' change only records an item and does not move.
    ''' </summary>
    Private SelectedExpBarItem_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = Nothing
    ''' <summary>
    ''' The group key is the name "Main" from ToString, not the number 1, and that same string is
    ''' looked up in StartPlugin.
    ''' </summary>
    Private Enum NavGrp
        Main = 1
    End Enum

    Private WithEvents WorkSheetsList_ As GUI.Controls.ucWorksheetsList

#End Region

#Region "Plugin Overrides"

    Public Overrides Function InitPlugin(ByVal data As Object) As Int32
        imageId_ = "imgWorksheets"

        ChildSupportWorksheets_ = New View()
        With ChildSupportWorksheets_
            .GridTitle = ""
            .GridToolStrip.Hide()
        End With

        navigationContainer_ = New Panel()

        Return 0
    End Function

    Public Overrides Function GetPluginNavigator() As System.Windows.Forms.Control
        Return navigationContainer_
    End Function

    Public Overrides Function StartPlugin(ByVal data As Object) As Int32
        ' informationMenu_ is set only by associate, so without that call no toolbar items or
        ' click handler are added.
        If Not informationMenu_ Is Nothing Then
            With informationMenu_
                .AddToolbarItem(MenuPreviousTab, "&Previous", "imgMovePrevious", Shortcut.None, "Previous (ALT+P)")
                .AddToolbarItem(MenuNextTab, "&Next", "imgMoveNext", Shortcut.None, "Previous (ALT+N)")

                If Not informationMenu_ Is Nothing Then
                    AddHandler informationMenu_.OnMenuItemClicked, AddressOf informationMenu__OnMenuItemClicked
                End If
            End With
        End If

        ' A null data provider marks the first start, so the one-time setup below runs once per
        ' plugin instance.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)
            Manager_ = moDataProvider_.CaseManager()
            InitControls()
            RefreshMainGrpItems()
            ' The CaseInfo item exists only if the navigation table has a row whose ID equals this
            ' enum name, since RefreshMainGrpItems keys items by that ID.
            Dim NavKey As String = WorksheetsSection.CaseInfo.ToString()
            RefreshPlugin(Nothing)
            ExpBarNav_.Groups(NavGrp.Main.ToString).Items(NavKey).Checked = True
        Else
            ' On later starts, the list reloads only when RefreshNeeded is set; the caption below
            ' is refreshed either way.
            If RefreshNeeded Then
                RefreshPlugin(Nothing)
            End If
        End If
        setParentText()
        Return 0
    End Function

    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        Try

            LoadDetailPanel()
            setParentText()
            ' The flag is cleared only when loading succeeds; after an exception it keeps its
            ' value and the error is shown instead of being thrown.
            RefreshNeeded = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Public Overrides Function StopPlugin(ByVal data As Object) As Int32

        If Not informationMenu_ Is Nothing Then
            With informationMenu_
                .Clear()
                .RemoveToolbarItem("MainToolbar", MenuPreviousTab)
                .RemoveToolbarItem("MainToolbar", MenuNextTab)

                RemoveHandler informationMenu_.OnMenuItemClicked, AddressOf informationMenu__OnMenuItemClicked
            End With
        End If
        Return 0
    End Function

    Public Overrides Function GetWidget() As Control
        Return ChildSupportWorksheets_.Container
    End Function

    Public Overrides Function associate() As Int32
        Dim explorerPlugin As Plugin = Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Explorer")
        If Not explorerPlugin Is Nothing Then
            explorerPlugin.Childs.Add(Me)
        End If
        informationMenu_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.MainMenu"), IMenuProvider)
        Return 0
    End Function

#End Region

#Region "Private Helper Methods"

    ''' <summary>
    ''' Needs Manager_, so it must not run before the first StartPlugin has set it.
    ''' </summary>
    Private Sub setParentText(Optional ByVal NeedFocus As Boolean = False)

        Dim RefPlugin As Plugin = Registrar.Instance().GetPlugin(Me.Parent)
        Dim TextPlugin As String = ""
        Dim mWorksheet As Worksheet = Manager_.DefaultWorkSheet

        Dim SupportPayBy As String = ""
        Dim SupportToBeOrder As Integer = 0
        ' When the obligor is neither Husband nor Wife, the payer stays empty and the amount stays
        ' 0.
        If mWorksheet.WSCommon.PreliminarySupportObligor = PreliminarySupportObligor.Husband Then
            SupportPayBy = PreliminarySupportObligor.Husband.ToString
            SupportToBeOrder = mWorksheet.Husband.SupportToBeOrder
        ElseIf mWorksheet.WSCommon.PreliminarySupportObligor = PreliminarySupportObligor.Wife Then
            SupportPayBy = PreliminarySupportObligor.Wife.ToString
            SupportToBeOrder = mWorksheet.Wife.SupportToBeOrder
        End If
        ' Doubling "&" keeps an ampersand in the name from being shown as an access key. The
        ' format gives 1234 as "$1,234" and -500 as "($-500)", so with a Husband obligor the
        ' caption ends "(Support Pay By Husband $1,234)".
        Dim captionText As String = Me.Name.Replace("&", "&&") & "  (Support Pay By " & SupportPayBy & " " & Format(SupportToBeOrder, "$#,##0;($-#,##0)") & ")"
        RefPlugin.Text = captionText

        If NeedFocus Then
            ExpBarNav_.Focus()
        End If

    End Sub

    Private Sub InitControls()
        InitNavigatorControl()
        InitChildSupportWorksheetsTabs()
        InitReportToolStrip()
    End Sub

    Private Sub InitChildSupportWorksheetsTabs()

        WorkSheetsList_ = New GUI.Controls.ucWorksheetsList(Manager_)
        WorkSheetsList_.Dock = DockStyle.Fill
        With ChildSupportWorksheets_
            ' Clear removes any controls added to PanelGrid earlier; InitControls adds the report
            ' tool strip after the worksheet list.
            .PanelGrid.Controls.Clear()
            ' The detail area gets a height share of zero.
            .DetailHeightPercentage = CDbl("0")
            .PanelGrid.Controls.Add(WorkSheetsList_)
        End With

    End Sub

    Private Sub InitNavigatorControl()

        ExpBarNav_ = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        With ExpBarNav_
            .Name = "ExpBarNav"
            .GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.False
            .ItemSettings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.StateButton
            .Dock = DockStyle.Fill
        End With

        ExpBarMainGrp_ = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        With ExpBarMainGrp_
            .Text = "Worksheets"
            .Key = NavGrp.Main.ToString
        End With
        ExpBarNav_.Groups.Add(ExpBarMainGrp_)
        navigationContainer_.Controls.Add(ExpBarNav_)

    End Sub

    Private Sub RefreshMainGrpItems()

        ' Each row must have ChildSupportWorksheetsNavDTID and Description columns; the ID string
        ' becomes the item key that StartPlugin and MoveToTab use.
        Dim dtRows As DataTable = moDataProvider_.GetChildSupportWorksheetsNavData()
        Dim expBarItem As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = Nothing
        Dim drRow As DataRow

        For Each drRow In dtRows.Rows

            expBarItem = ExpBarMainGrp_.Items.Add(drRow("ChildSupportWorksheetsNavDTID").ToString(), CStr(drRow("Description")))

            With expBarItem

                ' The tag records the owning group's key, "Main".
                .Tag = ExpBarMainGrp_.Key
                ' Only the three matching section names get an icon; items for any other ID are
                ' added without one.
                Select Case drRow("ChildSupportWorksheetsNavDTID")

                    Case WorksheetsSection.CaseInfo.ToString()

                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgCaseinfo")

                    Case WorksheetsSection.ALLOTHERINCOME.ToString()

                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgIncome")

                    Case WorksheetsSection.ALLSOLEEXPENSES.ToString()

                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgSole")

                End Select

            End With

        Next

    End Sub

    Private Sub LoadDetailPanel()

        Dim CurrentlyLoadWorkSheetControl As GUI.IWorksheetControl = Nothing

        CurrentlyLoadWorkSheetControl = WorkSheetsList_

        If Not CurrentlyLoadWorkSheetControl Is Nothing Then
            ' In WinForms, docking lays out controls from the back of the z-order, so bringing the
            ' Fill-docked list to the front lets the Top-docked report strip keep its place above
            ' it.
            CType(CurrentlyLoadWorkSheetControl, Control).BringToFront()
            ' The list is reloaded from the case manager's current worksheet collection on every
            ' refresh.
            CurrentlyLoadWorkSheetControl.RefreshControl(Manager_.ChildSupportWorksheets)
            ChildSupportWorksheets_.PanelGrid.Visible = True
        End If

    End Sub

    Private Sub InitReportToolStrip()

        ToolStripReport = New ToolStrip()
        ' Added after the worksheet list because InitControls calls this step last, so the strip
        ' stays below the list in z-order.
        ChildSupportWorksheets_.PanelGrid.Controls.Add(ToolStripReport)
        ToolStripReport.Dock = DockStyle.Top

    End Sub

    Private Sub ExpBarNav__ItemCheckStateChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles ExpBarNav_.ItemCheckStateChanged
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The first change is only recorded, with no move. After that, only an item becoming
            ' checked moves to its tab, so the matching uncheck of the old item is ignored.
            If SelectedExpBarItem_ Is Nothing Then
                SelectedExpBarItem_ = e.Item
            Else
                If e.Item.Checked Then
                    SelectedExpBarItem_ = e.Item
                    MoveToTab(SelectedExpBarItem_.Key)
                End If
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block resets the cursor on every path, including after the error
            ' message.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub MoveToTab(ByVal TabName As String)

    End Sub

    Private Sub informationMenu__OnMenuItemClicked(ByVal Sender As Object, ByVal Key As String)
        Dim menu As IMenuProvider = Me.informationMenu_

    End Sub

    Private Sub WorkSheetsList__RefreshCaption() Handles WorkSheetsList_.RefreshCaption
        setParentText()
    End Sub

    ''' <summary>
    ''' Keeps the caption amount in step with the default worksheet while this page is on show
    ''' (StartPlugin sets it when the page is shown again), so it is never put over another page.
    ''' </summary>
    Private Sub Manager__OnDefaultWSSupportOrderChanged() Handles Manager_.OnDefaultWSSupportOrderChanged
        ' GetWidget returns the View's container, so its visibility shows whether this page is on
        ' screen.
        If GetWidget().Visible Then setParentText()
    End Sub

#End Region

End Class
