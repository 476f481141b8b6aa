' Hosts an assets-and-liabilities screen as a plugin, made of a navigator panel and a view with a
' summary grid above a detail panel. InitPlugin builds the view and an empty navigator container,
' and the first StartPlugin call fetches the data provider, builds the controls, fills the "Data"
' and "Reports" explorer-bar groups from provider tables and selects the first data item. Checking
' a navigator item stores it in SelectedExpBarItem_, and RefreshDetail then uses the item's Tag
' (its group key) and Key to load either an assets/liabilities editor or the report viewer. Edits
' raised by either editor refresh the summary grid.
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.GUI
Imports ElbeZa.CDF.GUI.Controls

Imports Infragistics.Win.UltraWinExplorerBar

Public Class AssetLiability
    Inherits Plugin

    ''' <summary>
    ''' Column names read from the provider's navigation and report tables; both tables must carry a
    ''' Description column.
    ''' </summary>
    Private Const colDescription = "Description"
    Private Const colAssetLiabilityDTID = "AssetLiabilityDTID"
    Private Const colALreportDTID = "ALreportDTID"

    ''' <summary>
    ''' The view returned by GetWidget; its PanelGrid holds the summary and its PanelDetails holds
    ''' whichever editor or report is shown.
    ''' </summary>
    Private AssetLiabilityView_ As View

#Region " Class Variables "
    Public navigationContainer_ As Panel

    Private moDataProvider_ As IDataProvider

    Private WithEvents ExpBarNav_ As UltraExplorerBar
    Private WithEvents ExpBarMainGrp_ As UltraExplorerBarGroup
    Private WithEvents ExpBarReportGrp_ As UltraExplorerBarGroup
    ''' <summary>
    ''' The navigator item last checked; Nothing until StartPlugin's first run, in which case
    ''' RefreshDetail falls back to the assets panel.
    ''' </summary>
    Private SelectedExpBarItem_ As UltraExplorerBarItem = Nothing

    Private WithEvents CaseAssets_ As Assets
    Private WithEvents CaseLiabilities_ As Liabilities

    Private WithEvents Reportctrl_ As ReportViewer.ReportViewer

    Private WithEvents SummaryGridCtrl_ As ucALSummary
#End Region

    ''' <summary>
    ''' The names ("Main", "Report") serve as group keys, while Main's numeric value converted to a
    ''' string ("1") serves as the default item key.
    ''' </summary>
    Private Enum NavGrp
        Main = 1
        Report = 2
    End Enum


    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        'Create a container to hold the 'Navigator' control
        imageId_ = "imgAssetliab3"

        ' Only the view and the navigator container are created here; the child controls wait for
        ' StartPlugin because they need the data provider.
        AssetLiabilityView_ = New View()

        With AssetLiabilityView_
            .GridTitle = "Summary"
            .GridToolStrip.Hide()

            .GridHeightPercentage = ".2"
        End With

        navigationContainer_ = New Panel()
        navigationContainer_.BackColor = Color.White

        Return 0
    End Function


    Public Overrides Function GetPluginNavigator() As Control
        'return the navigator control
        Return navigationContainer_
    End Function

    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        'here's where you would add code related to
        'getting data for your components, for opening
        'DB connections etc etc...this is considered to be
        'the point when your plugin becomes visible to the user
        If moDataProvider_ Is Nothing Then

            '' retrieve the plugin that manages all database calls to tables Assets and Liabilities
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")

            InitControls()

            RefreshMainGrpItems()
            RefreshReportGrpItems()

            'Initialize the default "main" selected item
            Dim sKey As String = AssetLiability.NavGrp.Main

            ' Assigned directly so RefreshDetail and RefreshPlugin know the selection; this lookup
            ' needs the nav data to contain a row whose AssetLiabilityDTID is 1.
            SelectedExpBarItem_ = ExpBarNav_.Groups(AssetLiability.NavGrp.Main.ToString).Items(sKey)
            ExpBarNav_.Groups(AssetLiability.NavGrp.Main.ToString).Items(sKey).Checked = True

            SummaryGridCtrl_.RefreshControl()
        Else
            RefreshPlugin(Nothing)
        End If

        setParentText()

        Return 0
    End Function

    ''' <summary>
    ''' Errors from reloading the detail panel or the summary are shown in a message box instead of
    ''' propagating to the caller.
    ''' </summary>
    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        Try
            RefreshDetail()
            SummaryGridCtrl_.RefreshControl()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    Public Overrides Function GetWidget() As System.Windows.Forms.Control
        Return AssetLiabilityView_.Container
    End Function

    ''' <summary>
    ''' Registers this plugin as a child of the explorer plugin when the registrar finds it;
    ''' otherwise it does nothing.
    ''' </summary>
    Public Overrides Function associate() As Integer
        Dim oParentExplorer As Plugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Explorer")

        If Not oParentExplorer Is Nothing Then
            oParentExplorer.Childs.Add(Me)
        End If

        Return 0
    End Function

#Region "Utility Functions"

    Private Sub setParentText(Optional ByVal NeedFocus As Boolean = False)

        Dim oParent As Plugin = Registrar.Instance.GetPlugin(Me.Parent)
        ' Doubling ampersands stops WinForms from treating them as mnemonic markers, so a name
        ' such as "Assets & Liabilities" is displayed as written.
        oParent.Text = Name.Replace("&", "&&")
        If NeedFocus Then
            Me.ExpBarNav_.Focus()
        End If
    End Sub

    Private Sub InitControls()
        InitNavigatorControl()

        CaseAssets_ = New Assets()
        CaseAssets_.Dock = DockStyle.Fill

        CaseLiabilities_ = New Liabilities()
        CaseLiabilities_.Dock = DockStyle.Fill

        Reportctrl_ = New ReportViewer.ReportViewer()
        Reportctrl_.Dock = DockStyle.Fill

        InitSummaryGridControl()
    End Sub


#Region "Initialize Navigator"
    ''' <summary>
    ''' State-button items let one item show as checked, and that check change drives
    ''' ExpBarNav__ItemCheckStateChanged; the expansion indicator is hidden so the groups are not
    ''' collapsed.
    ''' </summary>
    Private Sub InitNavigatorControl()
        ExpBarNav_ = New UltraExplorerBar()
        With ExpBarNav_
            .Name = "ExpBarNav"
            .GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.False
            .ItemSettings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.StateButton
            .Dock = DockStyle.Fill
        End With

        '' Add a 'Main' Group
        ExpBarMainGrp_ = New UltraExplorerBarGroup()
        With ExpBarMainGrp_
            .Text = "Data"
            .Key = AssetLiability.NavGrp.Main.ToString
        End With
        ExpBarNav_.Groups.Add(ExpBarMainGrp_)

        '' Also, add a 'Reports' Group
        ExpBarReportGrp_ = New UltraExplorerBarGroup()
        With ExpBarReportGrp_
            .Text = "Reports"
            .Key = AssetLiability.NavGrp.Report.ToString
        End With
        ExpBarNav_.Groups.Add(ExpBarReportGrp_)

        '' Add the navigator control inside the container
        Me.navigationContainer_.Controls.Add(Me.ExpBarNav_)
    End Sub
#End Region

#Region "Populate Groups"
    ''' <summary>
    ''' Each row becomes an item keyed by its AssetLiabilityDTID as a string, tagged with the group
    ''' key "Main" so RefreshDetail can route it; an id other than 1 or 2 gets no image, and a
    ''' non-numeric id makes CInt throw.
    ''' </summary>
    Private Sub RefreshMainGrpItems()
        Dim oGridData As DataTable = moDataProvider_.GetAssetsLiabilitiesNavData

        Dim sItemKey As String
        Dim oExpNavItem As UltraExplorerBarItem = Nothing

        For Each oRow As DataRow In oGridData.Rows
            sItemKey = oRow(colAssetLiabilityDTID).ToString

            'Add a new item to the Main Nav Group
            oExpNavItem = ExpBarMainGrp_.Items.Add(sItemKey, CStr(oRow(colDescription)))

            With oExpNavItem
                .Tag = ExpBarMainGrp_.Key

                'Set the image for each item
                Select Case CInt(oRow(colAssetLiabilityDTID))
                    Case 1
                        'assets
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgAssetliab2")
                    Case 2
                        'liabilities
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgAssetliab3")
                End Select
            End With
        Next
    End Sub

    ''' <summary>
    ''' Report items are keyed by ALreportDTID and tagged "Report"; every one gets the same reports
    ''' image.
    ''' </summary>
    Private Sub RefreshReportGrpItems()
        Dim oGridData As DataTable = moDataProvider_.GetAssetsLiabilitiesReportData

        Dim sItemKey As String
        Dim oExpNavItem As UltraExplorerBarItem = Nothing

        For Each oRow As DataRow In oGridData.Rows
            sItemKey = oRow(colALreportDTID).ToString

            'Add a new item to the Report Nav Group
            oExpNavItem = ExpBarReportGrp_.Items.Add(sItemKey, CStr(oRow(colDescription)))

            With oExpNavItem
                .Tag = ExpBarReportGrp_.Key
                'Set the image for each item
                .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance().GetImage("imgReports")
            End With
        Next
    End Sub
#End Region

    ''' <summary>
    ''' ItemKey must convert to an integer; only "1" (assets) and "2" (liabilities) load an editor,
    ''' and any other key leaves the detail panel empty under a half-height summary grid.
    ''' </summary>
    Private Sub LoadDetailPanel(ByVal ItemKey As String)
        Dim oDetailCtrl As ICDFControl = Nothing

        With AssetLiabilityView_
            .PanelDetails.Controls.Clear()
            .GridHeightPercentage = 0.5
        End With

        Select Case CInt(ItemKey)
            Case 1 '' 'Assets'
                oDetailCtrl = CaseAssets_
            Case 2 '' 'Liabilities'
                oDetailCtrl = CaseLiabilities_
        End Select

        ' The same editor instances are reused on each selection, so RefreshControl is what
        ' reloads their data.
        If Not oDetailCtrl Is Nothing Then
            AssetLiabilityView_.PanelDetails.Controls.Add(CType(oDetailCtrl, Control))
            CType(oDetailCtrl, Control).BringToFront()

            oDetailCtrl.RefreshControl()
        End If

    End Sub

    ''' <summary>
    ''' The key does not choose a report here: any report item shows the assets/liabilities report,
    ''' and the summary grid height is set to 0 so the report gets the view.
    ''' </summary>
    Private Sub LoadReportPanel(ByVal ItemKey As String)
        '' set the height of the summary ctrl to 0
        With Me.AssetLiabilityView_
            .PanelDetails.Controls.Clear()
            .GridHeightPercentage = 0
        End With

        AssetLiabilityView_.PanelDetails.Controls.Add(Reportctrl_)
        Reportctrl_.BringToFront()

        Reportctrl_.LoadAssetsLiabilitiesReport()
    End Sub

    Private Sub InitSummaryGridControl()
        ' Removing an existing summary first keeps a repeat call from leaving a stale control in
        ' the grid panel.
        If (AssetLiabilityView_.PanelGrid.Controls.Contains(SummaryGridCtrl_)) Then
            AssetLiabilityView_.PanelGrid.Controls.Remove(SummaryGridCtrl_)
        End If

        SummaryGridCtrl_ = New ucALSummary()

        AssetLiabilityView_.PanelGrid.Controls.Add(SummaryGridCtrl_)
        With SummaryGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Keeps the summary totals in step with edits made in the assets editor; the liabilities
    ''' handler below does the same.
    ''' </summary>
    Private Sub CaseAssets__OnAssetsChanged() Handles CaseAssets_.OnAssetsChanged
        SummaryGridCtrl_.RefreshControl()
    End Sub

    Private Sub CaseLiabilities__OnLiabilitiesChanged() Handles CaseLiabilities_.OnLiabilitiesChanged
        SummaryGridCtrl_.RefreshControl()
    End Sub

    Private Sub ExpBarNav__ItemCheckStateChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles ExpBarNav_.ItemCheckStateChanged
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Unchecking raises this event too; only the newly checked item is acted on.
            If e.Item.Checked Then
                '' set the current selected panel
                ' Set Class variable SelectedExpBarItem_  so we don't pass
                ' the ByVal e to the RefreshDetail() function
                SelectedExpBarItem_ = e.Item

                '' We might actually call an overloaded RefreshDetail(e) here
                '' but then, we won't be able to call it during RefreshPlugin()
                '' where the event args `e` is null.
                RefreshDetail()
            End If
        Catch ex As Exception
            ' Reset before the message box so the wait cursor is not shown while the error is
            ' displayed; Finally resets it again on every path.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the check-state handler and RefreshPlugin, so it reads the stored selection rather
    ''' than event arguments.
    ''' </summary>
    Private Sub RefreshDetail()
        If SelectedExpBarItem_ Is Nothing Then
            LoadDetailPanel("1")
            Return
        End If

        'Use the groups Tag property to identify the group
        Select Case SelectedExpBarItem_.Tag
            Case AssetLiability.NavGrp.Main.ToString

                '' Depending on the SelectedExpBarItem_.Key 
                '' LoadDetailPanel (display assets/liabilities)
                LoadDetailPanel(SelectedExpBarItem_.Key)
            Case AssetLiability.NavGrp.Report.ToString
                '' Depending on the SelectedExpBarItem_.Key 
                '' LoadReportPanel (display request report)
                LoadReportPanel(SelectedExpBarItem_.Key)
        End Select
    End Sub

#End Region

End Class
