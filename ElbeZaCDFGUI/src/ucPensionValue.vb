' Binds a pension-valuation screen to the PensionValue business object that the case manager
' currently holds, which is reached through the data provider plugin. Load looks up the provider
' once and fills three lookup combos. It then runs MapScreenControls, which fetches the object
' again, rebinds every input, and calls MapResultControls and MapPensionerInfo. RefreshControl and
' the calculate buttons rerun this mapping, so the controls follow whichever object the case
' manager returns at that moment. Events raised by the object rebind the result and pensioner
' fields after a calculation.
Imports ElbeZa.Registrar
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.GUI.Forms
Imports ElbeZa.Plugin

Public Class ucPensionValue
    Implements ICDFControl


#Region " Windows Code "
    ''' <summary>
    ''' Set only in Load, and MapScreenControls uses it without checking, so Load must run before
    ''' RefreshControl or a calculation.
    ''' </summary>
    Dim moDataProvider_ As IDataProvider
    Dim CaseManager_ As BO.CaseManager
    ''' <summary>
    ''' Declared WithEvents, so each assignment in MapScreenControls moves the OnCalculateResult
    ''' handlers below onto the newly fetched object.
    ''' </summary>
    Private WithEvents PensionValueBO_ As CDF.BO.PensionValue

    ''' <summary>
    ''' Lets the host force a full rebind, for example after the case manager has switched to a
    ''' different case.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        MapScreenControls()

    End Sub
#End Region

#Region " Metods "
    Private mbLoaded As Boolean = False

    Private Sub ucPensionValue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The guard stops the combos from being refilled on later loads. The lists must already be
        ' in place so that the SelectedValue bindings made next can match values.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")
            PayerTypeCombo()
            LifeExpectancyTableCombo()
            PensionerGenderCombo()
        End If

        MapScreenControls()
        mbLoaded = True
    End Sub

    Private Sub MapScreenControls()
        ' The case manager and its PensionValueBO are fetched again on every call, rather than
        ' cached, so a rebind always targets the current object.
        CaseManager_ = moDataProvider_.CaseManager()


        PensionValueBO_ = CaseManager_.PensionValueBO

        'payment info

        Me.cboPenEstFor.DataBindings.Clear()
        ' Clear must come before Add, because WinForms throws if a second binding is added for the
        ' same control property. With OnPropertyChanged, each edit is written to the object at
        ' once instead of on validation.
        Me.cboPenEstFor.DataBindings.Add("SelectedValue", PensionValueBO_, "PensionEstFor", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.dtEqtDisCutOff.DataBindings.Clear()
        Me.dtEqtDisCutOff.DataBindings.Add("Value", PensionValueBO_, "EqtDisCutOffDt", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.dtValuation.DataBindings.Clear()
        Me.dtValuation.DataBindings.Add("Value", PensionValueBO_, "ValuationDt", False, DataSourceUpdateMode.OnPropertyChanged)

        'employeement info

        Me.dtPlanEntry.DataBindings.Clear()
        Me.dtPlanEntry.DataBindings.Add("Value", PensionValueBO_, "PlanEntryDt", False, DataSourceUpdateMode.OnPropertyChanged)


        Me.uceRetirAge.DataBindings.Clear()
        Me.uceRetirAge.DataBindings.Add("Value", PensionValueBO_, "RetirementAge", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.uceMonPenAmt.DataBindings.Clear()
        Me.uceMonPenAmt.DataBindings.Add("Value", PensionValueBO_, "MonthlyPensionAmt", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.uceCostOfLivingAdjust.DataBindings.Clear()
        Me.uceCostOfLivingAdjust.DataBindings.Add("Value", PensionValueBO_, "CostOfLivingAdj", False, DataSourceUpdateMode.OnPropertyChanged)


        ''assumption info

        Me.ucePreRPTIRA.DataBindings.Clear()
        Me.ucePreRPTIRA.DataBindings.Add("Value", PensionValueBO_, "PreRetireInterestRateAssumption", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.ucePostRPTIRA.DataBindings.Clear()
        Me.ucePostRPTIRA.DataBindings.Add("Value", PensionValueBO_, "PostRetireInterestRateAssumption", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.cboTables.DataBindings.Clear()
        Me.cboTables.DataBindings.Add("SelectedValue", PensionValueBO_, "ExpectancyTable", False, DataSourceUpdateMode.OnPropertyChanged)


        Me.uceConvertFactor.DataBindings.Clear()
        Me.uceConvertFactor.DataBindings.Add("Value", PensionValueBO_, "ConvertureFactor", False, DataSourceUpdateMode.OnPropertyChanged)


        'result info

        MapResultControls()
        ' Pensioner fields are bound last. They are also rebound on their own whenever the object
        ' raises OnCalculateResult.
        MapPensionerInfo()

    End Sub

    ''' <summary>
    ''' Shared by the full mapping and the OnCalculateResult handler, so that calculated results can
    ''' be rebound without touching the input bindings.
    ''' </summary>
    Private Sub MapResultControls()
        Me.uceLifeExpectancy.DataBindings.Clear()
        Me.uceLifeExpectancy.DataBindings.Add("Value", PensionValueBO_, "LifeExcpectancyPensionStart", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.ucePenValueOnRetDate.DataBindings.Clear()
        Me.ucePenValueOnRetDate.DataBindings.Add("Value", PensionValueBO_, "PensionValueAtDtOfRetire", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.uceTotalPenValue.DataBindings.Clear()
        Me.uceTotalPenValue.DataBindings.Add("Value", PensionValueBO_, "TotalPensionValueAtValDate", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.uceMaritalPensionValue.DataBindings.Clear()
        Me.uceMaritalPensionValue.DataBindings.Add("Value", PensionValueBO_, "MaritalPortion", False, DataSourceUpdateMode.OnPropertyChanged)


    End Sub

    Private Sub MapPensionerInfo()
        Me.txtPensionerName.DataBindings.Clear()
        Me.txtPensionerName.DataBindings.Add("Text", PensionValueBO_, "PensionerName", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.cboPensionerGender.DataBindings.Clear()
        Me.cboPensionerGender.DataBindings.Add("SelectedValue", PensionValueBO_, "PensionerGender", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.txtPensionerDOB.DataBindings.Clear()
        Me.txtPensionerDOB.DataBindings.Add("Text", PensionValueBO_, "PensionerDOB", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.txtPensionerDOM.DataBindings.Clear()
        Me.txtPensionerDOM.DataBindings.Add("Text", PensionValueBO_, "PensionerDOM", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub PayerTypeCombo()
        ' The ValueMember column is what SelectedValue carries. For example, choosing a row writes
        ' its PPID value into PensionEstFor.
        cboPenEstFor.DataSource = moDataProvider_.GetPartyTypeList
        cboPenEstFor.DisplayMember = "Description"
        cboPenEstFor.ValueMember = "PPID"
    End Sub

    Private Sub PensionerGenderCombo()
        Me.cboPensionerGender.DataSource = moDataProvider_.GetGender
        Me.cboPensionerGender.DisplayMember = "Description"
        Me.cboPensionerGender.ValueMember = "GEN"

    End Sub

    Private Sub LifeExpectancyTableCombo()
        Me.cboTables.DataSource = moDataProvider_.GetLifeExpectancyTable
        Me.cboTables.DisplayMember = "Description"
        Me.cboTables.ValueMember = "LET"

    End Sub

    Private Sub ubtnFinal_Calulation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The full remap after CalculatePV picks up every property the calculation may have
            ' changed, not only the result fields.
            PensionValueBO_.CalculatePV()
            MapScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Selects existing text when a numeric or date editor gains focus. The sender is typed as
    ''' Object, so SelectAll is called late-bound, and any exception it raises is ignored.
    ''' </summary>
    Private Sub uceControl_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uceRetirAge.GotFocus, _
        uceConvertFactor.GotFocus, uceCostOfLivingAdjust.GotFocus, uceMonPenAmt.GotFocus, ucePostRPTIRA.GotFocus, ucePreRPTIRA.GotFocus, _
        dtPlanEntry.GotFocus, dtEqtDisCutOff.GotFocus, dtValuation.GotFocus
        Try
            sender.SelectAll()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the object reports a calculation result.
    ''' </summary>
    Private Sub PensionValueBO__OnCalculateResult() Handles PensionValueBO_.OnCalculateResult
        MapResultControls()
    End Sub

    ''' <summary>
    ''' Also subscribed to OnCalculateResult, so one result event rebinds both the result fields and
    ''' the pensioner fields.
    ''' </summary>
    Private Sub PensionValueBO__OnPensionerValueChange() Handles PensionValueBO_.OnCalculateResult
        MapPensionerInfo()
    End Sub

    Private Sub ubtnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnCalc.Click
        Try

            ' Only the conversion factor is computed here. The full remap then shows the new
            ' ConvertureFactor together with any values that depend on it.
            PensionValueBO_.CalcConvertureFactor()
            MapScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnAuditTrail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            ' Opens help by the topic identifier passed to the utility. Any failure is reported in
            ' a message box rather than propagated.
            ElbeZa.Utility.OnHelp("103")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking this label shows the object's audit trail text in a modal dialog. The dialog is
    ''' disposed once ShowDialog returns, because a form shown modally is not disposed when it
    ''' closes.
    ''' </summary>
    Private Sub lblPVEstFor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPVEstFor.Click
        Try
            Dim psData As String
            psData = Me.PensionValueBO_.GetAuditTrailData()
            Dim frmDisplayText As New GUI.Forms.frmTextDisplay("Audit Trail", psData)
            frmDisplayText.ShowDialog()
            frmDisplayText.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
End Class
