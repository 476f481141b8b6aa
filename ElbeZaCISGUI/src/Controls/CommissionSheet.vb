Namespace Controls
''' <summary>
''' Hosts a single CommissionSummary on the only tab page. The tab control fills this sheet, and the
''' summary fills the tab page.
''' </summary>
Public Class CommissionSheet
    Implements ICISControl

    ''' =========================================================================================
    ''' <summary>
    ''' Summary of commission information
    ''' </summary>
    ''' =========================================================================================
    Private WithEvents CommissionSummary_ As CommissionSummary


    ''' =========================================================================================
    ''' <summary>
    ''' Main Constructor
    ''' </summary>
    ''' =========================================================================================
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        LoadAllControls()
    End Sub


    ''' ==========================================================================
    ''' <summary>
    '''     This method is just place holder in case the child class
    '''     needs additional code other than the triggering of the UIHandlers
    ''' </summary>
    ''' ==========================================================================
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        ' The child rebinds its text boxes to whichever case is current at the time of this call.
        CommissionSummary_.RefreshControl()
    End Sub

    ''' =========================================================================================
    ''' <summary>
    ''' Instantiate User Controls
    ''' </summary>
    ''' =========================================================================================
    Private Sub LoadAllControls()
        ' The child is created in the constructor, so RefreshControl can call it without checking
        ' for Nothing.
        CommissionSummary_ = New CommissionSummary()
        CommissionSummary_.Dock = DockStyle.Fill
        ' Adding the child to the tab page means it is disposed along with the tab page.
        tabCommissionSummary_.Controls.Add(CommissionSummary_)
    End Sub

End Class
End Namespace
