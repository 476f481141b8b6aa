' Binds the transaction part of a 1099-S business object to this user control's text boxes, state
' combo, masked amount fields and closing-date picker, so edits flow straight into that object.
' The constructor sets length limits and loads the state list once, then calls RefreshControl.
' RefreshControl can be called again to swap in another object and rebuild every binding. Each
' control's bindings are cleared before its binding is added, so repeated refreshes do not stack
' duplicates. SaveToCache commits the pending edit on the transaction object.
Imports ElbeZa.HUD.BO

Public Class ucTransInfo
    Implements I1099sControl


    Private _1099sBO_ As BO._1099s

    Private TransBO_ As BO.TransactionInfo

    Public Sub New(ByVal _1099sBO As BO._1099s)

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetControlProperties()
        LoadStateCombo()
        ' This call comes after LoadStateCombo, so the combo already has its data source when its
        ' SelectedValue is bound.
        RefreshControl(_1099sBO)

    End Sub

    Public Sub RefreshControl(ByVal _1099sBO As BO._1099s) Implements I1099sControl.RefreshControl

        _1099sBO_ = _1099sBO
        ' Both fields must be set before MapScreenControls runs, because every binding it creates
        ' targets TransBO_ or its Address.
        TransBO_ = _1099sBO_.TransInfo

        MapScreenControls()

    End Sub

    Private Sub SetControlProperties()

        txtFileNum.MaxLength = Constants.FILE_NUM_MAX_LEN
        txtPropDescription.MaxLength = Constants.PROP_DESC_MAX_LENGTH
        txtPropInfo1.MaxLength = Constants.PROP_LOT_BLOCK_MAX_LENGTH
        txtPropInfo2.MaxLength = Constants.PROP_LOT_BLOCK_MAX_LENGTH
        txtPropStreet.MaxLength = Constants.STREET_MAX_LEN
        txtPropCity.MaxLength = Constants.CITY_MAX_LEN

    End Sub

    Private Sub LoadStateCombo()

        With cboPropState
            ' StateID is both the shown text and the value, so the bound State property holds the
            ' same string the user sees.
            .DataSource = Common.Get1099sStateList(False)
            .DisplayMember = "StateID"
            .ValueMember = "StateID"
        End With

    End Sub

    Private Sub MapScreenControls()

        'lock page if record submitted
        If _1099sBO_.Is1099Submitted Then

            ' Disabling the control also disables every child control, so a submitted record
            ' cannot be edited here.
            Me.Enabled = False

        Else

            Me.Enabled = True

        End If

        With Me.txtFileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", TransBO_, "FileNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPropDescription
            .DataBindings.Clear()
            .DataBindings.Add("Text", TransBO_, "PropDescription", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtPropStreet
            .DataBindings.Clear()
            .DataBindings.Add("Text", TransBO_.Address, _
                                              "StreetAddress", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPropCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", TransBO_.Address, _
                                              "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPropState
            .DataBindings.Clear()
            ' With DataSourceNullValue set to an empty string, a combo with no selection writes ""
            ' to State instead of null.
            .DataBindings.Add(New Binding("SelectedValue", TransBO_.Address, _
                                              "State", False, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = ""})
        End With

        With Me.mskPropZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", TransBO_.Address, _
                                              "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtPropInfo1
            .DataBindings.Clear()
            .DataBindings.Add("Text", TransBO_, _
                                              "PropLot", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtPropInfo2
            .DataBindings.Clear()
            .DataBindings.Add("Text", TransBO_, _
                                              "PropBlock", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskTaxCreditAmt
            .DataBindings.Clear()
            Me.AmtBinding = New Binding("Text", TransBO_, "SellerPrePaidTaxCredit", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(Me.AmtBinding)
        End With

        ' Add receive binding, change the text into money format when form loads
        With Me.mskGrossProceed
            .DataBindings.Clear()
            ' This binding uses the default update mode, so GrossProceed is written back when the
            ' field is validated rather than on every change.
            Me.GroosProceedBinding = New Binding("Text", TransBO_, "GrossProceed")
            .DataBindings.Add(Me.GroosProceedBinding)
        End With

        With Me.dtpClosingDate
            .DataBindings.Clear()
            ' Only the picker's Checked state is bound; its date value is set by hand in the
            ' Format and Parse handlers below.
            Me.dtClosingDtCheckBinder = New Binding("Checked", TransBO_, "ClosingDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtClosingDtCheckBinder)
        End With

    End Sub

    Private WithEvents AmtBinding As Binding
    Private Sub AmtBinding_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles AmtBinding.Format
        ' For example, 1234.5 is shown as 1234.50.
        e.Value = Format(e.Value, "0.00")
    End Sub

    'Add handler to change the text into money format
    Private WithEvents GroosProceedBinding As Binding
    Private Sub GroosProceedBinding_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles GroosProceedBinding.Format
        e.Value = Format(e.Value, "0.00")
    End Sub


    Friend Sub SaveToCache() Implements I1099sControl.SaveToCache
        ' This commits edits through the binding manager for TransBO_ only. The bindings on
        ' TransBO_.Address use their own manager.
        Me.BindingContext(TransBO_).EndCurrentEdit()
    End Sub
    Private WithEvents dtClosingDtCheckBinder As Binding
    Private Sub dtClosingDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtClosingDtCheckBinder.Format
        ' When there is no closing date, the picker falls back to showing today's date.
        If TransBO_.ClosingDateExists Then
            dtpClosingDate.Value = CDate(TransBO_.ClosingDate)
        Else
            dtpClosingDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub
    Private Sub dtClosingDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtClosingDtCheckBinder.Parse
        If dtpClosingDate.Checked Then
            ' ClosingDate is stored as a short date string, in the current culture's format.
            TransBO_.ClosingDate = dtpClosingDate.Value.ToShortDateString
        Else
            ' An unchecked picker writes the short date string of Date.MinValue rather than
            ' leaving the old date in place.
            TransBO_.ClosingDate = Date.MinValue.ToShortDateString
        End If
    End Sub
End Class
