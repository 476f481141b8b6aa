' Shows four liability grids, one on each tab page, each an ucAssetLiability built for its own
' liability group. The constructor builds all four grids after the designer has created the tab
' pages. RefreshControl passes a refresh to every grid. A cell edit in any grid is relayed as one
' OnLiabilitiesChanged event with no arguments, so listeners learn that something changed but not
' which grid changed.
#Region "Using"

Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CDF.GUI.CustomEventArgs

Imports ElbeZa.CDF.Data.SelectProvider
#End Region

Namespace Controls
Partial Public Class Liabilities
    Inherits System.Windows.Forms.UserControl
    Implements ICDFControl

#Region "Declarations"

    ''' <summary>
    ''' Raised whenever any of the four grids reports AfterCellUpdate.
    ''' </summary>
    Public Event OnLiabilitiesChanged()

    ''' <summary>
    ''' WithEvents lets the Handles clause follow reassignment, so the Init methods' new grids are
    ''' wired to the change handler automatically.
    ''' </summary>
    Private WithEvents MortgageCtrl_ As ucAssetLiability
    Private WithEvents OLTDebtsCtrl_ As ucAssetLiability
    Private WithEvents RevolvingChargeCtrl_ As ucAssetLiability
    Private WithEvents OSTDebtsCtrl_ As ucAssetLiability

#End Region

#Region "Constructors"
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Must follow InitializeComponent because each Init method adds its grid to a
        ' designer-created tab page.
        InitMortgageGridControl()
        InitOLTDebtsGridControl()
        InitRevolvingChargeGridControl()
        InitOSTDebtsGridControl()

    End Sub
#End Region

#Region "Supporting Functions"

#Region "Public"
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        MortgageCtrl_.RefreshControl()
        OLTDebtsCtrl_.RefreshControl()
        RevolvingChargeCtrl_.RefreshControl()
        OSTDebtsCtrl_.RefreshControl()

    End Sub
#End Region


#Region "Private"

    Private Sub InitMortgageGridControl()
        ' Removing any previous grid keeps one grid per tab on repeated calls; on the first call
        ' the field is still Nothing, so nothing is removed.
        If tabMortgage.Controls.Contains(MortgageCtrl_) Then
            tabMortgage.Controls.Remove(MortgageCtrl_)
        End If

        MortgageCtrl_ = New ucAssetLiability(CDFEnum.LibilityGroup.Mortgage)
        tabMortgage.Controls.Add(MortgageCtrl_)
        With MortgageCtrl_
            ' Fill docking with BringToFront makes the grid cover the whole tab and sit above
            ' other controls there.
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitOLTDebtsGridControl()
        If tabOLTDebts.Controls.Contains(OLTDebtsCtrl_) Then
            tabOLTDebts.Controls.Remove(OLTDebtsCtrl_)
        End If

        OLTDebtsCtrl_ = New ucAssetLiability(CDFEnum.LibilityGroup.OLT)
        tabOLTDebts.Controls.Add(OLTDebtsCtrl_)
        With OLTDebtsCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitRevolvingChargeGridControl()
        If tabRevolvingCharge.Controls.Contains(RevolvingChargeCtrl_) Then
            tabRevolvingCharge.Controls.Remove(RevolvingChargeCtrl_)
        End If

        RevolvingChargeCtrl_ = New ucAssetLiability(CDFEnum.LibilityGroup.Revolving)
        tabRevolvingCharge.Controls.Add(RevolvingChargeCtrl_)
        With RevolvingChargeCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitOSTDebtsGridControl()
        If tabOSTDebts.Controls.Contains(OSTDebtsCtrl_) Then
            tabOSTDebts.Controls.Remove(OSTDebtsCtrl_)
        End If

        OSTDebtsCtrl_ = New ucAssetLiability(CDFEnum.LibilityGroup.OST)
        tabOSTDebts.Controls.Add(OSTDebtsCtrl_)
        With OSTDebtsCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

#End Region


#Region "Events"

#Region "Fired Events"
    ''' <summary>
    ''' One handler serves all four grids.
    ''' </summary>
    Private Sub AllCtrl__AfterCellUpdate() Handles OSTDebtsCtrl_.AfterCellUpdate, OLTDebtsCtrl_.AfterCellUpdate, MortgageCtrl_.AfterCellUpdate, RevolvingChargeCtrl_.AfterCellUpdate
        RaiseEvent OnLiabilitiesChanged()

    End Sub
#End Region

#End Region

#End Region

End Class
End Namespace
