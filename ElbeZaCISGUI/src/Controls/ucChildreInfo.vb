' Shows the children information for a case: a notes text box bound to the case's general info,
' plus one children control for each party. RefreshControl looks up the data provider once, then
' rebinds the notes and rebuilds both party controls before refreshing them, so the refresh calls
' always run on the newly created instances.
Option Strict On
Option Explicit On

Imports ElbeZa.Plugin
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.GUI.Common


Namespace Controls
Public Class ucChildreInfo
    Implements ICISControl

#Region " Data Members "

    Private WithEvents ThisPartyCtrl_ As ucChildren
    Private WithEvents OtherPartyCtrl_ As ucChildren

    Private moDataProvider_ As IDataProvider

    Private CaseManager_ As CaseManager

#End Region

    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        ' The provider plugin is fetched on the first refresh and then reused.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
        End If

        MapScreenControls()
        ThisPartyCtrl_.RefreshControl()
        OtherPartyCtrl_.RefreshControl()
    End Sub

    Private Sub MapScreenControls()
        ' The case manager is read again on every refresh so the binding follows the current case.
        CaseManager_ = moDataProvider_.CaseManager()

        With Me.txtChildrenNotes
            ' Clearing first matters because adding a second binding for "Text" would throw.
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.GeneralInfoBO, "ChildrenInfoNotes")
        End With

        InitThisPartyChildrenControl()
        InitOtherPartyChildrenControl()

    End Sub

    Private Sub InitThisPartyChildrenControl()
        ' An existing instance is removed from the panel and disposed before its replacement is
        ' added.
        If pnThisChildrenInfo.Controls.Contains(ThisPartyCtrl_) Then
            pnThisChildrenInfo.Controls.Remove(ThisPartyCtrl_)
            ThisPartyCtrl_.Dispose()
        End If

        ThisPartyCtrl_ = New ucChildren(ChildParty.ThisParty)
        pnThisChildrenInfo.Controls.Add(ThisPartyCtrl_)

        With ThisPartyCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitOtherPartyChildrenControl()
        ' Same replacement steps as for this party, using the other panel and party.
        If pnlOtherChildrenInfo.Controls.Contains(OtherPartyCtrl_) Then
            pnlOtherChildrenInfo.Controls.Remove(OtherPartyCtrl_)
            OtherPartyCtrl_.Dispose()
        End If

        OtherPartyCtrl_ = New ucChildren(ChildParty.OtherParty)
        pnlOtherChildrenInfo.Controls.Add(OtherPartyCtrl_)

        With OtherPartyCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With
    End Sub


End Class
End Namespace
