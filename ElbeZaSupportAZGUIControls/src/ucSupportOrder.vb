' A user control that shows one support order and edits it in place by binding the business
' object's properties to checkboxes, obligor combo boxes, text boxes and amount sub-controls. The
' constructor gets the data provider plugin and fills the five obligor combos, but it binds
' nothing. RefreshControl must be called before the screen shows any data. It reads the provider's
' current CaseManager and its SupportOrderBO, rebinds every section, and then sets which deviation
' controls are enabled. Two checkbox handlers keep the dependent deviation controls enabled only
' while their parent checkbox is checked.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data


Public Class ucSupportOrder

#Region "Private Varible"

    ' API variables to access different layer and data objects
    Private CaseManager_ As ElbeZa.SupportAZ.BO.CaseManager
    ''' <summary>
    ''' Assigned once in the constructor. Every data path in this control (obligor lists, case
    ''' manager, support order) goes through this provider.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.SupportAZ.Data.IDataProvider
    ''' <summary>
    ''' Replaced on each MapScreenControls call, and every binding below points at it. Until
    ''' RefreshControl runs it is Nothing, so no section has any bindings yet.
    ''' </summary>
    Private SupportOrderBO_ As ElbeZa.SupportAZ.BO.SupportOrder
#End Region

    Public Sub New()
        InitializeComponent()

        If moDataProvider_ Is Nothing Then
            ' The provider is looked up by its registered name, so a name that does not match any
            ' registered plugin leaves the field as whatever the registrar returns.
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
        End If

        ' The combos are filled here, before any binding, because the SelectedValue bindings added
        ' later rely on ValueMember already being ObligorID.
        LoadObligorCombo(cboCSObligor)
        LoadObligorCombo(cboCSAObligor)
        LoadObligorCombo(cboPCAndSupObligor)
        LoadObligorCombo(cboIns_1)
        LoadObligorCombo(cboIns_2)

    End Sub
    ''' <summary>
    ''' Order matters. Binding first pushes the new object's checkbox values onto the screen, so the
    ''' enable/disable pass that follows reads the current case rather than the previous one.
    ''' </summary>
    Public Sub RefreshControl()
        MapScreenControls()
        chkMapeUpdate()
        OtherResonChkUpdate()
    End Sub

    Private Sub ucSupportOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ' load screen controls using business object values
    Private Sub MapScreenControls()

        ' Read fresh on every refresh, so the control follows whichever case the provider holds at
        ' that moment rather than the one it held when built.
        CaseManager_ = moDataProvider_.CaseManager
        SupportOrderBO_ = CaseManager_.SupportOrderBO

        MapDeviationsControl()
        MapOrderControl()

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "Notes", False)
        End With

    End Sub
    Private Sub MapDeviationsControl()
        ' Each control's bindings are cleared before adding. Without this, a second refresh would
        ' add a second binding to the same property, which WinForms rejects with an exception.
        With chkGuildLineDeviation
            .DataBindings.Clear()
            ' OnPropertyChanged writes to the business object as soon as the box is toggled. The
            ' Text bindings that use the default mode write only when the control validates, for
            ' example on leaving it.
            .DataBindings.Add("Checked", SupportOrderBO_, "ISGuidelineDeviation", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkSeparateAgreement
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsSeparateAgreement", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkOtherResaonForDeviation
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsOtherReasonForDeviation", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Stays bound even while disabled, so text typed under an earlier "other reason" is kept
        ' on the object after the box is unchecked.
        With txtOtherResonDeviationsExplain
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "OtherReasonDeviationExplain", False)
        End With

        With SupportOrderBO_
            ' The amount sub-controls receive the order's amount members and handle their own
            ' binding. This control only passes them along.
            uccSupAmtBeforDeviation.MapScreenControls(.Before_Deviation_Amt)
            uccSupAmtAfterDeviation.MapScreenControls(.After_Deviation_Amt)
        End With

    End Sub

    ''' <summary>
    ''' Runs the five order sections in turn. Each one binds only its own controls and shares
    ''' nothing with the others except SupportOrderBO_.
    ''' </summary>
    Private Sub MapOrderControl()
        MapChildSupportControl()
        MapArrears()
        MapPastCareAndSupportControl()
        MapOtherExpenses()
        MapOrderAssignment()

    End Sub

    ' load screen controls using business object values
    Private Sub MapChildSupportControl()
        With chkCSObligor
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsChildSupportObligor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboCSObligor
            .DataBindings.Clear()
            ' SelectedValue carries the selected list item's ObligorID, as set in
            ' LoadObligorCombo, into the Obligor property. For example, picking an item whose
            ' ObligorID is 2 stores 2.
            .DataBindings.Add("SelectedValue", SupportOrderBO_, "Obligor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt1stCSPaymntDue
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "FirstCSPmtDueNotes", False)
        End With

        With txtPreTerminDT
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "PresumptiveTrminationDTNotes", False)
        End With

        With SupportOrderBO_
            uccCSAmt.MapScreenControls(.Monthly_CS_Amt)
        End With

    End Sub


    Private Sub MapArrears()
        ' Same pattern as the child support section: a flag, an obligor, a period, findings and
        ' three amounts, here for arrears.
        With chkCSAObligor
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsCSArrears", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboCSAObligor
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", SupportOrderBO_, "CSAObligor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtArrearsPrdFrom
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "Arrears_Period_From", False)
        End With

        With txtArrearsPrdTo
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "Arrears_Period_To", False)
        End With

        With txtArrearsFindings
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "Arrears_Findings", False)
        End With

        With SupportOrderBO_

            uccPrincipalArreasAmt.MapScreenControls(.Principal_Arres_Amt)
            uccTotalArrearsAmt.MapScreenControls(.Total_Arres_Amt)
            uccArrearsMonthlyAmt.MapScreenControls(.Monthly_Arres_Amt)
        End With

    End Sub
    Private Sub MapPastCareAndSupportControl()
        ' Mirrors MapArrears for past care and support, with its own flag, obligor, period,
        ' findings and amount members.
        With chkPCAndSupObligor
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsPastCareAndSupObligor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboPCAndSupObligor
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", SupportOrderBO_, "PastCareAndSupObligor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPCAndSupFrom
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "PastCareAndSup_Period_From", False)
        End With

        With txtPCAndSupTo
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "PastCareAndSup_Period_To", False)
        End With

        With txtPCAndSupFindings
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "PastCareAndSup_Findings", False)
        End With

        With SupportOrderBO_

            uccPrincipalPCAndSupAmt.MapScreenControls(.Principal_PastCareAndSup_Amt)
            uccTotalPCAndSupAmt.MapScreenControls(.Total_PastCareAndSup_Amt)
            uccPastCareMoPayAmt.MapScreenControls(.Monthly_PastCareAndSup_Amt)
        End With


    End Sub

    Private Sub MapOtherExpenses()
        ' The two insurance obligor combos pair with the _1 and _2 checkbox groups below, one
        ' group for each insurance slot.
        With cboIns_1
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", SupportOrderBO_, "Ins1_Obligor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With cboIns_2
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", SupportOrderBO_, "Ins2_Obligor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Checkbox Insurance Control
        With chkIns_1
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsIns1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkIns_2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsIns2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkMedical_1
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsMedical1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkMedical_2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsMedical2", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With chkDental_1
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsDental1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkDental_2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsDental2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkVision_1
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsVision1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkVision_2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportOrderBO_, "IsVision2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' These four controls bind through their Value property rather than Text, so the object
        ' receives the control's value without text parsing.
        With uceUninsuredShared_P
            .DataBindings.Clear()
            .DataBindings.Add("Value", SupportOrderBO_, "UninsShared_Pet", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceUninsuredShared_R
            .DataBindings.Clear()
            .DataBindings.Add("Value", SupportOrderBO_, "UninsShared_Res", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTravelCostShared_P
            .DataBindings.Clear()
            .DataBindings.Add("Value", SupportOrderBO_, "TravelCostShared_Pet", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceTravelCostShared_R
            .DataBindings.Clear()
            .DataBindings.Add("Value", SupportOrderBO_, "TravelCostShared_Res", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtCourtAllocatedTaxExempt
            .DataBindings.Clear()
            ' Unlike the other note boxes, this one uses OnPropertyChanged, so the object is
            ' updated on each edit instead of on validation.
            .DataBindings.Add("Text", SupportOrderBO_, "CourtAllTaxExempt_Note", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


    End Sub

    Private Sub MapOrderAssignment()

        ' The fee and the total bind through Text with the default update mode, so the object
        ' receives the typed value only when the control validates.
        With uceHouseKeepingFee
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "ClearinghouseHandFee", False)
        End With

        With uneOrderAssignment_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportOrderBO_, "TotalOrderAssignment", False)
        End With

        With SupportOrderBO_
            uccCur_CS.MapScreenControls(.CurrChildSupport)
            uccCur_SM.MapScreenControls(.CurrSpousalMain)
            uccCS_ArreInt.MapScreenControls(.ChildSupportArresInt)
            uccSM_ArresInt.MapScreenControls(.SpousalMainInt)
        End With


    End Sub


    Private Sub LoadObligorCombo(ByVal cbostrl As ComboBox)
        ' The DataSource is set before DisplayMember and ValueMember, and both names are looked up
        ' on the list's items. Items lacking Description or ObligorID would break display and the
        ' SelectedValue bindings.
        cbostrl.DataSource = moDataProvider_.GetObligorList
        With cbostrl
            .DisplayMember = "Description"
            .ValueMember = "ObligorID"
        End With
    End Sub

    ''' <summary>
    ''' Fires both when the user clicks and when a binding pushes a new value during refresh, so the
    ''' enabled state follows either source.
    ''' </summary>
    Private Sub chkGuildLineDeviation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGuildLineDeviation.CheckedChanged
        chkMapeUpdate()
    End Sub

    Private Sub chkOtherResaonForDeviation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOtherResaonForDeviation.CheckedChanged
        OtherResonChkUpdate()
    End Sub

    ''' <summary>
    ''' Enables the two reason checkboxes only while the guideline deviation box is checked.
    ''' Disabling them leaves their bound values on the object unchanged.
    ''' </summary>
    Private Sub chkMapeUpdate()
        If chkGuildLineDeviation.Checked = True Then
            chkSeparateAgreement.Enabled = True
            chkOtherResaonForDeviation.Enabled = True
        Else
            chkSeparateAgreement.Enabled = False
            chkOtherResaonForDeviation.Enabled = False
        End If
        ' Always runs after the reason boxes change state, so the explanation box is re-evaluated
        ' each time the deviation flag changes.
        OtherResonChkUpdate()
    End Sub

    ''' <summary>
    ''' The explanation text box is editable only while "other reason" is checked. It checks only
    ''' that box, not whether the box itself is enabled.
    ''' </summary>
    Private Sub OtherResonChkUpdate()
        If chkOtherResaonForDeviation.Checked = True Then
            txtOtherResonDeviationsExplain.Enabled = True
        Else
            txtOtherResonDeviationsExplain.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole contents on focus lets a new amount replace the old one instead of being
    ''' typed next to it. Because sender is typed as Object, SelectAll is resolved at run time, and
    ''' the empty Catch ignores any failure, such as a sender without that method.
    ''' </summary>
    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceHouseKeepingFee.GotFocus, uceTravelCostShared_P.GotFocus, uneOrderAssignment_Total.GotFocus, uceUninsuredShared_R.GotFocus, uceTravelCostShared_R.GotFocus, uceUninsuredShared_P.GotFocus
        Try
            sender.SelectAll()
        Catch ex As Exception

        End Try
    End Sub
End Class
