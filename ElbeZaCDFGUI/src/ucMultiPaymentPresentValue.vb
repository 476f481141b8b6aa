' A user control that binds input editors and two result displays to the multi-payment present
' value object held by the case manager, which it reaches through a data provider plugin. On first
' Load it resolves the provider and fills the three lookup combos. After that, MapScreenControls
' wires every binding. Bindings are rebuilt on Load, after each button calculation and on
' RefreshControl, each time from the case manager's current object. The object's OnCalculateResult
' event rebinds only the outputs, and exceptions from button actions are shown in an error message
' box.
Imports ElbeZa.CDF.BO
Imports ElbeZa.Registrar
Imports ElbeZa.CDF.Data

Partial Public Class ucMultiPaymentPresentValue
    Implements ICDFControl

    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Declared WithEvents so OnCalculateResult reaches the handler below; assigning a new object
    ''' here moves that subscription to the new instance.
    ''' </summary>
    Private WithEvents MPPVBO_ As MultiPaymentPresentValue

#Region "Form Events"
    Private Sub ucMultiPaymentPresentValue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The provider is fetched and the combos filled only once; later Loads skip straight to
        ' rebinding. The combos are filled before any binding is added, so a bound SelectedValue
        ' can match an item in the list.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
            LoadPaymentFrequencyCombo()
            LoadPaymentDurationCombo()
            LoadTaxTypeCombo()
        End If

        MapScreenControls()

    End Sub

    Private Sub LoadPaymentFrequencyCombo()
        cboPaymentType.DataSource = moDataProvider_.GetPaymentFrequencyList()
        cboPaymentType.DisplayMember = "Description"
        ' ValueMember decides what SelectedValue writes into the bound property, here the PFID of
        ' the chosen row.
        cboPaymentType.ValueMember = "PFID"
    End Sub

    Private Sub LoadPaymentDurationCombo()
        cboPaymentDuration.DataSource = moDataProvider_.GetPaymentDurationList()
        cboPaymentDuration.DisplayMember = "Description"
        cboPaymentDuration.ValueMember = "PFID"
    End Sub

    Private Sub LoadTaxTypeCombo()
        cboPayableType.DataSource = moDataProvider_.GetTaxTypeList()
        cboPayableType.DisplayMember = "Description"
        ' For tax types the key column is ID rather than PFID.
        cboPayableType.ValueMember = "ID"
    End Sub
#End Region

#Region "Screen Functions"
    ''' <summary>
    ''' The object is re-read from the case manager on each call, so the bindings follow whichever
    ''' object the case manager currently holds.
    ''' </summary>
    Private Sub MapScreenControls()
        CaseManager_ = moDataProvider_.CaseManager()
        MPPVBO_ = CaseManager_.MultiPaymentPresentValueBO


        ' Each Clear is required: adding a second binding for the same control property raises an
        ' exception in WinForms.
        ucePayment_Amount.DataBindings.Clear()
        ' OnPropertyChanged pushes each edit into the object as soon as the value changes, not
        ' only when the field is validated.
        ucePayment_Amount.DataBindings.Add("Value", MPPVBO_, "PaymentAmount", False, DataSourceUpdateMode.OnPropertyChanged)


        cboPaymentType.DataBindings.Clear()
        cboPaymentType.DataBindings.Add("SelectedValue", MPPVBO_, "PaymentType", False, DataSourceUpdateMode.OnPropertyChanged)


        mskPayment_Duraction.DataBindings.Clear()
        mskPayment_Duraction.DataBindings.Add("Value", MPPVBO_, "PaymentDuration", False, DataSourceUpdateMode.OnPropertyChanged)


        cboPaymentDuration.DataBindings.Clear()
        cboPaymentDuration.DataBindings.Add("SelectedValue", MPPVBO_, "PaymentDurationType", False, DataSourceUpdateMode.OnPropertyChanged)


        uncProbability_Continuation.DataBindings.Clear()
        uncProbability_Continuation.DataBindings.Add("Value", MPPVBO_, "ProbabilityContinuation", False, DataSourceUpdateMode.OnPropertyChanged)


        cboPayableType.DataBindings.Clear()
        cboPayableType.DataBindings.Add("SelectedValue", MPPVBO_, "PayableType", False, DataSourceUpdateMode.OnPropertyChanged)


        ucePayor_Fed_MTR.DataBindings.Clear()
        ucePayor_Fed_MTR.DataBindings.Add("Value", MPPVBO_, "PayorMarginalFedTaxRate", False, DataSourceUpdateMode.OnPropertyChanged)


        uceReceiver_Fed_MTR.DataBindings.Clear()
        uceReceiver_Fed_MTR.DataBindings.Add("Value", MPPVBO_, "RecieverMarginalFedTaxRate", False, DataSourceUpdateMode.OnPropertyChanged)


        ucePayor_State_MTR.DataBindings.Clear()
        ucePayor_State_MTR.DataBindings.Add("Value", MPPVBO_, "PayorMarginalStateTaxRate", False, DataSourceUpdateMode.OnPropertyChanged)

        uceReceiver_State_MTR.DataBindings.Clear()
        uceReceiver_State_MTR.DataBindings.Add("Value", MPPVBO_, "RecieverMarginalStateTaxRate", False, DataSourceUpdateMode.OnPropertyChanged)

        uce_Payor_Pre_Tax_Assumption.DataBindings.Clear()
        uce_Payor_Pre_Tax_Assumption.DataBindings.Add("Value", MPPVBO_, "PayorPreTaxInterestRateAssumption", False, DataSourceUpdateMode.OnPropertyChanged)

        uce_Receiver_Pre_Tax_Assumption.DataBindings.Clear()
        uce_Receiver_Pre_Tax_Assumption.DataBindings.Add("Value", MPPVBO_, "RecieverPreTaxInterestRateAssumption", False, DataSourceUpdateMode.OnPropertyChanged)

        MapResultControls()

    End Sub

    ''' <summary>
    ''' Kept separate so the result event can refresh the outputs without rebuilding the input
    ''' bindings.
    ''' </summary>
    Private Sub MapResultControls()
        ultPayorResult.DataBindings.Clear()
        ultPayorResult.DataBindings.Add("Value", MPPVBO_, "PayorMultiPayPresentValue", False, DataSourceUpdateMode.OnPropertyChanged)

        ultReceiver_Result.DataBindings.Clear()
        ultReceiver_Result.DataBindings.Add("Value", MPPVBO_, "RecieverMultiPayPresentValue", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub
#End Region

#Region "Button Events"

    Private Sub ubtnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnCalc.Click

        Try


            ' The object call runs first, and the rebinding after it lets the inputs show any
            ' values it changed. If the call throws, rebinding is skipped and only the message
            ' appears.
            MPPVBO_.GetMarginalFedStateTaxRate()
            MapScreenControls()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ubtnFinal_Calulation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try


            ' Same order as the calc button: run the calculation first, then rebind.
            MPPVBO_.CalculateMPPV()
            MapScreenControls()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


#End Region

#Region "Screen Control Events"

    ''' <summary>
    ''' One handler serves all nine numeric editors. Because sender is typed Object, SelectAll is
    ''' late-bound, and any failure is swallowed so gaining focus never raises an error.
    ''' </summary>
    Private Sub uceControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskPayment_Duraction.GotFocus, ucePayment_Amount.GotFocus, uncProbability_Continuation.GotFocus, uce_Payor_Pre_Tax_Assumption.GotFocus, uceReceiver_Fed_MTR.GotFocus, uce_Receiver_Pre_Tax_Assumption.GotFocus, ucePayor_State_MTR.GotFocus, uceReceiver_State_MTR.GotFocus, ucePayor_Fed_MTR.GotFocus
        Try
            sender.SelectAll()
        Catch
            'do nothing
        End Try


    End Sub
#End Region

#Region "Control Methods"

    ''' <summary>
    ''' Lets the host refresh the control after the case manager's data changes, by rebinding all
    ''' inputs and outputs.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        MapScreenControls()
    End Sub
#End Region

#Region "Events"
    Private Sub MPPVBO__OnCalculateResult() Handles MPPVBO_.OnCalculateResult
        MapResultControls()
    End Sub
#End Region

    Private Sub ubtnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ubtnHelp.Click
        Try
            ' Any exception from opening help topic "101" is shown to the user instead of
            ' propagating.
            Utility.OnHelp("101")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
