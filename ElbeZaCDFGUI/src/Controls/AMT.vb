' Builds a composite control that hosts four child grids, each docked to fill its own
' designer-created panel or group box. The constructor creates each grid once, after the designer
' layout exists. RefreshControl refreshes all four grids. When the item deduction, adjustment or
' self-calculated grid reports a cell update, this control refreshes the other two of those grids
' and re-raises AfterCellUpdate to its own container; the top summary is not refreshed on those
' updates.
Namespace Controls
Partial Public Class AMT
    Implements ICDFControl
    Public Event AfterCellUpdate()
#Region " Properties "
    ''' <summary>
    ''' Declaring these WithEvents means that assigning a new instance in the Init methods also
    ''' moves the Handles bindings below to that instance.
    ''' </summary>
    Private WithEvents TopGridCtrl_ As ucAMTTopSummary
    Private WithEvents ItemDedGridCtrl_ As ucAMTItemDeductionGrid
    Private WithEvents AdjustmentGridCtrl_ As ucAMTAdjustmentGrid
    Private WithEvents SelfCalcGridCtrl_ As ucAMTSelfCalculated
#End Region
#Region " Class Member Declarations "
    Private mbDataChanged As Boolean = False
#End Region
    '-------------------------------------------------------------------------------------
    ' Instance Constructor.
    '-------------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' These calls must run after InitializeComponent, because they add controls to containers
        ' that the designer code creates.
        InitTopSummaryGridControl()
        InitItemDedGridControl()
        InitAdjustmentGridControl()
        InitSelfCalcGridCtrl()
    End Sub
#Region " Interface Implementation "
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        TopGridCtrl_.RefreshControl()
        ItemDedGridCtrl_.RefreshControl()
        AdjustmentGridCtrl_.RefreshControl()
        SelfCalcGridCtrl_.RefreshControl()
    End Sub
#End Region
#Region " Class Implementation "
    Private Sub InitTopSummaryGridControl()
        ' On the first call the field is Nothing, so nothing is removed. On any later call the old
        ' grid is removed first, so grids never pile up in the panel.
        If Me.pnlTopSummary.Controls.Contains(TopGridCtrl_) Then
            Me.pnlTopSummary.Controls.Remove(TopGridCtrl_)
        End If
        TopGridCtrl_ = New ucAMTTopSummary
        Me.pnlTopSummary.Controls.Add(TopGridCtrl_)
        With TopGridCtrl_
            .Dock = DockStyle.Fill
            ' With Dock set to Fill, moving the grid to the front makes it cover the whole panel.
            .BringToFront()
        End With
    End Sub
    Private Sub InitItemDedGridControl()
        If Me.grpItemDed.Controls.Contains(ItemDedGridCtrl_) Then
            Me.grpItemDed.Controls.Remove(ItemDedGridCtrl_)
        End If
        ItemDedGridCtrl_ = New ucAMTItemDeductionGrid
        Me.grpItemDed.Controls.Add(ItemDedGridCtrl_)
        With ItemDedGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub
    Private Sub InitAdjustmentGridControl()
        If Me.grpAdjustment.Controls.Contains(AdjustmentGridCtrl_) Then
            Me.grpAdjustment.Controls.Remove(AdjustmentGridCtrl_)
        End If
        AdjustmentGridCtrl_ = New ucAMTAdjustmentGrid
        Me.grpAdjustment.Controls.Add(AdjustmentGridCtrl_)
        With AdjustmentGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub
    Private Sub InitSelfCalcGridCtrl()
        If Me.pnlSelfCalc.Controls.Contains(SelfCalcGridCtrl_) Then
            Me.pnlSelfCalc.Controls.Remove(SelfCalcGridCtrl_)
        End If
        SelfCalcGridCtrl_ = New ucAMTSelfCalculated
        Me.pnlSelfCalc.Controls.Add(SelfCalcGridCtrl_)
        With SelfCalcGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub
    ''' <summary>
    ''' Refreshes only the sibling grids, then forwards the event so the container can react after
    ''' those siblings are up to date.
    ''' </summary>
    Private Sub AdjustmentGridCtrl__AfterCellUpdate() Handles AdjustmentGridCtrl_.AfterCellUpdate
        ItemDedGridCtrl_.RefreshControl()
        SelfCalcGridCtrl_.RefreshControl()
        RaiseEvent AfterCellUpdate()
    End Sub

    Private Sub ItemDedGridCtrl__AfterCellUpdate() Handles ItemDedGridCtrl_.AfterCellUpdate
        AdjustmentGridCtrl_.RefreshControl()
        SelfCalcGridCtrl_.RefreshControl()
        RaiseEvent AfterCellUpdate()
    End Sub

    Private Sub SelfCalcGridCtrl__AfterCellUpdate() Handles SelfCalcGridCtrl_.AfterCellUpdate
        ItemDedGridCtrl_.RefreshControl()
        AdjustmentGridCtrl_.RefreshControl()
        RaiseEvent AfterCellUpdate()
    End Sub
#End Region

End Class
End Namespace
