#Region " Imports "

Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors

Imports CIS200.Windows

Imports ElbeZa.Registrar
Imports ElbeZa.Plugin.Windows
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.GUI.Forms


Imports CISCalcAmountCtl
Imports CISAmountCtl

Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CIS.Common


#End Region

Namespace Controls
Partial Public Class PartC1ToC4
    Inherits System.Windows.Forms.UserControl


#Region " Variables "

    Implements ICISControl

#Region " System Objects "

#End Region

#Region " Data Objects "


#End Region

#End Region

#Region " ICISControl "
    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        ' Order matters: MapScreenControls calls UnEarnedIncomeCtrl_.RefreshControl, so the new
        ' unearned income control must exist first. On the first refresh the field is still
        ' Nothing before this call.
        InitUnEarnedIncomeControl()
        MapScreenControls()
        SetImages()

    End Sub

#End Region

#Region " Methods "

    Public Sub New()
        ''
        '' This Call is required by the Windows Form Designer.
        ''
        InitializeComponent()

        ''
        '' Add any initialization after the InitializeComponent() call.
        ''
        If moDataProvider_ Is Nothing Then
            ' The provider is fetched only if the field is not already set, and is looked up by
            ' name through the registrar.
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If

    End Sub

    Private Sub InitUnEarnedIncomeControl()
        ' RefreshControl can run many times. Removing the previous instance keeps only one
        ' unearned income control in the panel.
        If pnlUnearnedIncome.Controls.Contains(UnEarnedIncomeCtrl_) Then
            pnlUnearnedIncome.Controls.Remove(UnEarnedIncomeCtrl_)
        End If

        Me.UnEarnedIncomeCtrl_ = New ucUnearnedIncome
        pnlUnearnedIncome.Controls.Add(UnEarnedIncomeCtrl_)
        With UnEarnedIncomeCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub MapScreenControls()
        CaseManager_ = moDataProvider_.CaseManager

        ' With no case loaded, nothing is rebound and the controls keep whatever bindings they had
        ' from the last case.
        If CaseManager_ Is Nothing Then Exit Sub
        PartC_BO_ = CaseManager_.PartC

        With txtNotes
            ' Every refresh clears bindings before adding them. DataBindings.Add throws if the
            ' same control property is already bound.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC_BO_, "Notes")
        End With

        MapPartC1ScreenControls()
        MapPartC2ScreenControls()
        MapPartC3ScreenControls()
        ' Must be assigned before MapTotalControl, which binds the total to this object.
        UnEarnedIncomeBO_ = CaseManager_.PartC.UnEarnedIncome
        UnEarnedIncomeCtrl_.RefreshControl()
        MapTotalControl()
    End Sub

    Private Sub MapTotalControl()

        With uneGrossUnEarnedIncome
            .DataBindings.Clear()
            .DataBindings.Add("Value", UnEarnedIncomeBO_, "TotalCurrentValue")

        End With


    End Sub

#Region " PartC2 Methods "

    Private Sub btnW2Calc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnW2Calc.Click
        ' W-2 Income Tax COntrols Calculations
        Dim IncomeTaxCtrl As New frmIncomeTaxCalc()
        ' Modal. This dialog is opened without any case object.
        With IncomeTaxCtrl
            .ShowDialog()

        End With

    End Sub
    Private Sub btnIncomeCalcYours_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIncomeCalcYours.Click
        ' Pop open the Income calculations form with the coorect values
        Dim IncomeTaxCtrl As New frmIncomeCalculations(PartC2_BO_.YourIncomeCalc)
        With IncomeTaxCtrl
            .ShowDialog()
        End With


    End Sub
    Private Sub btnIncomeCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIncomeCalc.Click
        ' Same as the party's button, but passes the spouse's calculation object.
        Dim IncomeTaxCtrl As New frmIncomeCalculations(PartC2_BO_.SpouseIncomeCalc)
        With IncomeTaxCtrl
            .ShowDialog()
        End With

    End Sub

#End Region

#Region " PartC1 Methods "

    Private Sub LoadYearCombo()
        ' The year list is loaded once and reused on later refreshes. If the provider returns
        ' Nothing, the field stays Nothing, so the load is tried again on the next refresh.
        If YearDT_ Is Nothing Then
            YearDT_ = moDataProvider_.GetCalYearList
            If YearDT_ Is Nothing Then Exit Sub
            With cboC1_CalYear
                .DataSource = YearDT_
                .DisplayMember = "Description"
                .ValueMember = "YearID"
            End With
        End If
    End Sub

    Private Sub LoadNumOfDepCombo()
        ' Same caching as the year list: loaded once, and retried while the provider returns
        ' Nothing.
        If NumOfDepDT_ Is Nothing Then
            NumOfDepDT_ = moDataProvider_.GetNumOfDepList
            If NumOfDepDT_ Is Nothing Then Exit Sub
            With cboC3_NumDep
                .DataSource = NumOfDepDT_
                .DisplayMember = "Description"
                .ValueMember = "NumOfDepID"
            End With
        End If
    End Sub

    Private Sub MapPartC1ScreenControls()
        LoadYearCombo()

        PartC1_BO_ = CaseManager_.PartC.PartC1

        With cboC1_CalYear
            .DataBindings.Clear()
            ' Bound on Text rather than the value member, so Year is matched against the
            ' Description shown, not YearID.
            .DataBindings.Add("Text", PartC1_BO_, "Year")
        End With

        ' Each amount control binds itself to the Yours, Joint or Spouse amount passed in.
        ucaC1_EarnedIncome_Y.MapScreenControls(PartC1_BO_.EarnedIncome.Yours)

        ucaC1_EarnedIncome_J.MapScreenControls(PartC1_BO_.EarnedIncome.Joint)

        ucaC1_EarnedIncome_S.MapScreenControls(PartC1_BO_.EarnedIncome.Spouse)

        ucaC1_UnEarnedIncome_Y.MapScreenControls(PartC1_BO_.UnEarnedIncome.Yours)

        ucaC1_UnEarnedIncome_J.MapScreenControls(PartC1_BO_.UnEarnedIncome.Joint)

        ucaC1_UnEarnedIncome_S.MapScreenControls(PartC1_BO_.UnEarnedIncome.Spouse)

        ucaC1_TotalIncomeTaxes_Y.MapScreenControls(PartC1_BO_.TotalIncome.Yours)

        ucaC1_TotalIncomeTaxes_J.MapScreenControls(PartC1_BO_.TotalIncome.Joint)

        ucaC1_TotalIncomeTaxes_S.MapScreenControls(PartC1_BO_.TotalIncome.Spouse)

        With uneC1_NetIncome_Y
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC1_BO_.NetIncome.Yours, "Amount")
        End With

        With uneC1_NetIncome_J
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC1_BO_.NetIncome.Joint, "Amount")
        End With

        With uneC1_NetIncome_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC1_BO_.NetIncome.Spouse, "Amount")
        End With

        With chkC1_FedTaxReturn
            .DataBindings.Clear()
            ' OnPropertyChanged writes the flag to the object as soon as the box is clicked,
            ' rather than waiting for the control to be validated.
            .DataBindings.Add("Checked", PartC1_BO_, "FedTaxReturnFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC1_OtherTaxReturn
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC1_BO_, "OtherFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC1_StateTaxReturn
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC1_BO_, "StateTaxReturnFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC1_W2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC1_BO_, "W2ReturnFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

#Region " PartC2 Methods "

    Private Sub MapPartC2ScreenControls()

        ' Part C2 has only Yours and Spouse columns. Unlike Part C1, there is no Joint amount.
        PartC2_BO_ = CaseManager_.PartC.PartC2

        ' The bonus options are set here, not data-bound. A BonusType outside these three cases
        ' leaves whichever option was already checked.
        Select Case PartC2_BO_.BonusType
            Case Common.BonusType.Included
                optC2_Included.Checked = True
            Case Common.BonusType.NotIncluded
                optC2_NotIncluded.Checked = True
            Case Common.BonusType.NotPaidToYou
                optC2_NotPaidToYou.Checked = True

        End Select

        ucaC2_Income_Y.MapScreenControls(PartC2_BO_.Income.Yours)

        ucaC2_Income_S.MapScreenControls(PartC2_BO_.Income.Spouse)

        ucaC2_Deductions_Y.MapScreenControls(PartC2_BO_.Deductions.Yours)

        ucaC2_Deductions_S.MapScreenControls(PartC2_BO_.Deductions.Spouse)

        With uneC2_NetIncome_Y
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC2_BO_.NetIncome.Yours, "Amount")
        End With

        With uneC2_NetIncome_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC2_BO_.NetIncome.Spouse, "Amount")
        End With

        With chkC2_Fed_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "FederalFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC2_FICA_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "FicaFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC2_State_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "StateFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC2_SUI_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "SUIFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC2_Other_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "OtherFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtC2_Bonus_Comments
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC2_BO_, "BonusComments")
        End With

        With txtC2_Ded_Comments
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC2_BO_, "DedComments")
        End With

        With txtC2_Net_Comments
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC2_BO_, "NetIncomeComments")
        End With

    End Sub

#End Region


#Region " PartC3 Variables "



#End Region


#End Region

#Region " Events "

#End Region

End Class
End Namespace
