' Builds an InsuranceCoverage control inside the tabInsCoverage_ tab during construction and
' passes ICISControl refresh requests on to it.
Imports ElbeZa.CIS.BusinessFacade.DataObjects
Imports ElbeZa.DataTypes

Namespace Controls
Public Class InsuranceCertificate
    Implements ICISControl

#Region " Private Members "

    Private WithEvents InsCoverage_ As InsuranceCoverage

#End Region

#Region " Constructors "

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        LoadAllControls()

    End Sub

#End Region

#Region " Methods "

    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        ' This relies on LoadAllControls having already set InsCoverage_, which the constructor
        ' does.
        Me.InsCoverage_.RefreshControl()
    End Sub

    Private Sub LoadAllControls()
        Me.InsCoverage_ = New InsuranceCoverage
        ' With Fill docking, the coverage control resizes with the whole tab page.
        Me.InsCoverage_.Dock = DockStyle.Fill
        Me.tabInsCoverage_.Controls.Add(Me.InsCoverage_)
    End Sub

#End Region

End Class
End Namespace
