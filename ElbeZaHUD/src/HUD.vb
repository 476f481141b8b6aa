' Hosts one HUD detail control at a time in a fill-docked panel: a HUD1 when the case manager
' reports a purchase file, or a HUD1A when it reports a refinance file. associate attaches the
' plugin under the explorer plugin and fetches the main menu; StartPlugin later fetches the data
' provider once and subscribes to menu clicks. RefreshPlugin with non-null data builds or reuses
' the matching control. Tab changes from the control are forwarded to the application plugin as
' "TabChanged" messages and toggle the Tax Proration menu item. Menu clicks and host messages are
' routed back to the current control through ctrl_.
Imports ElbeZa
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.GUI.Controls
Imports ElbeZa.HUD.GUI

Public Class HUD
    Inherits Plugin

    ''' <summary>
    ''' Returned by GetWidget; LoadDetailPanel replaces its children with the current detail
    ''' control.
    ''' </summary>
    Public HudContainer_ As Panel
    ''' <summary>
    ''' Returned by GetPluginNavigator; the code here adds nothing to it.
    ''' </summary>
    Public navigationContainer_ As Panel

    Private moDataProvider_ As IDataProvider

    Private informationMenu_ As IMenuProvider

    ''' <summary>
    ''' Active detail control; CtrlPurchase_ or CtrlRefinance_ refers to the same object with its
    ''' concrete type, and LoadDetailPanel clears or sets them together.
    ''' </summary>
    Private WithEvents ctrl_ As IHudRefControl
    Private WithEvents CtrlPurchase_ As HUD1
    Private WithEvents CtrlRefinance_ As HUD1A

    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        imageId_ = "imgCaseinfo"
        shortcut_ = Shortcut.None


        HudContainer_ = New Panel
        With HudContainer_
            .Dock = DockStyle.Fill
            .BorderStyle = BorderStyle.None
        End With

        navigationContainer_ = New Panel

        AddHandler OnMessage, AddressOf OnMessageCall

        Return 0
    End Function

    Public Overrides Function GetPluginNavigator() As Control
        Return navigationContainer_
    End Function

    Public Overrides Function StartPlugin(ByVal data As Object) As Integer

        ' The data provider is looked up only on the first start, so InitControls also runs only
        ' once.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider")
            InitControls()
        End If

        ' informationMenu_ is set only in associate, so associate must run before StartPlugin for
        ' menu clicks to be handled; the handler is added on each StartPlugin call.
        With informationMenu_
            If Not informationMenu_ Is Nothing Then
                AddHandler informationMenu_.OnMenuItemClicked, AddressOf informationMenu__OnMenuItemClicked
            End If
        End With

        ' Passing Nothing does not load the detail panel, because RefreshPlugin only loads for
        ' non-null data.
        RefreshPlugin(Nothing)

        Return 0

    End Function

    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        Try
            ' Any non-null value triggers a load, whatever its content; errors such as an unknown
            ' file type are shown in a message box instead of propagating.
            If Not (data Is Nothing) Then
                LoadDetailPanel()
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK)
        End Try

    End Sub

    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        Return 0
    End Function


    Public Overrides Function GetWidget() As Control
        Return HudContainer_
    End Function


    Public Overrides Function associate() As Integer

        Dim exp As Plugin = Registrar.Instance.GetPlugin("ElbeZa.HUD.Explorer")
        If (exp Is Nothing = False) Then
            exp.Childs.Add(Me)
        End If

        informationMenu_ = Registrar.Instance.GetPlugin("ElbeZa.HUD.MainMenu")

        Return 0
    End Function


    Private Sub InitControls()

    End Sub

    Private Sub LoadDetailPanel()

        ' An existing control is kept when its type still matches the loaded file type; otherwise
        ' its tab-change handler is removed and both references are dropped so a new one is built
        ' below.
        If Not ctrl_ Is Nothing Then
            Dim oType As Constants.FileType = moDataProvider_.CaseManager().LoadedFileType

            If TypeOf ctrl_ Is HUD1 Then ' purc
                If Not oType = Constants.FileType.Purchase Then
                    RemoveHandler ctrl_.OnTabChange, AddressOf CtrlPurchase__OnTabChange
                    CtrlPurchase_ = Nothing
                    ctrl_ = Nothing
                End If
            ElseIf TypeOf ctrl_ Is HUD1A Then ' refin
                If Not oType = Constants.FileType.Refinance Then
                    RemoveHandler ctrl_.OnTabChange, AddressOf CtrlRefinance__OnTabChange
                    CtrlRefinance_ = Nothing
                    ctrl_ = Nothing
                End If
            Else
                ' A control of any type other than HUD1 or HUD1A is rejected.
                Throw New Exception("Invalid file type.")
            End If
        End If

        ' Example: with a Refinance file loaded and no control kept, a new HUD1A is docked to
        ' fill, stored in both fields, and wired to the refinance tab-change handler.
        If ctrl_ Is Nothing Then
            Select Case moDataProvider_.CaseManager().LoadedFileType
                Case Constants.FileType.Purchase
                    CtrlPurchase_ = New HUD1
                    CtrlPurchase_.Dock = DockStyle.Fill
                    ctrl_ = CtrlPurchase_
                    AddHandler ctrl_.OnTabChange, AddressOf CtrlPurchase__OnTabChange
                Case Constants.FileType.Refinance
                    CtrlRefinance_ = New HUD1A
                    CtrlRefinance_.Dock = DockStyle.Fill
                    ctrl_ = CtrlRefinance_
                    AddHandler ctrl_.OnTabChange, AddressOf CtrlRefinance__OnTabChange
                Case Else
                    Throw New Exception("Invalid file type.")
            End Select
        End If

        With HudContainer_
            ' Clearing first leaves the container holding exactly the one current control.
            .Controls.Clear()
            .Controls.Add(ctrl_)
        End With

        CType(ctrl_, Control).BringToFront()
        ctrl_.RefreshControl()
    End Sub
    ''' <summary>
    ''' messageId is matched against enum member names; dirty-state queries return their answer in
    ''' messageArgs.Tag, and the notes push asks the control to save notes to its cache.
    ''' </summary>
    Public Sub OnMessageCall(ByVal sender As Object, ByVal messageId As String, ByVal messageArgs As ElbeZa.Item)
        Select Case messageId
            Case Constants.DirtyControls.SmartForm.ToString
                messageArgs.Tag = ctrl_.IsSmartDocumentDirty
            Case Constants.DirtyControls.Notes.ToString
                messageArgs.Tag = ctrl_.IsNotesDirty
            Case Constants.PushDataControls.Notes.ToString
                ctrl_.SaveDataToCache(Constants.PushDataControls.Notes)

        End Select
    End Sub

#Region "Events raised by HudControls"

    ''' <summary>
    ''' On a purchase file, Tax Proration is enabled only while the Page1 tab is shown and disabled
    ''' on every other tab.
    ''' </summary>
    Private Sub CtrlPurchase__OnTabChange(ByVal TabName As String)
        If Not informationMenu_ Is Nothing Then
            ' The tab name travels in the message's Tag.
            Dim caseManagerPlugin As Plugin = Registrar.Instance.GetPlugin("ElbeZa.HUD.Application")
            Dim mParam As New ElbeZa.Item("TabChanged", "TabChanged")
            mParam.Tag = TabName
            caseManagerPlugin.SendMessage("TabChanged", mParam)

            If TabName = Constants.HudTabs.Page1.ToString Then
                informationMenu_.EnableMenuItem("Tax Proration")
            Else
                informationMenu_.DisableMenuItem("Tax Proration")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refinance files never offer Tax Proration, so it is disabled on every tab change.
    ''' </summary>
    Private Sub CtrlRefinance__OnTabChange(ByVal TabName As String)
        If Not informationMenu_ Is Nothing Then
            informationMenu_.DisableMenuItem("Tax Proration")
            Dim caseManagerPlugin As Plugin = Registrar.Instance.GetPlugin("ElbeZa.HUD.Application")
            Dim mParam As New ElbeZa.Item("TabChanged", "TabChanged")
            mParam.Tag = TabName
            caseManagerPlugin.SendMessage("TabChanged", mParam)
        End If
    End Sub

#End Region

#Region "Information Menu Events"

    ''' <summary>
    ''' Menu keys map to tabs by control type; for example, mnuPage2 opens Page2 on a purchase
    ''' control but Page3 on a refinance control.
    ''' </summary>
    Private Sub informationMenu__OnMenuItemClicked(ByVal Sender As Object, ByVal Key As String)
        If informationMenu_ Is Nothing Then Return
        Select Case Key
            Case "Tax Proration"
                ' Unlike the other keys, this call has no local exception handling.
                ctrl_.ShowTaxPro()

            Case "mnuLedger"
                Try
                    ctrl_.MoveToTab(Constants.HudTabs.Page4)
                Catch exc As Exception
                    MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            ' Page5 is opened only for a purchase control; on a refinance control nothing happens.
            Case "mnu1099S", "mnuPage5"
                Try
                    If TypeOf ctrl_ Is HUD1 Then
                        ctrl_.MoveToTab(Constants.HudTabs.Page5)
                    End If
                Catch exc As Exception
                    MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            Case "mnuPage1"
                Try
                    ctrl_.MoveToTab(Constants.HudTabs.Page1)
                Catch exc As Exception
                    MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            Case "mnuPage2"
                Try
                    If TypeOf ctrl_ Is HUD1 Then
                        ctrl_.MoveToTab(Constants.HudTabs.Page2)
                    ElseIf TypeOf ctrl_ Is HUD1A Then
                        ctrl_.MoveToTab(Constants.HudTabs.Page3)
                    End If
                Catch exc As Exception
                    MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            ' Both keys map to Page3 on a purchase control and to Page4 on a refinance control.
            Case "mnuHPage3", "mnuRPage3"
                Try
                    If TypeOf ctrl_ Is HUD1 Then
                        ctrl_.MoveToTab(Constants.HudTabs.Page3)
                    ElseIf TypeOf ctrl_ Is HUD1A Then
                        ctrl_.MoveToTab(Constants.HudTabs.Page4)
                    End If
                Catch exc As Exception
                    MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            ' Page4 is opened directly only for a purchase control; on a refinance control this
            ' key does nothing.
            Case "mnuPage4"
                Try
                    If TypeOf ctrl_ Is HUD1 Then
                        ctrl_.MoveToTab(Constants.HudTabs.Page4)
                    End If
                Catch exc As Exception
                    MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK)
                End Try

        End Select
    End Sub

#End Region

End Class
