' Shows a case's children information: a notes text box bound to the case's children object, plus
' one children control per party. RefreshControl looks up the data provider on first use, rebinds
' the notes, rebuilds both party controls, and then refreshes them.
#Region " Imports "

Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.Data

#End Region
Namespace Controls

    Public Class ucChildreInfo
        Implements ISupportNYControl

#Region " ISupportNYControl implementation "

        Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl
            ' The provider is fetched from the registrar once and kept for later refreshes.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
            End If

            MapScreenControls()

            ' This must come after MapScreenControls, because that call replaces both fields with
            ' newly created controls.
            ThisPartyCtrl_.RefreshControl()
            OtherPartyCtrl_.RefreshControl()
        End Sub

#End Region

#Region " Member Variables "

        Private moDataProvider_ As IDataProvider
        Private CaseManager_ As CaseManager

        Private WithEvents ThisPartyCtrl_ As ucChildren
        Private WithEvents OtherPartyCtrl_ As ucChildren

#End Region

#Region " Properties "

        Private WithEvents ChildrenInfoBO_ As CaseChildren

#End Region

#Region " Constructors "

        Public Sub New()
            InitializeComponent()
        End Sub

#End Region

#Region " Utils "

        Private Sub MapScreenControls()
            CaseManager_ = moDataProvider_.CaseManager()
            ChildrenInfoBO_ = CaseManager_.ChildrenBO

            With txtChildrenNotes
                ' Clearing first stops each refresh from adding a second Text binding, which
                ' Windows Forms rejects.
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildrenInfoBO_, "Notes")
            End With

            InitThisPartyChildrenControl()
            InitOtherPartyChildrenControl()
        End Sub

        Private Sub InitThisPartyChildrenControl()
            ' Any earlier instance is removed and disposed before it is replaced, so repeated
            ' refreshes do not pile up controls in the panel.
            If pnThisChildrenInfo.Controls.Contains(ThisPartyCtrl_) Then
                pnThisChildrenInfo.Controls.Remove(ThisPartyCtrl_)
                ThisPartyCtrl_.Dispose()
            End If

            ThisPartyCtrl_ = New ucChildren(ChildParty.ThisParty)
            pnThisChildrenInfo.Controls.Add(ThisPartyCtrl_)
            With ThisPartyCtrl_
                ' Fill docking plus BringToFront makes the new control cover the panel above any
                ' other children.
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub

        Private Sub InitOtherPartyChildrenControl()
            ' This follows the same replace pattern, but uses the other-party panel.
            If pnlOtherChildrenInfo.Controls.Contains(OtherPartyCtrl_) Then
                pnlOtherChildrenInfo.Controls.Remove(OtherPartyCtrl_)
                OtherPartyCtrl_.Dispose()
            End If

            OtherPartyCtrl_ = New ucChildren(ChildParty.OtherParty)
            pnlOtherChildrenInfo.Controls.Add(OtherPartyCtrl_)
            With OtherPartyCtrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub

#End Region

    End Class

End Namespace
