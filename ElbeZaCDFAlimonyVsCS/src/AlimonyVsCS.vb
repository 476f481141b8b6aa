' Implements a plugin page that compares alimony with child support, using an explorer-bar
' navigator with a "Data" group and a "Reports" group whose items are built from data-provider
' tables. Checking an item stores it in SelectedExpBarItem_, and RefreshDetail routes it by its
' Tag, either to a data-entry control or to the report viewer. For the report viewer, the page
' also shows an optional parameter grid and a tool strip with a generate button. InitPlugin must
' run before StartPlugin, because the navigator and the tool strip are added into the panel and
' view it creates. The first StartPlugin call builds everything, and later calls only refresh the
' current selection.
Imports ElbeZa.CDF.GUI.Controls
Imports ElbeZa.CDF.Enum
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.BO
Public Class AlimonyVsCS
    Inherits Plugin
    ''' <summary>
    ''' Column names in the navigation and report tables: the ID column becomes each item's Key as a
    ''' string, and Description becomes its text.
    ''' </summary>
    Private Const colDescription As String = "Description"
    Private Const colAliVsCSNavDTID As String = "AliVsCSNavDTID"
    Private Const colAliVsCSreportDTID As String = "AliVsCSreportDTID"

    ''' <summary>
    ''' DetailHeightPercentage is set to 0 whenever PanelDetails is left empty, and to a fraction
    ''' when a report parameter grid is placed there.
    ''' </summary>
    Private AliVsCSView_ As View
    Private WithEvents ToolStripReport As ToolStrip
    Private WithEvents btnShowReport As Windows.Forms.Button
    Public navigationContainer_ As Panel


    Private moDataProvider_ As IDataProvider
    Private WithEvents ExpBarNav_ As UltraExplorerBar
    Private WithEvents ExpBarMainGrp_ As UltraExplorerBarGroup
    Private WithEvents ExpBarReportGrp_ As UltraExplorerBarGroup
    ''' <summary>
    ''' Holds the last checked navigator item; its Tag (group key) and Key (row ID) drive both
    ''' RefreshDetail and the report button. It stays Nothing until the first check event.
    ''' </summary>
    Private SelectedExpBarItem_ As UltraExplorerBarItem = Nothing
    ''' <summary>
    ''' The enum names, via ToString, serve both as group keys and as item Tags, so RefreshDetail
    ''' compares the strings "Main" and "Report".
    ''' </summary>
    Private Enum NavGrp
        Main = 1
        Report = 2
    End Enum


    ''' <summary>
    ''' Created once in InitControls and reused; LoadDetailPanel swaps them in and out of PanelGrid.
    ''' </summary>
    Private WithEvents CaseInfo_ As CaseInfo
    Private WithEvents IncomeDataInfo_ As CaseIncome
    Private WithEvents FedTaxInfo_ As FedTax
    Private WithEvents StateTaxInfo_ As StateTax
    Private WithEvents Reportctrl_ As ReportViewer.ReportViewer
    ''' <summary>
    ''' These parameter grids are created lazily, the first time their report is opened, and are
    ''' kept afterwards, so entered values persist across navigation.
    ''' </summary>
    Private WithEvents A_CS_PayGrid As ucAlimonyChildSupportPayParamGrid
    Private WithEvents ReceiverAlimonyPayGrid As ucAlimonyChildSupportPayParamGrid
    Private WithEvents A_CS_TradeoffGrid As ucAlimonyChildSupportTradeoffParamGrid

    Public Overrides Function InitPlugin(ByVal data As Object) As Integer

        imageId_ = "imgCaseinfo"
        shortcut_ = Shortcut.CtrlL

        AliVsCSView_ = New View
        With AliVsCSView_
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
        ' A Nothing provider marks the first start: only then are the provider fetched and the
        ' controls and navigator items built.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider")
            InitControls()
            RefreshMainGrpItems()
            RefreshReportGrpItems()
            ' The String declaration converts 1 to "1", so this selects the data item whose ID is
            ' 1. The navigation table must hold that row. The check raises ItemCheckStateChanged,
            ' which records the item as the current selection.
            Dim ItemKey As String = 1
            ExpBarNav_.Groups(NavGrp.Main.ToString).Items(ItemKey).Checked = True
        Else
            ' Later starts re-render the current selection through RefreshPlugin, which turns any
            ' error into a message box.
            RefreshPlugin(Nothing)
        End If

        setParentText(True)
        Return 0

    End Function

    ''' <summary>
    ''' Errors from RefreshDetail, including a Nothing SelectedExpBarItem_, are shown in an
    ''' "Invalid" box instead of propagating to the caller.
    ''' </summary>
    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        Try
            RefreshDetail()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try

    End Sub

    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    Public Overrides Function GetWidget() As Control
        Return AliVsCSView_.Container
    End Function

    Public Overrides Function associate() As Integer

        ' Attaches this page as a child of the Explorer plugin when that plugin is registered;
        ' otherwise nothing is attached.
        Dim o As Plugin = Registrar.Instance().GetPlugin("ElbeZa.CDF.Explorer")

        If Not o Is Nothing Then
            o.Childs.Add(Me)
        End If

        Return 0
    End Function

    Private Sub setParentText(Optional ByVal NeedFocus As Boolean = False)

        Dim parentPlugin_ As Plugin

        parentPlugin_ = Registrar.Instance().GetPlugin(Parent)
        ' "&" is doubled so it is displayed literally instead of marking a mnemonic: "A & B"
        ' becomes "A && B".
        parentPlugin_.Text = Name.Replace("&", "&&") + " (All numbers are for annual duration.)"

        If NeedFocus Then ExpBarNav_.Focus()

    End Sub
    Private Sub InitControls()
        InitNavigatorControl()
        InitReportToolStrip()
        ' Each detail control is docked Fill, so whichever one sits in PanelGrid takes up all of
        ' it.
        CaseInfo_ = New CaseInfo
        CaseInfo_.Dock = DockStyle.Fill
        IncomeDataInfo_ = New CaseIncome
        IncomeDataInfo_.Dock = DockStyle.Fill
        FedTaxInfo_ = New FedTax
        FedTaxInfo_.Dock = DockStyle.Fill
        StateTaxInfo_ = New StateTax
        StateTaxInfo_.Dock = DockStyle.Fill
        Reportctrl_ = New ReportViewer.ReportViewer
        Reportctrl_.Dock = DockStyle.Fill
    End Sub


#Region "Init Controls"


    Private Sub InitNavigatorControl()
        ExpBarNav_ = New UltraExplorerBar
        With ExpBarNav_
            .Name = "ExpBarNav"
            ' With expansion indicators hidden and toggle-button items, the checked state is what
            ' shows the current page.
            .GroupSettings.ShowExpansionIndicator = DefaultableBoolean.False
            .ItemSettings.Style = ItemStyle.ToggleButton
            .Dock = System.Windows.Forms.DockStyle.Fill
        End With

        ExpBarMainGrp_ = New UltraExplorerBarGroup
        With ExpBarMainGrp_
            .Text = "Data"
            ' The same key string is copied into each item's Tag in RefreshMainGrpItems and
            ' matched in RefreshDetail.
            .Key = NavGrp.Main.ToString()

        End With
        ExpBarNav_.Groups.Add(ExpBarMainGrp_)

        ExpBarReportGrp_ = New UltraExplorerBarGroup
        With ExpBarReportGrp_
            .Text = "Reports"
            .Key = NavGrp.Report.ToString()
        End With
        ExpBarNav_.Groups.Add(ExpBarReportGrp_)
        navigationContainer_.Controls.Add(ExpBarNav_)
    End Sub


    Private Sub RefreshMainGrpItems()

        Dim TheDt As DataTable = moDataProvider_.GetAliVsCSNavData
        Dim ExpBarItem As UltraExplorerBarItem = Nothing
        Dim TheDr As DataRow

        For Each TheDr In TheDt.Rows
            ExpBarItem = ExpBarMainGrp_.Items.Add(TheDr(colAliVsCSNavDTID).ToString, TheDr(colDescription))
            With ExpBarItem
                .Tag = ExpBarMainGrp_.Key
                ' The icon is chosen by row ID; an ID outside 1 to 4 gives an item with no image.
                Select Case CInt(TheDr(colAliVsCSNavDTID))
                    Case 1
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance.GetImage("imgCaseinfo")
                    Case 2
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance.GetImage("imgIncome")
                    Case 3
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance.GetImage("imgFedTax")
                    Case 4
                        .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance.GetImage("imgStateTax")
                End Select
            End With
        Next
    End Sub

    Private Sub RefreshReportGrpItems()

        Dim TheDt As DataTable = moDataProvider_.GetAlimonyVsCSReportData
        Dim ExpBarItem As UltraExplorerBarItem = Nothing
        Dim TheDr As DataRow

        For Each TheDr In TheDt.Rows
            ' A report item's Key is its report ID, which btnShowReport_Click later converts and
            ' matches against the CDFEnum.AliVsCSReport values.
            ExpBarItem = ExpBarReportGrp_.Items.Add(TheDr(colAliVsCSreportDTID).ToString, TheDr(colDescription))
            With ExpBarItem
                .Tag = ExpBarReportGrp_.Key
                .Settings.AppearancesSmall.Appearance.Image = Registrar.Instance.GetImage("imgReports")
            End With
        Next
    End Sub

#End Region


#Region "Load Detail Panel"

    ''' <summary>
    ''' Shows data-entry control 1 to 4 by ID, and leaves the grid empty for any other ID. Clearing
    ''' PanelGrid also removes the report tool strip, which is hidden as well.
    ''' </summary>
    Private Sub LoadDetailPanel(ByVal ItemKey As String)
        Dim TheControl As GUI.ICDFControl = Nothing
        With AliVsCSView_
            .PanelGrid.Controls.Clear()
            .DetailHeightPercentage = "0"
        End With
        ToolStripReport.Visible = False
        Select Case CInt(ItemKey)
            Case 1
                TheControl = CaseInfo_
            Case 2
                TheControl = IncomeDataInfo_
            Case 3
                TheControl = FedTaxInfo_
            Case 4
                TheControl = StateTaxInfo_
        End Select

        If Not TheControl Is Nothing Then
            AliVsCSView_.PanelGrid.Controls.Add(TheControl)
            ' The interface reference is cast to Control for BringToFront; RefreshControl then
            ' reloads the control's contents.
            CType(TheControl, Control).BringToFront()
            TheControl.RefreshControl()
        End If

    End Sub

#End Region
#Region "Load Report Panel"

    ''' <summary>
    ''' Clears both panels so a previous report's parameter grid is removed before another is added,
    ''' then empties and shows the report viewer.
    ''' </summary>
    Private Sub LoadReportPanel(ByVal ReportID As String)
        With AliVsCSView_
            .PanelGrid.Controls.Clear()
            .PanelDetails.Controls.Clear()
            .DetailHeightPercentage = 0
        End With

        Reportctrl_.ClearReport()
        AliVsCSView_.PanelGrid.Controls.Add(Reportctrl_)
        Reportctrl_.BringToFront()
        ' Must follow the PanelGrid clear, because that clear removed the tool strip.
        ShowReprotToolStrip()

        ' Report 1 has no parameter grid, so the detail area stays at 0; reports 2 and 3 give it
        ' 0.15, and report 4 gives it 0.2.
        Select Case CInt(ReportID)
            Case 1
                'Nothing to be done
            Case 2
                AliVsCSView_.DetailHeightPercentage = 0.15
                InitAlimonyChildSupportPaymentParmGrid()
            Case 3
                AliVsCSView_.DetailHeightPercentage = 0.15
                InitAlimonyReceiverBasedPaymentParmGrid()
            Case 4
                AliVsCSView_.DetailHeightPercentage = 0.2
                InitAlimonyChildSupportTradeOffsParmGrid()
        End Select
    End Sub
    Private Sub InitAlimonyChildSupportPaymentParmGrid()
        If A_CS_PayGrid Is Nothing Then
            ' The constructor argument tells this grid apart from ReceiverAlimonyPayGrid, which is
            ' the same control type built for the receiver-based summary.
            A_CS_PayGrid = New ucAlimonyChildSupportPayParamGrid(CDFEnum.AliVsCSReport.A_CS_PaySummary)
            A_CS_PayGrid.Dock = DockStyle.Fill
        End If

        AliVsCSView_.PanelDetails.Controls.Add(A_CS_PayGrid)
        ' Refreshed on every display, not only on creation, after being re-added to the
        ' just-cleared PanelDetails.
        A_CS_PayGrid.RefreshControl()
    End Sub

    Private Sub InitAlimonyReceiverBasedPaymentParmGrid()
        If ReceiverAlimonyPayGrid Is Nothing Then
            ReceiverAlimonyPayGrid = New ucAlimonyChildSupportPayParamGrid(CDFEnum.AliVsCSReport.Ali_Rec_PaySummary)
            ReceiverAlimonyPayGrid.Dock = DockStyle.Fill
        End If

        AliVsCSView_.PanelDetails.Controls.Add(ReceiverAlimonyPayGrid)
        ReceiverAlimonyPayGrid.RefreshControl()
    End Sub

    Private Sub InitAlimonyChildSupportTradeOffsParmGrid()
        If A_CS_TradeoffGrid Is Nothing Then
            A_CS_TradeoffGrid = New ucAlimonyChildSupportTradeoffParamGrid
            A_CS_TradeoffGrid.Dock = DockStyle.Fill
        End If

        AliVsCSView_.PanelDetails.Controls.Add(A_CS_TradeoffGrid)
        A_CS_TradeoffGrid.RefreshControl()
    End Sub


#End Region


#Region "Report ToolStrip init and Show handling"

    Private Sub InitReportToolStrip()
        ToolStripReport = New ToolStrip
        ' Docked at the top of PanelGrid, above the report viewer that fills the rest.
        AliVsCSView_.PanelGrid.Controls.Add(ToolStripReport)
        ToolStripReport.Dock = Windows.Forms.DockStyle.Top
    End Sub

    Private Sub ShowReprotToolStrip()
        ' The Contains check prevents adding the tool strip twice when it survived a clear.
        If Not AliVsCSView_.PanelGrid.Controls.Contains(ToolStripReport) Then
            AliVsCSView_.PanelGrid.Controls.Add(ToolStripReport)
        End If
        With ToolStripReport
            ' Removes the host of the previous button, disposed, before a new one is made.
            If btnShowReport IsNot Nothing Then btnShowReport.Dispose()
            .Items.Clear()
            .Visible = True
        End With

        ' A fresh button is built on every report display; assigning the WithEvents field moves
        ' the Click handler to the new button.
        btnShowReport = New Windows.Forms.Button
        With btnShowReport
            .AutoSize = True
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .FlatAppearance.BorderSize = 0
            .FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
            .TextAlign = ContentAlignment.MiddleRight
            .Text = "Generate Report/Chart"
            ' Alpha is the first argument to FromArgb, so 0 makes the background fully
            ' transparent.
            .BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
            .ImageAlign = ContentAlignment.MiddleLeft
            .Image = Registrar.Instance.GetImage("imgReports")
            .TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            ' Under Mono an AutoSize button in a tool strip host keeps its default width, measured
            ' without the image and before the host gives it the tool strip's font.
            .Font = ToolStripReport.Font
            ' Widens the preferred size by the image width; for example, a 120x24 preferred size
            ' with a 16-pixel image gives 136x24.
            .Size = .PreferredSize + New Size(.Image.Width, 0)
        End With
        ' ToolStripControlHost lets the ordinary button sit inside the ToolStrip's item
        ' collection.
        Dim cHost As New Windows.Forms.ToolStripControlHost(btnShowReport)
        cHost.AutoSize = True
        ToolStripReport.Items.Add(cHost)

    End Sub

    Private Sub btnShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReport.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Dispatches on the selected item's Key. The selection must be a report item whose
            ' parameter grid LoadReportPanel has already created, because the grids are read here.
            Select Case CInt(SelectedExpBarItem_.Key)
                Case CDFEnum.AliVsCSReport.AliVsCS_Report
                    Reportctrl_.LoadTaxAnalysisSummaryReport()

                Case CDFEnum.AliVsCSReport.A_CS_PaySummary

                    Dim c_CS_Case As AliCSPaymentReport.PaymentCase = A_CS_PayGrid.ChildSupportData
                    Dim alimony_Case As AliCSPaymentReport.PaymentCase = A_CS_PayGrid.AlimonyData
                    Reportctrl_.AlimonyChildPayCaseReport(c_CS_Case, alimony_Case, CDFEnum.AliVsCSReport.A_CS_PaySummary)

                Case CDFEnum.AliVsCSReport.Ali_Rec_PaySummary

                    Dim c_CS_Case As AliCSPaymentReport.PaymentCase = ReceiverAlimonyPayGrid.ChildSupportData
                    Dim alimony_Case As AliCSPaymentReport.PaymentCase = ReceiverAlimonyPayGrid.AlimonyData
                    Reportctrl_.AlimonyChildPayCaseReport(c_CS_Case, alimony_Case, CDFEnum.AliVsCSReport.Ali_Rec_PaySummary)

                Case CDFEnum.AliVsCSReport.A_CS_Tradeoffs

                    Dim c_CS_Case As AliCSTradeoffReport.UserCase = A_CS_TradeoffGrid.ChildSupportData
                    Dim alimony_Case As AliCSTradeoffReport.UserCase = A_CS_TradeoffGrid.AlimonyData
                    ' The tradeoff report takes its step count, fixed-child-support flag and
                    ' alimony range from the case manager's business object rather than from the
                    ' grid.
                    With moDataProvider_.CaseManager.AlimonyChildTradeoffBO
                        Reportctrl_.AliCSTradeoffReport(c_CS_Case, alimony_Case, .AnalysisSteps, .FixedChildSupportFlag, .AlimonyFromAmt, .AlimonyToAmt)
                    End With
            End Select

        Catch ex As Exception
            ' The cursor is reset before the modal box so the dialog is not shown with the wait
            ' cursor; Finally resets it on success too.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region

    Private Sub ExpBarNav__ItemCheckStateChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles ExpBarNav_.ItemCheckStateChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The first event, raised by StartPlugin's initial check, only records the item
            ' without loading a panel.
            If SelectedExpBarItem_ Is Nothing Then
                SelectedExpBarItem_ = e.Item
                Exit Sub
            ElseIf e.Item.Checked Then
                SelectedExpBarItem_ = e.Item
                RefreshDetail()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Routes by the item's group Tag, passing its Key (the row ID string) to the matching loader.
    ''' A Tag matching neither group does nothing.
    ''' </summary>
    Private Sub RefreshDetail()
        With SelectedExpBarItem_
            Select Case (.Tag)
                Case NavGrp.Main.ToString
                    LoadDetailPanel(.Key)
                Case NavGrp.Report.ToString
                    LoadReportPanel(.Key)

            End Select
        End With
    End Sub


End Class
