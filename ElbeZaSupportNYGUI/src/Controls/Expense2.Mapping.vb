' Binds an expense screen's controls to an expense business object taken from a data provider
' plugin. Setting IsControlActive to True runs RefreshControl, which rebuilds the embedded
' other-expense control, binds every control, then sets images. Each bind pass fetches the case
' manager and expense object again, so the screen reflects whatever the provider holds at that
' moment. The new other-expense control is built with the CaseManager_ value held before
' MapScreenControls reassigns it.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.Registrar
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.GUI.Controls.Controls
Namespace Controls
  Partial Public Class Expense2
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Private WithEvents uneOther_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneFin_TotalExpenses As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents OtherExpCtrl_ As ucOtherExp
#End Region

#Region " Constructor "
    ''' <summary>
    ''' Sets the backing field rather than the property, so constructing the control never starts a
    ''' refresh.
    ''' </summary>
    Public Sub New()

      ' This call is required by the Windows Form Designer.
      Me.IsControlActive_ = False
      Me.InitializeComponent()

      'Grab the instance of the data provider
      If moDataProvider_ Is Nothing Then
        ' Looked up by plugin name only when no provider is held yet; DirectCast throws if the
        ' plugin is not an IDataProvider.
        moDataProvider_ = DirectCast(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), ElbeZa.SupportNY.Data.IDataProvider)
      End If
    End Sub
#End Region

#Region " Control Events "
    ''' <summary>
    ''' Order matters: the other-expense control must exist before MapScreenControls calls its
    ''' RefreshControl.
    ''' </summary>
    Public Sub RefreshControl()
      InitOtherExpControl()
      MapScreenControls()
      SetImages()
    End Sub

    Private Sub InitOtherExpControl()
      ' Removes and disposes the previous instance so repeated refreshes do not stack controls in
      ' the panel or keep old ones alive.
      If pnlOtherExp.Controls.Contains(OtherExpCtrl_) Then
        pnlOtherExp.Controls.Remove(OtherExpCtrl_)
        OtherExpCtrl_.Dispose()
      End If
      ' Takes CaseManager_ as it stands now, which MapScreenControls replaces only afterwards.
      OtherExpCtrl_ = New ucOtherExp(CaseManager_)
      pnlOtherExp.Controls.Add(OtherExpCtrl_)
      With OtherExpCtrl_
        .Dock = DockStyle.Fill
        .BringToFront()
      End With
    End Sub

#End Region

#Region " Data Mapping "
    ''' <summary>
    ''' Setting True refreshes every time, even when already active; setting False only clears the
    ''' flag.
    ''' </summary>
    Public Property IsControlActive() As Boolean
      Get
        Return IsControlActive_
      End Get
      Set(ByVal Value As Boolean)
        Me.IsControlActive_ = Value
        If Me.IsControlActive_ = True Then
          RefreshControl()
        End If
      End Set
    End Property
    ''' <summary>
    ''' Reads the case manager and its expense object anew, so bindings follow the current case
    ''' rather than one cached earlier.
    ''' </summary>
    Private Sub MapScreenControls()
      CaseManager_ = moDataProvider_.CaseManager()
      ExpenseBO_ = CaseManager_.FinancesExpense()

      ' Runs after the other-expense control has been recreated, so it refreshes the new instance.
      OtherExpCtrl_.RefreshControl()

      MapExpenseCtrls()

      With txtNotes
        ' Clearing first is needed because WinForms throws when a second binding targets the same
        ' property.
        .DataBindings.Clear()
        .DataBindings.Add("Text", ExpenseBO_, "Exp2Notes", False)
      End With

      With uneFin_TotalExpenses
        .DataBindings.Clear()
        ' Uses the default overload, so formatting is off and the source updates on validation.
        .DataBindings.Add("Text", ExpenseBO_, "TotalExpensesAmt")
      End With
    End Sub
    Private Sub MapExpenseCtrls()
      ' *********************************************************************
      ' Map AutoExpense BO to controls
      ' *********************************************************************
      'Vehicle 1 & 2
      MapVehicle1Ctrls()
      ' Vehicle 2 lines are bound after vehicle 1, and both come before the auto total.
      MapVehicle2Ctrls()

      ' *********************************************************************
      ' Map EducationExpense BO to controls
      ' *********************************************************************
      MapEduCtrls()

      ' *********************************************************************
      ' Map RecExpense BO to controls
      ' *********************************************************************
      MapRecCtrls()

      ' *********************************************************************
      ' Map TaxExpense BO to controls
      ' *********************************************************************
      MapIncomeTaxCtrls()

      ' *********************************************************************
      ' Map MiscExpense BO to controls
      ' *********************************************************************
      MapMiscExpCtrls()

      ' *********************************************************************
      ' Map OtherExpense BO to controls
      ' *********************************************************************
      MapOtherExpCtrls()

      'Mapping Veh. 1 and Veh. 2 totals would trigger the recalculation of the total auto control
      With uneAuto_Total
        .DataBindings.Clear()
        ' OnPropertyChanged pushes each edit to the object at once instead of waiting for
        ' validation.
        .DataBindings.Add("Text", ExpenseBO_.AutoExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
      End With
    End Sub
    ''' <summary>
    ''' Binds the nine vehicle 1 lines; each call pairs a notes text box and an amount control with
    ''' one line of the VehicleExpense object.
    ''' </summary>
    Private Sub MapVehicle1Ctrls()
      Dim oVehicle1ExpenseBO As VehicleExpense
      'Get a reference to the Vehicle1 BO
      oVehicle1ExpenseBO = ExpenseBO_.AutoExp.Vehicle1Expense()

      'Map the Vehicle1 BO to the Vehicle1 controls
      MapLineCtrls(txtVeh1_Payments_Notes, uccVeh1_Payments_Amt, oVehicle1ExpenseBO.Payments)
      MapLineCtrls(txtVeh1_Gas_Notes, uccVeh1_Gas_Amt, oVehicle1ExpenseBO.GasAndOil)
      MapLineCtrls(txtVeh1_Repairs_Notes, uccVeh1_Repairs_Amt, oVehicle1ExpenseBO.Repairs)
      MapLineCtrls(txtVeh1_CarWash_Notes, uccVeh1_CarWash_Amt, oVehicle1ExpenseBO.CarWash)
      MapLineCtrls(txtVeh1_Registration_Notes, uccVeh1_Registration_Amt, oVehicle1ExpenseBO.Registration)
      MapLineCtrls(txtVeh1_Parking_Notes, uccVeh1_Parking_Amt, oVehicle1ExpenseBO.Parking)
      MapLineCtrls(txtVeh1_Insurance_Notes, uccVeh1_Insurance_Amt, oVehicle1ExpenseBO.Insurance)
      MapLineCtrls(txtVeh1_Other1_Notes, uccVeh1_Other1_Amt, oVehicle1ExpenseBO.Other1)
      MapLineCtrls(txtVeh1_Other2_Notes, uccVeh1_Other2_Amt, oVehicle1ExpenseBO.Other2)
    End Sub
    ''' <summary>
    ''' Same nine line pairings as vehicle 1, bound to the vehicle 2 object.
    ''' </summary>
    Private Sub MapVehicle2Ctrls()
      Dim oVehicle2ExpenseBO As VehicleExpense
      'Get a reference to the Vehicle2 BO
      oVehicle2ExpenseBO = ExpenseBO_.AutoExp.Vehicle2Expense()

      'Map the Vehicle2 BO to the Vehicle2 controls
      MapLineCtrls(txtVeh2_Payments_Notes, uccVeh2_Payments_Amt, oVehicle2ExpenseBO.Payments)
      MapLineCtrls(txtVeh2_Gas_Notes, uccVeh2_Gas_Amt, oVehicle2ExpenseBO.GasAndOil)
      MapLineCtrls(txtVeh2_Repairs_Notes, uccVeh2_Repairs_Amt, oVehicle2ExpenseBO.Repairs)
      MapLineCtrls(txtVeh2_CarWash_Notes, uccVeh2_CarWash_Amt, oVehicle2ExpenseBO.CarWash)
      MapLineCtrls(txtVeh2_Registration_Notes, uccVeh2_Registration_Amt, oVehicle2ExpenseBO.Registration)
      MapLineCtrls(txtVeh2_Parking_Notes, uccVeh2_Parking_Amt, oVehicle2ExpenseBO.Parking)
      MapLineCtrls(txtVeh2_Insurance_Notes, uccVeh2_Insurance_Amt, oVehicle2ExpenseBO.Insurance)
      MapLineCtrls(txtVeh2_Other1_Notes, uccVeh2_Other1_Amt, oVehicle2ExpenseBO.Other1)
      MapLineCtrls(txtVeh2_Other2_Notes, uccVeh2_Other2_Amt, oVehicle2ExpenseBO.Other2)
    End Sub
#End Region

  End Class
End Namespace
