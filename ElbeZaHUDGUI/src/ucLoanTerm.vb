''' <summary>
''' Shows a purchase's loan-term data, split into seven business-object groups, and writes the
''' user's edits back to them. RefreshControl drives everything through MapScreenControls. On the
''' first call, that method resolves the data provider and fills the period combo. On every call, it
''' re-reads each group from ParentBO_.GroupLoanTerm and rebinds the group's controls. Yes/no radio
''' pairs are not data-bound: mapping sets them from a group flag, and their CheckedChanged handlers
''' write the flag back. Date pickers bind only Checked to an "exists" flag, and the date itself
''' travels through that binding's Format and Parse handlers. The group fields stay Nothing until
''' the first RefreshControl.
''' </summary>
Public Class ucLoanTerm
    Inherits System.Windows.Forms.UserControl
    Implements IHUDControl

#Region "Variables"
    ''' <summary>
    ''' Resolved lazily on the first MapScreenControls call. While it is Nothing, the period combo
    ''' has not been filled yet, so it also acts as that flag.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.HUD.Data.IDataProvider
    ''' <summary>
    ''' Supplied by the constructor; every Map method dereferences its GroupLoanTerm, so it must be
    ''' set before RefreshControl runs.
    ''' </summary>
    Private ParentBO_ As ElbeZa.HUD.BO.Purchase

    ''' <summary>
    ''' Group references are replaced on every refresh, so the bindings and radio handlers always
    ''' act on the objects the parent currently holds.
    ''' </summary>
    Private WithEvents grpAmount_ As ElbeZa.HUD.BO.grpLTAmount
    Private WithEvents grpInterest_ As ElbeZa.HUD.BO.grpLTInterest
    Private WithEvents grpBalance_ As ElbeZa.HUD.BO.grpLTBalance
    Private WithEvents grpPrePay_ As ElbeZa.HUD.BO.grpLTPrePay
    Private WithEvents grpPIM_ As ElbeZa.HUD.BO.grpLTPIMInsurance
    Private WithEvents grpBalloon_ As ElbeZa.HUD.BO.grpLTBalloon
    Private WithEvents grpEscrow_ As ElbeZa.HUD.BO.grpLTEscrow

    'Data binders
    Private WithEvents dtIntFirstDtCheckBinder As Binding
    ''' <summary>
    ''' Like the field above, these are WithEvents so the Format/Parse handlers attach by Handles.
    ''' Each refresh creates a new Binding, and assigning it to the field moves the handlers onto
    ''' the new instance.
    ''' </summary>
    Private WithEvents dtIntAfterDtCheckBinder As Binding
    Private WithEvents dtFirIncDtCheckBinder As Binding
    Private WithEvents dtBalPayDueDtBinder As Binding

#End Region

#Region "Constructor"
    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Called after InitializeComponent because it receives the control after the designer has
        ' created its child controls.
        ScreenBuilder.WritePickersWhenLeft(Me)

        'Add any initialization after the InitializeComponent() call
        ParentBO_ = Parent
    End Sub

    ''' <summary>
    ''' Rebinding is repeatable: each Map method clears a control's bindings before adding new ones,
    ''' so calling this again after the parent's groups change just points the screen at the new
    ''' objects.
    ''' </summary>
    Public Sub RefreshControl() Implements IHUDControl.RefreshControl
        MapScreenControls()
    End Sub

    ''' <summary>
    ''' Nothing is bound here; binding happens only through RefreshControl.
    ''' </summary>
    Private Sub ucLoanTerm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region

#Region "Methods"
    ''' <summary>
    ''' The provider and combo are loaded before MapInterestGrpControls, so cboPeriodType already
    ''' has its DataSource and ValueMember when its SelectedValue binding is added.
    ''' </summary>
    Private Sub MapScreenControls()
        'Load needed data inside DataProvider object
        If moDataProvider_ Is Nothing Then
            ' If the registrar returns Nothing, CType yields Nothing and LoadPeriodTypeCombo fails
            ' on the call. An object that does not implement IDataProvider raises
            ' InvalidCastException here instead.
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), ElbeZa.HUD.Data.IDataProvider)
            LoadPeriodTypeCombo()
        End If

        MapAmountGrpControls()
        MapInterestGrpControls()
        MapBalanceGrpControls()
        MapPIMGrpControls()
        MapPrePayGrpControls()
        MapBalloonGrpControls()
        MapEscrowGrpControls()
    End Sub

    ''' <summary>
    ''' Every control follows the same pattern. DataBindings.Clear comes first because adding a
    ''' second binding for the same control property throws ArgumentException on a refresh.
    ''' OnPropertyChanged pushes each change to the group at once, not when the control is
    ''' validated.
    ''' </summary>
    Private Sub MapAmountGrpControls()
        grpAmount_ = ParentBO_.GroupLoanTerm.Amount

        With uceLTInitialLoAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpAmount_, "InitLoanAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLTLoTerm
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpAmount_, "LoanTerm", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLTInitialIntRt
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpAmount_, "InitInterestRate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceLTInitialMoPay
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpAmount_, "InitMonthPayment", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkLTInitialMoPayPrinIncluded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpAmount_, "PrincipalIncluded", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkLTInitialMoPayIntIncluded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpAmount_, "InterestIncluded", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkLTInitialMoPayMoIntIncluded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpAmount_, "MortgageInsIncluded", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapInterestGrpControls()
        grpInterest_ = ParentBO_.GroupLoanTerm.Interest

        ' Checking one option raises its CheckedChanged handler, which writes the same CanRise
        ' value back; the sibling option is unchecked, and its handler ignores unchecked events.
        If grpInterest_.CanRise = True Then
            optLTIntRiseYes.Checked = True
        Else
            optLTIntRiseNo.Checked = True
        End If

        With txtLTIntRiseMaxPer
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpInterest_, "MaximumRisePercentage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLTIntChangePeriod
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpInterest_, "InterestChangePeriod", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboPeriodType
            .DataBindings.Clear()
            ' SelectedValue is matched against the PeriodTypeID values set as ValueMember in
            ' LoadPeriodTypeCombo.
            .DataBindings.Add("SelectedValue", grpInterest_, "InterestPeriodType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLTIntChangePer
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpInterest_, "InterestChangePercent", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLTDurIntMin
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpInterest_, "DurationMinIntPercentage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLTDurIntMax
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpInterest_, "DurationMaxIntPercentage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With dtpLTIntFirstChangeDate
            .DataBindings.Clear()
            ' Only the checkbox state is bound; the picker's date is set in the Format handler and
            ' saved in the Parse handler of this binding.
            dtIntFirstDtCheckBinder = New System.Windows.Forms.Binding("Checked", grpInterest_, "FirstInterestChangeDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtIntFirstDtCheckBinder)


        End With


        ' Same checkbox-plus-handlers scheme as the first-change picker, using the
        ' InterestChangeAfter flag and date.
        With dtpLTIntChangeAfter
            .DataBindings.Clear()
            dtIntAfterDtCheckBinder = New System.Windows.Forms.Binding("Checked", grpInterest_, "InterestChangeAfterExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtIntAfterDtCheckBinder)

        End With

    End Sub

    ''' <summary>
    ''' Maps the balance group: the rise flag drives the radio pair and only the maximum rise amount
    ''' is bound.
    ''' </summary>
    Private Sub MapBalanceGrpControls()
        grpBalance_ = ParentBO_.GroupLoanTerm.Balance

        If grpBalance_.CanRise = True Then
            optLTPayMadeBalRiseYes.Checked = True
        Else
            optLTPayMadeBalRiseNo.Checked = True
        End If

        With uceLTPayMadeBalMax
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpBalance_, "MaximumRiseAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    ''' <summary>
    ''' Maps the PIM group: the rise flag, two amounts, and a first-change date that uses the
    ''' checkbox-binding scheme.
    ''' </summary>
    Private Sub MapPIMGrpControls()
        grpPIM_ = ParentBO_.GroupLoanTerm.PIM

        If grpPIM_.CanRise = True Then
            optLTPayMadeMoAmtRiseYes.Checked = True
        Else
            optLTPayMadeMoAmtRiseNo.Checked = True
        End If

        With uceLTPayMadeMoAmtRiseTo
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpPIM_, "RiseToAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceLTPayMadeMoAmtRiseMax
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpPIM_, "MaximumRiseAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With dtpLTPayMadeFirIncDate
            .DataBindings.Clear()
            dtFirIncDtCheckBinder = New System.Windows.Forms.Binding("Checked", grpPIM_, "FirstPayChangeDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtFirIncDtCheckBinder)
        End With


    End Sub

    ''' <summary>
    ''' The PrePayPen radio pair reads and writes CanRise on the PrePay group, the same flag name
    ''' the other groups use.
    ''' </summary>
    Private Sub MapPrePayGrpControls()
        grpPrePay_ = ParentBO_.GroupLoanTerm.PrePay

        If grpPrePay_.CanRise = True Then
            optLTPrePayPenYes.Checked = True
        Else
            optLTPrePayPenNo.Checked = True
        End If

        With uceLTPrePayPenMaxAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpPrePay_, "MaximumRiseAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    ''' <summary>
    ''' This group is keyed by PaymentExists rather than CanRise; the due date again travels through
    ''' dtBalPayDueDtBinder's handlers.
    ''' </summary>
    Private Sub MapBalloonGrpControls()
        grpBalloon_ = ParentBO_.GroupLoanTerm.Balloon

        If grpBalloon_.PaymentExists = True Then
            optLTBalPayYes.Checked = True
        Else
            optLTBalPayNo.Checked = True
        End If

        With uceLTBalPayAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpBalloon_, "PaymentAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLTBalPayDueIn
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBalloon_, "PaymentDuePeriod", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With dtpLTBalPayDueOn
            .DataBindings.Clear()
            dtBalPayDueDtBinder = New System.Windows.Forms.Binding("Checked", grpBalloon_, "DueDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtBalPayDueDtBinder)
        End With


    End Sub

    ''' <summary>
    ''' Three numbered escrow slots each pair an included checkbox with a description box, bound to
    ''' matching numbered properties.
    ''' </summary>
    Private Sub MapEscrowGrpControls()
        grpEscrow_ = ParentBO_.GroupLoanTerm.Escrow

        If grpEscrow_.PaymentExists = True Then
            optLTEscPayYes.Checked = True
        Else
            optLTEscPayNo.Checked = True
        End If

        With uceLTEscAddPay
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpEscrow_, "AdditionalPaymentAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceLTEscTotMoAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpEscrow_, "TotalMonthlyAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkEscIncProTax
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpEscrow_, "PropTaxIncluded", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkEscIncHomIns
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpEscrow_, "HomeInsIncluded", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkEscIncFloIns
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpEscrow_, "FloodInsIncluded", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkEscIncIt1
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpEscrow_, "Escrow1Included", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtEscIt1Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpEscrow_, "Escrow1Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkEscIncIt2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpEscrow_, "Escrow2Included", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtEscIt2Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpEscrow_, "Escrow2Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkEscIncIt3
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpEscrow_, "Escrow3Included", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtEscIt3Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpEscrow_, "Escrow3Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub LoadPeriodTypeCombo()
        ' PeriodTypeID becomes the value that the SelectedValue binding stores in
        ' InterestPeriodType, while Description is the text shown.
        cboPeriodType.DataSource = moDataProvider_.GetLoanTypePeriodLsit()

        With cboPeriodType
            .DisplayMember = "Description"
            .ValueMember = "PeriodTypeID"
        End With
    End Sub

    ''' <summary>
    ''' Runs when the binding pushes FirstInterestChangeDateExists into the picker's Checked, and
    ''' sets the picker's date at the same time. When the flag is False, the picker shows today,
    ''' e.g. at 15:00 it shows today's date at midnight, since the short date string loses the time
    ''' on conversion back to Date.
    ''' </summary>
    Private Sub dtIntFirstDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtIntFirstDtCheckBinder.Format
        If grpInterest_.FirstInterestChangeDateExists = True Then
            dtpLTIntFirstChangeDate.Value = grpInterest_.FirstInterestChangeDate
        Else
            dtpLTIntFirstChangeDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Runs when the binding writes Checked back to the group, and stores the date beside the flag.
    ''' Because the value goes through ToShortDateString, only the day is kept: 14:30 on a date is
    ''' stored as that date at midnight. An unchecked picker stores today.
    ''' </summary>
    Private Sub dtIntFirstDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtIntFirstDtCheckBinder.Parse
        If dtpLTIntFirstChangeDate.Checked = True Then
            grpInterest_.FirstInterestChangeDate = dtpLTIntFirstChangeDate.Value.ToShortDateString
        Else
            grpInterest_.FirstInterestChangeDate = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Same Format logic for the change-after picker: the stored date when
    ''' InterestChangeAfterExists is True, otherwise today.
    ''' </summary>
    Private Sub dtIntAfterDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtIntAfterDtCheckBinder.Format
        If grpInterest_.InterestChangeAfterExists = True Then
            dtpLTIntChangeAfter.Value = grpInterest_.InterestChangeAfterDate
        Else
            dtpLTIntChangeAfter.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Same Parse logic: a checked picker saves its day to InterestChangeAfterDate, an unchecked
    ''' one saves today.
    ''' </summary>
    Private Sub dtIntAfterDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtIntAfterDtCheckBinder.Parse
        If dtpLTIntChangeAfter.Checked = True Then
            grpInterest_.InterestChangeAfterDate = dtpLTIntChangeAfter.Value.ToShortDateString
        Else
            grpInterest_.InterestChangeAfterDate = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Pushes FirstPayChangeDate into the PIM picker when its flag is True, otherwise shows today.
    ''' </summary>
    Private Sub dtFirIncDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtFirIncDtCheckBinder.Format
        If grpPIM_.FirstPayChangeDateExists = True Then
            dtpLTPayMadeFirIncDate.Value = grpPIM_.FirstPayChangeDate
        Else
            dtpLTPayMadeFirIncDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Saves the PIM picker's day, or today when unchecked, to FirstPayChangeDate.
    ''' </summary>
    Private Sub dtFirIncDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtFirIncDtCheckBinder.Parse
        If dtpLTPayMadeFirIncDate.Checked = True Then
            grpPIM_.FirstPayChangeDate = dtpLTPayMadeFirIncDate.Value.ToShortDateString
        Else
            grpPIM_.FirstPayChangeDate = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Pushes the balloon DueDate into the picker when DueDateExists is True, otherwise shows
    ''' today.
    ''' </summary>
    Private Sub dtBalPayDueDtBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtBalPayDueDtBinder.Format
        If grpBalloon_.DueDateExists = True Then
            dtpLTBalPayDueOn.Value = grpBalloon_.DueDate
        Else
            dtpLTBalPayDueOn.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Saves the balloon picker's day, or today when unchecked, to DueDate.
    ''' </summary>
    Private Sub dtBalPayDueDtBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtBalPayDueDtBinder.Parse
        If dtpLTBalPayDueOn.Checked = True Then
            grpBalloon_.DueDate = dtpLTBalPayDueOn.Value.ToShortDateString
        Else
            grpBalloon_.DueDate = System.DateTime.Today.ToShortDateString
        End If
    End Sub

#End Region

#Region "Events"
    ''' <summary>
    ''' Each radio handler acts only when its option becomes checked. Checking one option unchecks
    ''' its sibling, which raises a second CheckedChanged that must not overwrite the flag. Each
    ''' pair therefore writes exactly one value per change.
    ''' </summary>
    Private Sub optLTIntRiseYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTIntRiseYes.CheckedChanged
        If optLTIntRiseYes.Checked = True Then
            grpInterest_.CanRise = True
        End If
    End Sub

    Private Sub optLTIntRiseNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTIntRiseNo.CheckedChanged
        If optLTIntRiseNo.Checked = True Then
            grpInterest_.CanRise = False
        End If
    End Sub

    ''' <summary>
    ''' Balance group pair: Yes sets CanRise True, No sets it False.
    ''' </summary>
    Private Sub optLTPayMadeBalRiseYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTPayMadeBalRiseYes.CheckedChanged
        If optLTPayMadeBalRiseYes.Checked = True Then
            grpBalance_.CanRise = True
        End If
    End Sub

    Private Sub optLTPayMadeBalRiseNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTPayMadeBalRiseNo.CheckedChanged
        If optLTPayMadeBalRiseNo.Checked = True Then
            grpBalance_.CanRise = False
        End If
    End Sub

    ''' <summary>
    ''' PIM group pair, same rule.
    ''' </summary>
    Private Sub optLTPayMadeMoAmtRiseYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTPayMadeMoAmtRiseYes.CheckedChanged
        If optLTPayMadeMoAmtRiseYes.Checked = True Then
            grpPIM_.CanRise = True
        End If
    End Sub

    Private Sub optLTPayMadeMoAmtRiseNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTPayMadeMoAmtRiseNo.CheckedChanged
        If optLTPayMadeMoAmtRiseNo.Checked = True Then
            grpPIM_.CanRise = False
        End If
    End Sub

    ''' <summary>
    ''' PrePay group pair, writing CanRise.
    ''' </summary>
    Private Sub optLTPrePayPenYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTPrePayPenYes.CheckedChanged
        If optLTPrePayPenYes.Checked = True Then
            grpPrePay_.CanRise = True
        End If
    End Sub

    Private Sub optLTPrePayPenNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTPrePayPenNo.CheckedChanged
        If optLTPrePayPenNo.Checked = True Then
            grpPrePay_.CanRise = False
        End If
    End Sub

    ''' <summary>
    ''' Balloon pair writes PaymentExists instead of CanRise.
    ''' </summary>
    Private Sub optLTBalPayYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTBalPayYes.CheckedChanged
        If optLTBalPayYes.Checked = True Then
            grpBalloon_.PaymentExists = True
        End If
    End Sub

    Private Sub optLTBalPayNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTBalPayNo.CheckedChanged
        If optLTBalPayNo.Checked = True Then
            grpBalloon_.PaymentExists = False
        End If
    End Sub

    ''' <summary>
    ''' Escrow pair also writes PaymentExists.
    ''' </summary>
    Private Sub optLTEscPayYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTEscPayYes.CheckedChanged
        If optLTEscPayYes.Checked = True Then
            grpEscrow_.PaymentExists = True
        End If
    End Sub

    Private Sub optLTEscPayNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLTEscPayNo.CheckedChanged
        If optLTEscPayNo.Checked = True Then
            grpEscrow_.PaymentExists = False
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole value when any of the listed currency controls gets focus, so typing
    ''' replaces the old amount.
    ''' </summary>
    Private Sub Controls_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles uceLTInitialLoAmt.GotFocus, uceLTInitialMoPay.GotFocus, uceLTPayMadeBalMax.GotFocus, _
    uceLTPayMadeMoAmtRiseTo.GotFocus, uceLTPayMadeMoAmtRiseMax.GotFocus, _
    uceLTPrePayPenMaxAmt.GotFocus, uceLTBalPayAmt.GotFocus, uceLTEscAddPay.GotFocus, uceLTEscTotMoAmt.GotFocus

        Try
            ' A late-bound call on Object, which needs Option Strict Off. Any exception, including
            ' a sender without SelectAll, is swallowed, so focus still works and only the
            ' selection is skipped.
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
