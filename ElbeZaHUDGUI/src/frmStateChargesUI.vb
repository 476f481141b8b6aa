' Lets the user edit the state charges of a Purchase and write them back to it. On Load a
' StateCharges object is built from the parent. It is either loaded from the database for a given
' state ID or copied from the parent's current data. Its sale and loan amounts are bound to the
' screen, and one record-fee and four other-fee child controls are docked into their panels. The
' Ok button saves to the main cache after the user confirms, and NeedRefresh tells the caller
' whether that happened.
Imports ElbeZa.HUD.BO

Public Class frmStateChargesUI

    Private WithEvents StateChg_ As StateCharges
    Private ParentBO_ As ElbeZa.HUD.BO.Purchase
    ''' <summary>
    ''' -1 means no state was passed, so Load works from the parent's CurrentState instead of
    ''' reading a stored state.
    ''' </summary>
    Private StateID_ As Integer = -1
    ''' <summary>
    ''' Set only when the user confirms saving in btnOk_Click; callers read NeedRefresh after the
    ''' dialog closes.
    ''' </summary>
    Private needRefresh_ As Boolean = False
    Public ReadOnly Property NeedRefresh() As Boolean
        Get
            Return needRefresh_
        End Get
    End Property

#Region "Child forms variables"
    Private WithEvents RecordFee_ As RecordFeeUI
    Private WithEvents OF1202Fee_ As OtherFeeUI
    Private WithEvents OF1203Fee_ As OtherFeeUI
    Private WithEvents OF1204Fee_ As OtherFeeUI
    Private WithEvents OF1205Fee_ As OtherFeeUI
#End Region

#Region "Constructor"

    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ParentBO_ = Parent
    End Sub

    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase, ByVal StateID As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        StateID_ = StateID
        ParentBO_ = Parent

    End Sub

#End Region 'Constructor

#Region "Init Form code"

    Private Sub StateChargesUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Built here rather than in the constructor, so the bindings and child controls below must
        ' run after this line.
        StateChg_ = New StateCharges(ParentBO_)

        '###
        '### Define the State Charges BO whether to bind for an existing State or generate a new one
        '###
        If StateID_ > -1 Then
            lblState.Text = StateChg_.GetStateDescription(StateID_)
            StateChg_.LoadDataFromDB(StateID_)
        Else
            lblState.Text = StateChg_.GetStateDescription(ParentBO_.Group1200.CurrentState)
            StateChg_.CopyDataFromSourceObject()
        End If

        ' An unchecked edit flag means the amount follows the parent on every open: with the flag
        ' False and Line1Amount 250000, SaleAmt becomes 250000 whatever was stored.
        If StateChg_.SaleAmtEditFlag = False Then
            StateChg_.SaleAmt = ParentBO_.Group100.Line1Amount
        End If

        If StateChg_.LoanAmtEditFlag = False Then
            StateChg_.LoanAmt = ParentBO_.Group200.Line2Amount
        End If

        '###
        '### Map each screen control to its correspondent BO property
        '###
        MapScreenControls()
        ' Sets the initial enabled state from the bound checkboxes; the CheckedChanged handlers
        ' keep it in step afterwards.
        uceSaleAmt.Enabled = chkSaleAmt.Checked
        uceLoanAmt.Enabled = chkLoanAmt.Checked

        '###
        '### Various Child forms
        '###
        InitRecordFeeControl()
        InitOtherFee1202Control()
        InitOtherFee1203Control()
        InitOtherFee1204Control()
        InitOtherFee1205Control()

    End Sub

    Private Sub MapScreenControls()

        With uceSaleAmt
            ' Clearing first avoids the exception WinForms raises when the same control property
            ' is bound twice if this runs again.
            .DataBindings.Clear()
            ' OnPropertyChanged writes each change straight into StateChg_ instead of waiting for
            ' the control to lose focus.
            .DataBindings.Add("Value", StateChg_, "SaleAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkSaleAmt
            .DataBindings.Clear()
            .DataBindings.Add("Checked", StateChg_, "SaleAmtEditFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceLoanAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", StateChg_, "LoanAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkLoanAmt
            .DataBindings.Clear()
            .DataBindings.Add("Checked", StateChg_, "LoanAmtEditFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub InitRecordFeeControl()

        RecordFee_ = New RecordFeeUI(StateChg_)
        RecordFee_.Dock = DockStyle.Fill
        ' A blocked record fee disables the whole child control, while blocked other fees are only
        ' partly disabled by DisableOtherFeesUIControl.
        RecordFee_.Enabled = Not StateChg_.RecordFeeBO.BlockedUIFlag
        pnlRF_.Controls.Add(RecordFee_)
        RecordFee_.BringToFront()

    End Sub
    Private Sub InitOtherFee1202Control()

        OF1202Fee_ = New OtherFeeUI(StateChg_.BO1202, StateChg_, Constants.OtherFeeGrpType.Group202State)
        OF1202Fee_.Dock = DockStyle.Fill
        pnlOF1202_.Controls.Add(OF1202Fee_)

        If StateChg_.BO1202.BlockedUIFlag Then
            DisableOtherFeesUIControl(OF1202Fee_)
        End If

        OF1202Fee_.BringToFront()

    End Sub
    Private Sub InitOtherFee1203Control()

        OF1203Fee_ = New OtherFeeUI(StateChg_.BO1203, StateChg_, Constants.OtherFeeGrpType.Group203State)
        OF1203Fee_.Dock = DockStyle.Fill
        pnlOF1203_.Controls.Add(OF1203Fee_)

        If StateChg_.BO1203.BlockedUIFlag Then
            DisableOtherFeesUIControl(OF1203Fee_)
        End If

        ' The 1203 fee hides only the payee fields; 1204 and 1205 also hide the auto-calculate
        ' checkbox.
        OF1203Fee_.lblPayee.Visible = False
        OF1203Fee_.txtPayee.Visible = False

        OF1203Fee_.BringToFront()

    End Sub
    Private Sub InitOtherFee1204Control()

        OF1204Fee_ = New OtherFeeUI(StateChg_.BO1204, StateChg_, Constants.OtherFeeGrpType.Group204State)
        OF1204Fee_.Dock = DockStyle.Fill
        pnlOF1204_.Controls.Add(OF1204Fee_)

        If StateChg_.BO1204.BlockedUIFlag Then
            DisableOtherFeesUIControl(OF1204Fee_)
        End If

        OF1204Fee_.lblPayee.Visible = False
        OF1204Fee_.txtPayee.Visible = False
        OF1204Fee_.chkAutoCalculate.Visible = False

        OF1204Fee_.BringToFront()

    End Sub
    Private Sub InitOtherFee1205Control()

        OF1205Fee_ = New OtherFeeUI(StateChg_.BO1205, StateChg_, Constants.OtherFeeGrpType.Group205State)
        OF1205Fee_.Dock = DockStyle.Fill
        pnlOF1205_.Controls.Add(OF1205Fee_)

        If StateChg_.BO1205.BlockedUIFlag Then
            DisableOtherFeesUIControl(OF1205Fee_)
        End If

        OF1205Fee_.lblPayee.Visible = False
        OF1205Fee_.txtPayee.Visible = False
        OF1205Fee_.chkAutoCalculate.Visible = False

        OF1205Fee_.BringToFront()

    End Sub
    Private Sub DisableOtherFeesUIControl(ByVal OtherFeeCtrl As OtherFeeUI)

        With OtherFeeCtrl
            ' Only direct children are disabled; afterwards the auto-calculate checkbox and payee
            ' fields are re-enabled, so they must follow the loop.
            For Each ctrl As Control In OtherFeeCtrl.Controls
                ctrl.Enabled = False
            Next
            .chkAutoCalculate.Enabled = True
            .lblPayee.Enabled = True
            .txtPayee.Enabled = True
        End With

    End Sub

#End Region 'Init Form code

#Region "Save button Handler, Ok button"

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' No is the default button, so pressing Enter does not save.
        If MessageBox.Show("State charges values and calculations will be updated. Continue?", "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            StateChg_.SaveToMainCache()

            If StateID_ > -1 Then
                ' Only an explicitly chosen state replaces CurrentState; without one the charges
                ' already belong to CurrentState.
                ParentBO_.Group1200.CurrentState = StateID_
            End If

            needRefresh_ = True
        End If

        ' The dialog returns OK whether or not the user confirmed, so NeedRefresh, not
        ' DialogResult, shows whether data was saved.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region 'Save button Handler, Ok button

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        ' The help PDF is looked up in a Help folder under the application's startup path, and a
        ' message is shown if it is missing.
        Dim HelpFileName As String = Application.StartupPath + "\Help\StateCharges-300.pdf"
        If System.IO.File.Exists(HelpFileName) Then
            System.Diagnostics.Process.Start(HelpFileName)
        Else
            MessageBox.Show(HelpFileName + " file not found.")
        End If

    End Sub

    Private Sub chkSaleAmt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaleAmt.CheckedChanged
        ' Keeps the amount editor usable only while its override checkbox is checked.
        uceSaleAmt.Enabled = chkSaleAmt.Checked
    End Sub
    Private Sub chkLoanAmt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLoanAmt.CheckedChanged
        uceLoanAmt.Enabled = chkLoanAmt.Checked
    End Sub

End Class
