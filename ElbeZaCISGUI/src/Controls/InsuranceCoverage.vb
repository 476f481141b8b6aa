' Builds a screen for insurance coverage that hosts five ucInsurance child controls, one each for
' health, life, auto, home and miscellaneous insurance, and binds two text boxes to the current
' case. The constructor gets a data provider from the plugin registrar, docks a fresh child
' control into each insurance panel, and then binds the text boxes. RefreshControl later re-reads
' the case manager, rebinds the text boxes and asks each child control to refresh itself, without
' recreating the children.
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.BO
Imports System.Windows.Forms
Namespace Controls
Public Class InsuranceCoverage
    Implements ICISControl

#Region "Member Variables"
    Private WithEvents HealthInsCtrl_ As ucInsurance
    Private WithEvents HomeInsCtrl_ As ucInsurance
    Private WithEvents LifeInsCtrl_ As ucInsurance
    Private WithEvents AutoInsCtrl_ As ucInsurance
    Private WithEvents MiscInsCtrl_ As ucInsurance
    Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider
    Private CaseManager_ As CaseManager
#End Region

#Region "Private Methods"

#Region "Constructors"
    Public Sub New()
        InitializeComponent()

        If moDataProvider_ Is Nothing Then
            ' The provider is looked up by its plugin name and stored for later calls to
            ' MapScreenControls, which reads the case manager through it.
            moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If

        InitHealthInsControl()
        InitLifeInsControl()
        InitAutoInsControl()
        InitHomeInsControl()
        InitMiscInsControl()
        MapScreenControls()
    End Sub
#End Region

#Region "Initialization"

    Private Sub InitHealthInsControl()
        '    ''''''''''''''''''''''''''''''''''''''
        '    ' Health Insurance
        '    ''''''''''''''''''''''''''''''''''''''

        If pnlHealthInsurance.Controls.Contains(HealthInsCtrl_) Then
            pnlHealthInsurance.Controls.Remove(HealthInsCtrl_)
        End If

        HealthInsCtrl_ = New ucInsurance(InsuranceType.Health)
        pnlHealthInsurance.Controls.Add(HealthInsCtrl_)

        With HealthInsCtrl_
            ' Fill docking sizes the child to the whole panel, and BringToFront places it above
            ' any other controls in that panel.
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitLifeInsControl()
        '    ''''''''''''''''''''''''''''''''''''''''
        '    ' Life insurance
        '    ''''''''''''''''''''''''''''''''''''''''

        If pnlLifeInsurance.Controls.Contains(LifeInsCtrl_) Then
            pnlLifeInsurance.Controls.Remove(LifeInsCtrl_)
        End If

        LifeInsCtrl_ = New ucInsurance(InsuranceType.Life)
        pnlLifeInsurance.Controls.Add(LifeInsCtrl_)

        With LifeInsCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitAutoInsControl()
        '    ''''''''''''''''''''''''''''''''''''''''
        '    ' Auto Insurance
        '    ''''''''''''''''''''''''''''''''''''''''
        If pnlAutoInsurance.Controls.Contains(AutoInsCtrl_) Then
            pnlAutoInsurance.Controls.Remove(AutoInsCtrl_)
        End If

        AutoInsCtrl_ = New ucInsurance(InsuranceType.Auto)
        pnlAutoInsurance.Controls.Add(AutoInsCtrl_)

        With AutoInsCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitHomeInsControl()
        '    ''''''''''''''''''''''''''''''''''''''''
        '    ' Home Insurance
        '    ''''''''''''''''''''''''''''''''''''''''
        If pnlHomeInsurance.Controls.Contains(HomeInsCtrl_) Then
            pnlHomeInsurance.Controls.Remove(HomeInsCtrl_)
        End If

        HomeInsCtrl_ = New ucInsurance(InsuranceType.Home)
        pnlHomeInsurance.Controls.Add(HomeInsCtrl_)

        With HomeInsCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitMiscInsControl()
        '    ''''''''''''''''''''''''''''''''''''''''
        '    ' Miscellaneous Insurance
        '    ''''''''''''''''''''''''''''''''''''''''
        If pnlMisInsurances.Controls.Contains(MiscInsCtrl_) Then
            pnlMisInsurances.Controls.Remove(MiscInsCtrl_)
        End If

        MiscInsCtrl_ = New ucInsurance(InsuranceType.Misc)
        pnlMisInsurances.Controls.Add(MiscInsCtrl_)

        With MiscInsCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub MapScreenControls()
        ' The case manager is fetched again on every call, so a refresh picks up whichever case
        ' the provider currently holds.
        CaseManager_ = moDataProvider_.CaseManager

        ' With no case loaded, the method returns early and leaves any existing text box bindings
        ' in place.
        If CaseManager_ Is Nothing Then Exit Sub


        With txtComments
            ' Windows Forms rejects a second binding to the same Text property, so the old binding
            ' is cleared before each rebind.
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.InsuranceCertification.InsCoverage, "Comments")

        End With

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.InsuranceCertification.InsCoverage, "Notes")
        End With

    End Sub

#End Region
#End Region

#Region "Public Members"
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        ' Only the text box bindings are rebuilt here; the five child controls keep the instances
        ' made in the constructor and refresh their own data.
        MapScreenControls()

        Me.HealthInsCtrl_.RefreshControl()
        Me.LifeInsCtrl_.RefreshControl()
        Me.HomeInsCtrl_.RefreshControl()
        Me.AutoInsCtrl_.RefreshControl()
        Me.MiscInsCtrl_.RefreshControl()
    End Sub
#End Region

#Region " Event Handlers "

    Private Sub grpHealthInsurance_Enter( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs _
            ) Handles grpHealthInsurance.Enter

    End Sub

#End Region

End Class
End Namespace
