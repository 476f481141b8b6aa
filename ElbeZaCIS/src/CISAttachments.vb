' Shows a case's attachment sheets in a host plugin framework, with a navigation list on one side
' and the selected sheet filling the view. InitPlugin builds the empty view and navigation panel;
' the first StartPlugin fetches the data provider, builds the navigation bar and one instance of
' each sheet control, then checks the litigant item. Checking an item fires ItemCheckStateChanged,
' which records it and calls RefreshDetail, and RefreshDetail calls LoadDetailPanel to swap the
' sheet into the view. Later starts and refreshes reload only the sheet that is already selected.
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.Common
Imports Infragistics.Win.UltraWinExplorerBar
Imports ElbeZa.Registrar

Public Class CisAttachments
    Inherits ElbeZa.Plugin

#Region "Global Variables"
    Private CISAttachments_ As ElbeZa.View

    Private Enum NavGrp
        Main = 1
    End Enum

    Private WithEvents ToolStripReport As ToolStrip
    Public navigationContainer_ As System.Windows.Forms.Panel

    ''' <summary>
    ''' Stays Nothing until the first StartPlugin, which uses that to tell its first call from later
    ''' ones.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider

    Private WithEvents ExpBarNav_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Private WithEvents ExpBarMainGrp_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
    Private WithEvents ExpBarReportGrp_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
    ''' <summary>
    ''' Stays Nothing until an item is first checked, so RefreshPlugin reads it as "not yet shown"
    ''' and skips its work.
    ''' </summary>
    Private SelectedExpBarItem_ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = Nothing

    Private WithEvents ConfLitigantSheet_ As ElbeZa.CIS.GUI.Controls.ConfidentialLitigantSheet
    Private WithEvents InsuranceCertificate_ As ElbeZa.CIS.GUI.Controls.InsuranceCertificate
    Private WithEvents PriorPendingActionsSheet_ As ElbeZa.CIS.GUI.Controls.PriorPendingActionsSheet
    Private WithEvents EmploymentBenefitsSheet_ As ElbeZa.CIS.GUI.Controls.EmploymentBenefitsSheet
    Private WithEvents CommissionSheet_ As ElbeZa.CIS.GUI.Controls.CommissionSheet

#End Region


#Region "Overridden Methods"
#Region "InitPlugIn"
    ''' <summary>
    ''' Must run before StartPlugin: InitNavigatorControl adds to navigationContainer_ and
    ''' InitReportToolStrip adds to the view's PanelGrid, and both are created here.
    ''' </summary>
    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        imageId_ = "imgAttachments"

        CISAttachments_ = New ElbeZa.View
        With CISAttachments_
            .GridTitle = ""
            .GridToolStrip.Hide()
        End With

        navigationContainer_ = New Panel

        Return 0
    End Function
#End Region

#Region "GetPluginNavigator"
    Public Overrides Function GetPluginNavigator() As System.Windows.Forms.Control
        Return Me.navigationContainer_
    End Function
#End Region

#Region "StartPlugIn"
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        ' The provider doubles as the first-start flag, so the controls and navigation items are
        ' built once, however often the plugin is started.
        If (Me.moDataProvider_ Is Nothing) Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), ElbeZa.CIS.Data.IDataProvider)
            InitControls()
            RefreshMainGrpItems()
            Dim oItem_ As UltraExplorerBarItem
            Dim Key As String
            Key = CISAttachmentsSection.Litigant.ToString
            ' Checking the item raises ItemCheckStateChanged, which loads the litigant sheet. The
            ' lookup relies on the navigation data having a row whose ID equals the Litigant
            ' section's name.
            oItem_ = Me.ExpBarNav_.Groups(CisAttachments.NavGrp.Main.ToString).Items.Item(Key)
            oItem_.Checked = True
        Else
            RefreshPlugin(Nothing)
        End If
        Return 0
    End Function
#End Region

#Region "RefreshPlugin"
    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        ' Not yet started: its first start loads the sheet of the case as it is then.
        If SelectedExpBarItem_ Is Nothing Then Exit Sub
        Try
            RefreshDetail()
        Catch ex As Exception
            ' Also shows the "Invalid Section Type." exception thrown by LoadDetailPanel when the
            ' selected key matches no sheet.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
#End Region

#Region "StopPlugIn"
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer

        Return 0
    End Function
#End Region

#Region "GetWidget"
    Public Overrides Function GetWidget() As System.Windows.Forms.Control
        Return CISAttachments_.Container
    End Function
#End Region

#Region "Associate"
    Public Overrides Function associate() As Integer
        ' If the explorer plugin is not registered, the cast gives Nothing and this plugin
        ' attaches to no parent.
        Dim poSearch As ElbeZa.Plugin = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Explorer"), ElbeZa.Plugin)

        If Not poSearch Is Nothing Then
            poSearch.Childs.Add(Me)
        End If

        Return 0
    End Function
#End Region
#End Region

#Region "Private Methods"

    Private Sub InitControls()
        ' InitNavigatorControl runs first because RefreshMainGrpItems, which StartPlugin calls
        ' next, adds its items to ExpBarMainGrp_, which is created here.
        InitNavigatorControl()
        InitReportToolStrip()

        InitAttachmentControls()
    End Sub

    ''' <summary>
    ''' Each sheet is built once and reused: LoadDetailPanel detaches and reattaches it rather than
    ''' creating a new one.
    ''' </summary>
    Private Sub InitAttachmentControls()
        Me.ConfLitigantSheet_ = New ElbeZa.CIS.GUI.Controls.ConfidentialLitigantSheet
        Me.ConfLitigantSheet_.Dock = DockStyle.Fill

        Me.InsuranceCertificate_ = New ElbeZa.CIS.GUI.Controls.InsuranceCertificate
        Me.InsuranceCertificate_.Dock = DockStyle.Fill

        Me.PriorPendingActionsSheet_ = New ElbeZa.CIS.GUI.Controls.PriorPendingActionsSheet
        Me.PriorPendingActionsSheet_.Dock = DockStyle.Fill

        Me.EmploymentBenefitsSheet_ = New ElbeZa.CIS.GUI.Controls.EmploymentBenefitsSheet
        Me.EmploymentBenefitsSheet_.Dock = DockStyle.Fill

        Me.CommissionSheet_ = New ElbeZa.CIS.GUI.Controls.CommissionSheet
        Me.CommissionSheet_.Dock = DockStyle.Fill
    End Sub

    Private Sub InitCISAttachmentsTabs()

    End Sub

    Private Sub InitNavigatorControl()
        ExpBarNav_ = New UltraExplorerBar()
        With Me.ExpBarNav_
            .Name = "ExpBarNav"
            .GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.False
            ' In CheckGroup style at most one item in the group is checked. Checking another item
            ' raises events for both the newly checked and the unchecked item.
            .ItemSettings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.CheckGroup
            .Dock = DockStyle.Fill
        End With

        ExpBarMainGrp_ = New UltraExplorerBarGroup
        With ExpBarMainGrp_
            .Text = "CIS Attachments"
            .Key = CisAttachments.NavGrp.Main.ToString
        End With
        ExpBarNav_.Groups.Add(ExpBarMainGrp_)

        ' Add controls to panels
        navigationContainer_.Controls.Add(ExpBarNav_)
    End Sub

    Private Sub RefreshMainGrpItems()
        Dim oNavDT_ As DataTable = moDataProvider_.GetCISAttachmentsNavData
        Dim oItem_ As UltraExplorerBarItem = Nothing

        Dim oRow_ As DataRow
        For Each oRow_ In oNavDT_.Rows
            ' The row's ID becomes the item key, which LoadDetailPanel later matches against the
            ' section names, and the Description becomes the visible text.
            oItem_ = Me.ExpBarMainGrp_.Items.Add(oRow_("CisAttachmentsNavDTID").ToString, CStr(oRow_("Description")))
            With oItem_
                ' RefreshDetail loads a sheet only for items whose Tag is the group key "Main", so
                ' this tag is what makes an item open a sheet.
                .Tag = Me.ExpBarMainGrp_.Key

                ' An ID that matches none of these cases still gets a navigation item, only
                ' without an image.
                Select Case oRow_("CisAttachmentsNavDTID")
                    Case CISAttachmentsSection.Litigant.ToString
                        .Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgCaseinfo")
                    Case CISAttachmentsSection.Insurance.ToString
                        .Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgInsurance")

                    Case CISAttachmentsSection.EmpBenefits.ToString
                        .Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgEmpBenefits")
                    Case CISAttachmentsSection.Commisions.ToString
                        .Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgCommisions")

                    Case CISAttachmentsSection.PriorAction.ToString
                        .Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgPriorActions")
                End Select
            End With
        Next
    End Sub

    Private Sub LoadDetailPanel(ByVal ItemKey As String)
        Dim oCisControl As ElbeZa.CIS.GUI.ICISControl = Nothing
        With CISAttachments_
            .PanelGrid.Visible = False
            ' The panel is emptied and hidden before the new sheet goes in, so only one sheet is
            ' attached at a time and the swap is not drawn halfway.
            .PanelGrid.Controls.Clear()
            .DetailHeightPercentage = CDbl("0")
        End With
        ToolStripReport.Visible = False

        Select Case ItemKey
            Case CISAttachmentsSection.Litigant.ToString
                oCisControl = Me.ConfLitigantSheet_
            Case CISAttachmentsSection.Insurance.ToString
                oCisControl = Me.InsuranceCertificate_
            Case CISAttachmentsSection.PriorAction.ToString
                oCisControl = Me.PriorPendingActionsSheet_
            Case CISAttachmentsSection.EmpBenefits.ToString
                oCisControl = Me.EmploymentBenefitsSheet_
            Case CISAttachmentsSection.Commisions.ToString
                oCisControl = Me.CommissionSheet_
            Case Else
                ' The exception is caught by the caller, either the check handler or
                ' RefreshPlugin, and shown in a message box.
                Throw New Exception("Invalid Section Type.")
        End Select

        If oCisControl IsNot Nothing Then
            With CISAttachments_.PanelGrid
                .Controls.Add(CType(oCisControl, Control))
            End With
            CType(oCisControl, Control).BringToFront()
            ' RefreshControl runs on every selection and refresh, so each sheet reloads its data
            ' whenever it is shown, not only when it is first built.
            oCisControl.RefreshControl()
            CISAttachments_.PanelGrid.Visible = True
        End If
    End Sub

    Private Sub InitReportToolStrip()
        ToolStripReport = New System.Windows.Forms.ToolStrip

        Me.CISAttachments_.PanelGrid.Controls.Add(ToolStripReport)
        ToolStripReport.Dock = System.Windows.Forms.DockStyle.Top
    End Sub

#End Region

#Region "Events Handlers"

    Private Sub ExpBarNav__ItemCheckStateChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles ExpBarNav_.ItemCheckStateChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Records the first item even when its event is an uncheck, so SelectedExpBarItem_ is
            ' set after any first event.
            If Me.SelectedExpBarItem_ Is Nothing Then
                Me.SelectedExpBarItem_ = e.Item
            End If

            ' Only the newly checked item loads a sheet. The uncheck events that CheckGroup raises
            ' for the other item are ignored here.
            If e.Item.Checked Then
                Me.SelectedExpBarItem_ = e.Item
                RefreshDetail()
            End If
        Catch ex As Exception
            ' The cursor is reset before the message box so the dialog is not shown with a wait
            ' cursor. The Finally block resets it again on the normal path.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub RefreshDetail()
        ' Tag is an Object compared with a string. For example, an item tagged "Main" with key
        ' Insurance loads the insurance certificate, and any other tag does nothing.
        Select Case SelectedExpBarItem_.Tag
            Case CisAttachments.NavGrp.Main.ToString
                LoadDetailPanel(SelectedExpBarItem_.Key)
        End Select
    End Sub

#End Region


End Class
