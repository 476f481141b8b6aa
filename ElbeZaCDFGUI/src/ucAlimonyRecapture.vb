' Binds a panel of numeric editors to the alimony recapture object held by the current case, which
' comes through the data provider plugin. Loading, the Calc button and RefreshControl all go
' through MapScreenControls, which re-reads the case manager's object, binds the seven input
' editors and then calls MapResultControls for the six output editors. When that object raises
' OnCalculateResult, only the output editors are rebound.
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CDF.BO
Imports ElbeZa.Plugin

Public Class ucAlimonyRecapture
    Implements ICDFControl

    Dim moDataProvider_ As ElbeZa.CDF.Data.IDataProvider
    Private CaseManager_ As CaseManager

    ''' <summary>
    ''' Declared WithEvents so that assigning a new object here also moves the OnCalculateResult
    ''' handler to it.
    ''' </summary>
    Private WithEvents AlimonyRecaptureBO_ As AlimonyRecapture

    Private Sub ucAlimonyRecapture_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If (moDataProvider_ Is Nothing) Then
            ' The plugin is looked up by name only when no provider was set earlier, so an
            ' existing provider is kept.
            moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider")
        End If
        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()
        ' The case manager and its object are read again on every call, so each rebind uses
        ' whatever object the case manager holds at that moment.
        CaseManager_ = moDataProvider_.CaseManager()

        AlimonyRecaptureBO_ = CaseManager_.AlimonyRecaptureBO

        ' Clearing comes first because adding a second binding to the same property of a control
        ' throws, and this method runs many times. OnPropertyChanged writes each edit into the
        ' object as the value changes rather than on validation.
        Me.uceyr1PropPaymentAmt.DataBindings.Clear()
        Me.uceyr1PropPaymentAmt.DataBindings.Add("Value", AlimonyRecaptureBO_, "Y1ProposedPaymentAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.uceyr2PropPaymentAmt.DataBindings.Clear()
        Me.uceyr2PropPaymentAmt.DataBindings.Add("Value", AlimonyRecaptureBO_, "Y2ProposedPaymentAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.uceyr3PropPaymentAmt.DataBindings.Clear()
        Me.uceyr3PropPaymentAmt.DataBindings.Add("Value", AlimonyRecaptureBO_, "Y3ProposedPaymentAmount", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.ucePayorFedMTR.DataBindings.Clear()
        Me.ucePayorFedMTR.DataBindings.Add("Value", AlimonyRecaptureBO_, "PayorMarginalFedTaxRate", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.ucePayorStateMTR.DataBindings.Clear()
        Me.ucePayorStateMTR.DataBindings.Add("Value", AlimonyRecaptureBO_, "PayorMarginalStateTaxRate", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.uceReceiverFedMTR.DataBindings.Clear()
        Me.uceReceiverFedMTR.DataBindings.Add("Value", AlimonyRecaptureBO_, "ReceiverMarginalFedTaxRate", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.uceReceiverStateMTR.DataBindings.Clear()
        Me.uceReceiverStateMTR.DataBindings.Add("Value", AlimonyRecaptureBO_, "ReceiverMarginalStateTaxRate", False, DataSourceUpdateMode.OnPropertyChanged)

        MapResultControls()

    End Sub

    ''' <summary>
    ''' Split out so the calculation event can refresh just the outputs without touching the input
    ''' bindings.
    ''' </summary>
    Private Sub MapResultControls()
        Me.txtAliRecapApply.DataBindings.Clear()
        Me.txtAliRecapApply.DataBindings.Add("Value", AlimonyRecaptureBO_, "AlimonyRecaptureApplicable", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.uceYr2RecapAmt.DataBindings.Clear()
        Me.uceYr2RecapAmt.DataBindings.Add("Value", AlimonyRecaptureBO_, "Y2RecaptureAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.uceYr3RecapAmt.DataBindings.Clear()
        Me.uceYr3RecapAmt.DataBindings.Add("Value", AlimonyRecaptureBO_, "Y3RecaptureAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.uceTotalRecapAmt.DataBindings.Clear()
        Me.uceTotalRecapAmt.DataBindings.Add("Value", AlimonyRecaptureBO_, "TotalRecaptureAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.uceEstTaxPmtByPayor.DataBindings.Clear()
        Me.uceEstTaxPmtByPayor.DataBindings.Add("Value", AlimonyRecaptureBO_, "EstimatedTaxPaymentByPayor", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.uceEstTaxPmtByReceiver.DataBindings.Clear()
        Me.uceEstTaxPmtByReceiver.DataBindings.Add("Value", AlimonyRecaptureBO_, "EstimatedTaxPaymentByReceiver", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        Try
            ' After the object's call, everything is rebound so the editors show the object's
            ' current values; any exception is shown to the user rather than raised further.
            AlimonyRecaptureBO_.GetMarginalFedStateTaxRate()
            MapScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub uceControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
      uceyr1PropPaymentAmt.GotFocus, uceyr2PropPaymentAmt.GotFocus, uceyr3PropPaymentAmt.GotFocus, ucePayorFedMTR.GotFocus, ucePayorStateMTR.GotFocus, _
      uceReceiverFedMTR.GotFocus, uceReceiverStateMTR.GotFocus

        Try
            ' The call is late-bound on an Object, so it is resolved at run time, and if it fails
            ' the exception is swallowed and focus proceeds without selecting.
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

   ''' <summary>
   ''' Lets the host force all bindings to be rebuilt from the case manager's current object.
   ''' </summary>
   Public Sub RefreshControl() Implements ICDFControl.RefreshControl
       MapScreenControls()
   End Sub

    Private Sub AlimonyRecaptureBO_OnCalculateResult() Handles AlimonyRecaptureBO_.OnCalculateResult
        MapResultControls()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        Try
            ' Any failure in opening help is reported in a message box instead of being raised
            ' further.
            ElbeZa.Utility.OnHelp("102")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
