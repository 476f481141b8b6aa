' Hosts three ucManualGfeTolGrid controls, one each for the zero, ten and no tolerance types, all
' built on the Purchase passed to the constructor. The constructor stores that Purchase and then
' builds each grid into its own panel. RefreshControl passes the refresh on to the three grids.
' Each Init routine detaches any grid already in its panel, then creates a new one and docks it to
' fill.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.BO.grpManualGFE

Public Class ucGFEManual
    Implements IHUDControl

#Region " Class Level Variables "
    Private ParentBO_ As ElbeZa.HUD.BO.Purchase

    Private WithEvents ZeroTolCtrl_ As ucManualGfeTolGrid
    Private WithEvents TenTolCtrl_ As ucManualGfeTolGrid
    Private WithEvents NoTolCtrl_ As ucManualGfeTolGrid

#End Region

#Region " Constructor "

    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
        InitializeComponent()

        ' This must be set before the Init calls, because each grid is built with ParentBO_.
        ParentBO_ = Parent

        InitZeroTolGridControl()
        InitTenTolGridControl()
        InitNoTolGridControl()
    End Sub

#End Region

#Region " IHUDControl Methods "
    Public Sub RefreshControl() Implements IHUDControl.RefreshControl
        ZeroTolCtrl_.RefreshControl()
        TenTolCtrl_.RefreshControl()
        NoTolCtrl_.RefreshControl()
    End Sub
#End Region

#Region " Helper Functions "
    Private Sub InitZeroTolGridControl()
        ' On the first call the field is Nothing, so nothing is removed. On a repeat call the old
        ' grid is detached before it is replaced.
        If pnlZeroTol_.Controls.Contains(ZeroTolCtrl_) Then
            pnlZeroTol_.Controls.Remove(ZeroTolCtrl_)
        End If

        ZeroTolCtrl_ = New ucManualGfeTolGrid(ParentBO_, ManualGfeTolType.ZeroTol)

        pnlZeroTol_.Controls.Add(ZeroTolCtrl_)
        With ZeroTolCtrl_
            ' Filling the panel sizes the grid to it, and BringToFront puts it above the panel's
            ' other children.
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitTenTolGridControl()
        If pnlTenTol_.Controls.Contains(TenTolCtrl_) Then
            pnlTenTol_.Controls.Remove(TenTolCtrl_)
        End If

        TenTolCtrl_ = New ucManualGfeTolGrid(ParentBO_, ManualGfeTolType.TenTol)

        pnlTenTol_.Controls.Add(TenTolCtrl_)
        With TenTolCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitNoTolGridControl()
        If pnlNoTol_.Controls.Contains(NoTolCtrl_) Then
            pnlNoTol_.Controls.Remove(NoTolCtrl_)
        End If

        NoTolCtrl_ = New ucManualGfeTolGrid(ParentBO_, ManualGfeTolType.NoTol)
        pnlNoTol_.Controls.Add(NoTolCtrl_)
        With NoTolCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub
#End Region

End Class
