' Loads the current case from a data provider and binds this user control's screen controls to
' that case's business objects. The constructor looks up the provider, and RefreshControl then
' fetches the case manager, points each business-object field at part of it and rebinds the
' controls. RefreshControl must run after construction, and the binding helpers rely on the fields
' that MapScreenControls assigns first.
Imports ElbeZa.CIS.Data

Namespace Controls
Partial Public Class PartDC
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' The plugin lookup runs only while no provider has been assigned yet.
        If moDataProvider_ Is Nothing Then moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider")
    End Sub

    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        MapScreenControls()
        SetImages()
        If PartDBO_.IsHEControlVis Then grpHE3.Visible = True Else grpHE3.Visible = False
    End Sub

    Private WithEvents AttorneyInfoBO_ As ElbeZa.CIS.BO.grpAttorney
    Private WithEvents LiabilitiesBO_ As ElbeZa.CIS.BO.Liability
    Private WithEvents PartDCBO_ As ElbeZa.CIS.BO.PartDC
    Private WithEvents PartDABO_ As ElbeZa.CIS.BO.PartDA
    Private WithEvents PartDBBO_ As ElbeZa.CIS.BO.PartDB
    Private WithEvents PartDBO_ As ElbeZa.CIS.BO.PartD
    Private WithEvents PersonalBO_ As ElbeZa.CIS.BO.Personal
    Private Sub MapScreenControls()

        ' The case manager is fetched again on every refresh, so the fields below follow whichever
        ' case is currently loaded.
        CaseManager_ = moDataProvider_.CaseManager()

        AttorneyInfoBO_ = CaseManager_.GroupAttorney
        PartDABO_ = CaseManager_.PartD.PartDA
        PartDBBO_ = CaseManager_.PartD.PartDB
        PartDCBO_ = CaseManager_.PartD.PartDC
        PartDBO_ = CaseManager_.PartD
        LiabilitiesBO_ = CaseManager_.PartE.Liabilities
        PersonalBO_ = CaseManager_.PartD.PartDC.Personal
        ' These helpers read the business-object fields assigned above, so they must run after
        ' those assignments.
        MapDCControls()
        MapPartDA_SummaryControls()
        MapePartD_SummaryControls()
        MapSummaryControls()
        MapPartDCControls()
        MapNumChildrenControls()
        MapDebtServiceControls()
    End Sub

    Private Sub MapDebtServiceControls()
        ' An amount box is disabled when its matching Calc flag is true. The state is read only at
        ' refresh time.
        uneDC_DebtService_C.Enabled = Not PartDCBO_.Personal.CalcCurrent
        uneDC_DebtService_J.Enabled = Not PartDCBO_.Personal.CalcJoint
        With uneDC_DebtService_J
            ' Bindings are cleared before they are added. WinForms throws if a second binding
            ' targets the same control property, so repeated refreshes would otherwise fail.
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartDCBO_.Personal, "DebtService_J")
        End With
        With uneDC_DebtService_C
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartDCBO_.Personal, "DebtService_C")
        End With
        With uneDC_DebtService_M
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartDCBO_.Personal, "DebtService_M")
        End With
        With uneDC_DebtService_F
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartDCBO_.Personal, "DebtService_F")
        End With
        With uneDC_DebtService_Child
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartDCBO_.Personal, "DebtService_Child")
        End With
        With chkDC_DebtService_Auto_J
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartDCBO_.Personal, "DebtServiceAutoUpdate_J")
        End With
        With chkDC_DebtService_Auto_C
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartDCBO_.Personal, "DebtServiceAutoUpdate_C")
        End With
        With chkCalcJoint
            .DataBindings.Clear()
            ' OnPropertyChanged writes the flag to the business object as soon as the box is
            ' toggled, rather than waiting for validation.
            .DataBindings.Add("Checked", PartDCBO_.Personal, "CalcJoint", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkCalcCurrent
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartDCBO_.Personal, "CalcCurrent", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub
End Class
End Namespace
