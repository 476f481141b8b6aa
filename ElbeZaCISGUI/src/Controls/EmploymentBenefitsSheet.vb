' Hosts one employment benefits summary inside a tab page, creating it once in the constructor and
' passing refresh requests through to it.
Namespace Controls
Public Class EmploymentBenefitsSheet
    Implements ICISControl

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadAllControls()

    End Sub

#End Region

#Region "ICISControl Members"

    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        EmploymentBenefitsSummary_.RefreshControl()

    End Sub

#End Region


#Region "Methods"

    ''' <summary>
    ''' Runs after InitializeComponent because the tab page it adds to is created there, and Fill
    ''' docking makes the summary resize with the tab.
    ''' </summary>
    Private Sub LoadAllControls()
        EmploymentBenefitsSummary_ = New EmploymentBenefitsSummary
        EmploymentBenefitsSummary_.Dock = DockStyle.Fill
        tabEmploymentBenefitsSummary_.Controls.Add(EmploymentBenefitsSummary_)

    End Sub

#End Region

#Region "Properties"

    Private WithEvents EmploymentBenefitsSummary_ As EmploymentBenefitsSummary

#End Region

End Class
End Namespace
