' Shows a mortgage company record's payoff figures and three optional dates, bound to the
' MortgageCompany object passed in at construction. MapScreenControl rebinds every control and
' then clears the record's IsDataChanged flag. It runs once from the constructor and again
' whenever the record raises UserNeedRefresh. Amount fields write to the record on each change.
' Each date picker binds only its checked flag, and paired Format and Parse handlers move the date
' itself between picker and record.
Imports ElbeZa.HUD.BO

Public Class ucMortPayoffCalc

    Private WithEvents bindingSource As BindingSource
    Private WithEvents MortCompanyBO_ As MortgageCompany
    Private ParentBO_ As Purchase

    ''' <summary>
    ''' These are WithEvents fields so the Format and Parse handlers below stay attached when
    ''' MapScreenControl replaces each Binding with a new one.
    ''' </summary>
    Public WithEvents dtMortReqDtCheckBinder As Binding
    Public WithEvents dtMortGoodThruDtCheckBinder As Binding
    Public WithEvents dtPaymentReceiptDtCheckBinder As Binding

    Private Sub ucMortPayoffCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' MortCompanyBO must not be Nothing, because MapScreenControl binds to it and sets its
    ''' IsDataChanged flag.
    ''' </summary>
    Public Sub New(ByVal MortCompanyBO As MortgageCompany, ByVal parent As Purchase)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ParentBO_ = parent
        MortCompanyBO_ = MortCompanyBO

        MapScreenControl()
    End Sub

    ''' <summary>
    ''' Each control's bindings are cleared first, so a rerun on refresh does not stack duplicate
    ''' bindings on the same property.
    ''' </summary>
    Private Sub MapScreenControl()

        With uceMortStmtAmt
            .DataBindings.Clear()
            ' OnPropertyChanged pushes each edit into StmtAmt as soon as Value changes, without
            ' waiting for focus to leave.
            .DataBindings.Add("Value", MortCompanyBO_, "StmtAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With ucePerDiem
            .DataBindings.Clear()
            .DataBindings.Add("Value", MortCompanyBO_, "PerDiem", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Only Checked is bound to the record. The picker's date is copied by hand in the Format
        ' and Parse handlers, keyed on that flag. A picker has no CheckedChanged event, so these
        ' bindings write when the picker is left (validation).
        With dtpMortPayOffReqDt
            .DataBindings.Clear()
            dtMortReqDtCheckBinder = New Binding("Checked", MortCompanyBO_, "RequestDateExists", False, DataSourceUpdateMode.OnValidation)
            .DataBindings.Add(dtMortReqDtCheckBinder)
        End With

        With dtpMortPayOffGoodThruDt
            .DataBindings.Clear()
            dtMortGoodThruDtCheckBinder = New Binding("Checked", MortCompanyBO_, "GoodthroughDateExists", False, DataSourceUpdateMode.OnValidation)
            .DataBindings.Add(dtMortGoodThruDtCheckBinder)
        End With

        With dtpPaymentReceiptDt
            .DataBindings.Clear()
            dtPaymentReceiptDtCheckBinder = New Binding("Checked", MortCompanyBO_, "PaymentReceiptDateExists", False, DataSourceUpdateMode.OnValidation)
            .DataBindings.Add(dtPaymentReceiptDtCheckBinder)
        End With

        With uceFinalAmount
            .DataBindings.Clear()
            .DataBindings.Add("Value", MortCompanyBO_, "FinalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The flag is reset last, so whatever the binding setup triggers does not leave the record
        ' marked as edited.
        MortCompanyBO_.IsDataChanged = False

    End Sub

    ''' <summary>
    ''' Rebinding rereads every field from the record and clears IsDataChanged again.
    ''' </summary>
    Private Sub MortCompanyBO__UserNeedRefresh() Handles MortCompanyBO_.UserNeedRefresh
        MapScreenControl()
    End Sub

    ''' <summary>
    ''' Selecting all the text on entry makes typing replace the amount. SelectAll is late-bound on
    ''' an Object sender, and any exception it throws is ignored.
    ''' </summary>
    Private Sub AmountControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceMortStmtAmt.GotFocus, ucePerDiem.GotFocus
        Try
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the binding pushes RequestDateExists into Checked. e.Value is left alone, so
    ''' Checked gets the flag itself. When the flag is off, the picker shows today's date.
    ''' </summary>
    Private Sub dtMortReqDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMortReqDtCheckBinder.Format
        If MortCompanyBO_.RequestDateExists Then
            dtpMortPayOffReqDt.Value = MortCompanyBO_.RequestDate
        Else
            dtpMortPayOffReqDt.Value = Date.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Runs on validation before Checked is written back. The date is stored as a short date
    ''' string, which drops the time of day. When the picker is unchecked, Date.MinValue's short
    ''' string is stored instead.
    ''' </summary>
    Private Sub dtMortReqDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMortReqDtCheckBinder.Parse
        If dtpMortPayOffReqDt.Checked Then
            MortCompanyBO_.RequestDate = dtpMortPayOffReqDt.Value.ToShortDateString
        Else
            MortCompanyBO_.RequestDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' This handler follows the same pattern as the request date, but for GoodthroughDateExists and
    ''' GoodthroughDate.
    ''' </summary>
    Private Sub dtMortGoodThruDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMortGoodThruDtCheckBinder.Format
        If MortCompanyBO_.GoodthroughDateExists Then
            dtpMortPayOffGoodThruDt.Value = MortCompanyBO_.GoodthroughDate
        Else
            dtpMortPayOffGoodThruDt.Value = Date.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' This handler mirrors the request date's Parse handler. An unchecked picker stores
    ''' Date.MinValue as the good-through date.
    ''' </summary>
    Private Sub dtMort1GoodThruDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMortGoodThruDtCheckBinder.Parse
        If dtpMortPayOffGoodThruDt.Checked Then
            MortCompanyBO_.GoodthroughDate = dtpMortPayOffGoodThruDt.Value.ToShortDateString
        Else
            MortCompanyBO_.GoodthroughDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' This handler follows the same pattern for the payment receipt date. Today's date is shown
    ''' when no receipt date exists.
    ''' </summary>
    Private Sub dtPaymentReceiptDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPaymentReceiptDtCheckBinder.Format
        If MortCompanyBO_.PaymentReceiptDateExists Then
            dtpPaymentReceiptDt.Value = MortCompanyBO_.PaymentReceiptDate
        Else
            dtpPaymentReceiptDt.Value = Date.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' When the picker is checked, the date is stored as a short string. Otherwise Date.MinValue's
    ''' short string marks the receipt date as absent.
    ''' </summary>
    Private Sub dtPaymentReceiptDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPaymentReceiptDtCheckBinder.Parse
        If dtpPaymentReceiptDt.Checked Then
            MortCompanyBO_.PaymentReceiptDate = dtpPaymentReceiptDt.Value.ToShortDateString
        Else
            MortCompanyBO_.PaymentReceiptDate = Date.MinValue.ToShortDateString
        End If
    End Sub

End Class
