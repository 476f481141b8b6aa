' Handles this control's refresh, dirty-state queries, cache saving and first load. On Load, a
' one-time block runs only while moDataProvider_ is Nothing: it gets the data provider plugin,
' removes the HUD3 and HUD4 tab pages, and records two controls' X positions. SetTextExtent and
' MapScreenControls then run on every Load. RefreshControl maps the screen controls again and
' returns the tabs to the first page. The dirty properties and SaveDataToCache pass through to the
' document viewer (DocVwCtrl_) and tasks (TasksCtrl_) child controls.
Imports ElbeZa.HUD.BO

Namespace Controls
Partial Public Class HUD1A
    Inherits System.Windows.Forms.UserControl
    Implements ElbeZa.HUD.GUI.IHudRefControl

    ''' <summary>
    ''' Maps the controls first, then selects tbPage1, then raises OnTabChange with the HUD1 tab
    ''' name.
    ''' </summary>
    Public Sub RefreshControl() Implements IHudRefControl.RefreshControl

        ' Refresh every control in this tab.
        MapScreenControls()

        ' reset the on page tab to the first one
        tabMain_.SelectedTab = tbPage1

        ' Raised last, so handlers run after the first page is already selected.
        RaiseEvent OnTabChange(Constants.RefTabs.HUD1.ToString)

    End Sub


    ''' <summary>
    ''' Property that represents aggregated state of smart document control.
    ''' Checks the local DataChanged flag for each binder in smart document
    ''' control.
    ''' </summary>
    Public ReadOnly Property IsSmartDocumentDirty() As Boolean Implements IHudRefControl.IsSmartDocumentDirty
        Get
            ' A viewer that does not exist yet counts as unchanged, so callers can ask before it
            ' is created.
            If DocVwCtrl_ Is Nothing Then Return False
            Return DocVwCtrl_.DataChanged
        End Get
    End Property

    Public ReadOnly Property IsNotesDirty() As Boolean Implements IHudRefControl.IsNotesDirty
        Get
            ' Same rule as the smart document check: with no tasks control the notes count as
            ' unchanged.
            If TasksCtrl_ Is Nothing Then Return False
            Return TasksCtrl_.DataChanged
        End Get
    End Property

    Public Sub SaveDataToCache(ByVal Ctrl As Constants.PushDataControls) Implements IHudRefControl.SaveDataToCache

        ' Passes the Ctrl value to the tasks control unchanged.
        TasksCtrl_.SaveDataToCache(Ctrl)

    End Sub

    Private Sub HUD1A_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Nothing test makes this block a one-time setup, so a later Load does not remove tabs
        ' again or record the positions again.
        If (moDataProvider_ Is Nothing) Then

            ' CType raises InvalidCastException if the plugin is not an IDataProvider. If
            ' GetPlugin returns Nothing, the field stays Nothing and this block runs again on the
            ' next Load.
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), Data.IDataProvider)

            With tabMain_.TabPages
                .RemoveByKey(Constants.RefTabs.HUD3.ToString)
                .RemoveByKey(Constants.RefTabs.HUD4.ToString)
            End With

            ' Records the X positions set by the designer before later layout code can move these
            ' controls.
            ActualXPos = uce1101Amt_B.Location.X
            IncludeXPos = uce1100OtherCharges.Location.X

        End If

        ' Both calls are outside the one-time block, so they run on every Load.
        SetTextExtent()

        MapScreenControls()

    End Sub

    Private Sub SetUnlimitedCharAllowed()

        ' Reads the flag from PurchaseBO_ once, so every listed name, signature and fee-line
        ' control gets the same setting.
        Dim UnlimtedChar As Boolean = PurchaseBO_.UnlimitedCharAllowed


        ctrBorrowerName1.UnlimitedCharacters = UnlimtedChar
        ctrBorrowerName2.UnlimitedCharacters = UnlimtedChar
        ctrBorrowerSign1.UnlimitedCharacters = UnlimtedChar
        ctrBorrowerSign2.UnlimitedCharacters = UnlimtedChar
        ctrLenderName1.UnlimitedCharacters = UnlimtedChar
        ctrLenderName2.UnlimitedCharacters = UnlimtedChar
        ctrSettleAgentName.UnlimitedCharacters = UnlimtedChar
        ctrSellerAgent.UnlimitedCharacters = UnlimtedChar

        ctr803.UnlimitedCharacters = UnlimtedChar
        ctr804.UnlimitedCharacters = UnlimtedChar
        ctr805.UnlimitedCharacters = UnlimtedChar
        ctr806.UnlimitedCharacters = UnlimtedChar
        ctr807.UnlimitedCharacters = UnlimtedChar
        ctr808.UnlimitedCharacters = UnlimtedChar
        ctr809.UnlimitedCharacters = UnlimtedChar
        ctr810.UnlimitedCharacters = UnlimtedChar
        ctr811.UnlimitedCharacters = UnlimtedChar

        ctr902.UnlimitedCharacters = UnlimtedChar
        ctr903.UnlimitedCharacters = UnlimtedChar
        ctr904.UnlimitedCharacters = UnlimtedChar
        ctr905.UnlimitedCharacters = UnlimtedChar

        ctr1005.UnlimitedCharacters = UnlimtedChar
        ctr1006.UnlimitedCharacters = UnlimtedChar

        ctr1101.UnlimitedCharacters = UnlimtedChar
        ctr1102.UnlimitedCharacters = UnlimtedChar
        ctr1103.UnlimitedCharacters = UnlimtedChar
        ctr1104.UnlimitedCharacters = UnlimtedChar
        ctr1109.UnlimitedCharacters = UnlimtedChar
        ctr1110.UnlimitedCharacters = UnlimtedChar
        ctr1111.UnlimitedCharacters = UnlimtedChar
        ctr1112.UnlimitedCharacters = UnlimtedChar

        ctr1201.UnlimitedCharacters = UnlimtedChar
        ctr1203.UnlimitedCharacters = UnlimtedChar
        ctr1206.UnlimitedCharacters = UnlimtedChar
        ctr1207.UnlimitedCharacters = UnlimtedChar

        ctr1302.UnlimitedCharacters = UnlimtedChar
        ctr1303.UnlimitedCharacters = UnlimtedChar
        ctr1304.UnlimitedCharacters = UnlimtedChar
        ctr1305.UnlimitedCharacters = UnlimtedChar
        ctr1306.UnlimitedCharacters = UnlimtedChar

        ctr1501.UnlimitedCharacters = UnlimtedChar
        ctr1502.UnlimitedCharacters = UnlimtedChar
        ctr1503.UnlimitedCharacters = UnlimtedChar
        ctr1504.UnlimitedCharacters = UnlimtedChar
        ctr1505.UnlimitedCharacters = UnlimtedChar
        ctr1506.UnlimitedCharacters = UnlimtedChar
        ctr1507.UnlimitedCharacters = UnlimtedChar
        ctr1508.UnlimitedCharacters = UnlimtedChar
        ctr1509.UnlimitedCharacters = UnlimtedChar
        ctr1510.UnlimitedCharacters = UnlimtedChar
        ctr1511.UnlimitedCharacters = UnlimtedChar
        ctr1512.UnlimitedCharacters = UnlimtedChar
        ctr1513.UnlimitedCharacters = UnlimtedChar
        ctr1514.UnlimitedCharacters = UnlimtedChar
        ctr1515.UnlimitedCharacters = UnlimtedChar

    End Sub

End Class
End Namespace
