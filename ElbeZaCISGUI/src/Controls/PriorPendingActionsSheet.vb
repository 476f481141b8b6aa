' Builds a user control that places one PriorPendingActionsSummary, docked to fill, inside the
' tabPriorActionsSummary_ tab and passes RefreshControl calls on to it.
Namespace Controls
    Public Class PriorPendingActionsSheet
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl


        Private WithEvents PriorActionsSummary_ As PriorPendingActionsSummary

        Public Sub New()
            InitializeComponent()
            ' Runs after InitializeComponent, which sets up the form's components before the
            ' summary is added to the tab.
            LoadAllControls()
        End Sub

        Public Sub RefreshControl() Implements ICISControl.RefreshControl
            Me.PriorActionsSummary_.RefreshControl()
        End Sub

        Private Sub LoadAllControls()
            PriorActionsSummary_ = New PriorPendingActionsSummary
            PriorActionsSummary_.Dock = DockStyle.Fill

            Me.tabPriorActionsSummary_.Controls.Add(PriorActionsSummary_)
        End Sub
    End Class
End Namespace
