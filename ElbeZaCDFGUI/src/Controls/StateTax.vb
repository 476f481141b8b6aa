' Hosts three grid controls (adjustment/deduction, tax credit and summary) and a notes text box
' for state tax data. The constructor builds each grid and docks it into its group box.
' RefreshControl refreshes the three grids, then binds the notes box to the data provider's case
' manager. The provider is fetched from the registrar on the first refresh and reused after that.
' An edit in the adjustment/deduction grid or the tax credit grid refreshes the other of the two
' and the summary.
Namespace Controls
Public Class StateTax
    Inherits System.Windows.Forms.UserControl
    Implements ICDFControl


#Region "Screen controls manipulation"

    Private WithEvents AdjustmentDeductionGridCtrl_ As ucStateAdjustmentDeductionGrid
    Private WithEvents TaxCreditGridCtrl_ As ucStateTaxCredit
    Private WithEvents SummaryGridCtrl_ As ucStateSummary
    ''' <summary>
    ''' Stays Nothing until the first RefreshControl and is not looked up again after that.
    ''' </summary>
    Private moDataProvider_ As Data.IDataProvider

#End Region

#Region "Screen element Events"

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        InitAdjustmentDeductiondGridControl()
        InitTaxCreditGridControl()
        InitSummaryGridControl()
    End Sub

#End Region

#Region "ICDF Implementation"

    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        AdjustmentDeductionGridCtrl_.RefreshControl()
        TaxCreditGridCtrl_.RefreshControl()
        SummaryGridCtrl_.RefreshControl()

        MapScreenControls()

    End Sub

#End Region

#Region "Screen controls manipulation"

    Private Sub MapScreenControls()

        If (moDataProvider_ Is Nothing) Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")
        End If

        With txtNotes
            ' Clearing first lets RefreshControl run many times, because adding a second binding
            ' to Text would throw.
            .DataBindings.Clear()
            ' OnPropertyChanged writes each keystroke to StateTaxNotes instead of waiting for
            ' validation.
            .DataBindings.Add("Text", moDataProvider_.CaseManager, "StateTaxNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub InitAdjustmentDeductiondGridControl()
        ' Removes any earlier instance so that calling this again replaces the grid rather than
        ' stacking a second one.
        If grpAdjustmentDed.Controls.Contains(AdjustmentDeductionGridCtrl_) Then
            grpAdjustmentDed.Controls.Remove(AdjustmentDeductionGridCtrl_)
        End If

        AdjustmentDeductionGridCtrl_ = New ucStateAdjustmentDeductionGrid
        grpAdjustmentDed.Controls.Add(AdjustmentDeductionGridCtrl_)
        With AdjustmentDeductionGridCtrl_
            .Dock = DockStyle.Fill
            ' Bringing the grid to the front makes the Fill docking take the space left by other
            ' docked children.
            .BringToFront()
        End With

    End Sub

    Private Sub InitTaxCreditGridControl()

        If grpTaxCredit.Controls.Contains(TaxCreditGridCtrl_) Then
            grpTaxCredit.Controls.Remove(TaxCreditGridCtrl_)
        End If

        TaxCreditGridCtrl_ = New ucStateTaxCredit
        grpTaxCredit.Controls.Add(TaxCreditGridCtrl_)

        With TaxCreditGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitSummaryGridControl()

        If grpSummary.Controls.Contains(SummaryGridCtrl_) Then
            grpSummary.Controls.Remove(SummaryGridCtrl_)
        End If

        SummaryGridCtrl_ = New ucStateSummary
        grpSummary.Controls.Add(SummaryGridCtrl_)

        With SummaryGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' The edit may change what the other grids show, so they are reloaded.
    ''' </summary>
    Private Sub AdjustmentDeductionGridCtrl__AfterCellUpdate() Handles AdjustmentDeductionGridCtrl_.AfterCellUpdate
        TaxCreditGridCtrl_.RefreshControl()
        SummaryGridCtrl_.RefreshControl()
    End Sub

    ''' <summary>
    ''' Mirrors the handler above for edits made in the tax credit grid.
    ''' </summary>
    Private Sub TaxCreditGridCtrl__AfterCellUpdate() Handles TaxCreditGridCtrl_.AfterCellUpdate
        AdjustmentDeductionGridCtrl_.RefreshControl()
        SummaryGridCtrl_.RefreshControl()
    End Sub
#End Region

End Class
End Namespace
