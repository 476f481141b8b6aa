' Shows and edits one support modification record. The constructor resolves a data provider plugin
' from the registrar and fills every lookup combo box. RefreshControl later binds each control to
' the SupportModification object held by the provider's current case manager, so the lookups exist
' before any binding is made. Each mapping step clears a control's bindings before adding new
' ones, so the control can be refreshed repeatedly. The order-date picker binds only its Checked
' state; the Format and Parse handlers of that binding copy the date by hand between the picker
' and the object's ChildSupportOrderDt.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.Registrar

Public Class ucSupportModifications

#Region "Fields"
    ''' <summary>
    ''' Read from the provider on each MapScreenControls call; its SupportModificationBO supplies
    ''' the object every control binds to.
    ''' </summary>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Plugin resolved by name in the constructor; it supplies the lookup tables, the obligor and
    ''' week/month lists, and the case manager.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Target of every binding. It is replaced on each refresh, so all bindings must be rebuilt to
    ''' follow the new object.
    ''' </summary>
    Private SupportModificationBO_ As SupportModification

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If IsNothing(moDataProvider_) Then
            ' If the registrar returns Nothing, each loader call below throws a
            ' NullReferenceException on the provider.
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
        End If
        'Load Obligors for petitioner and respondent.
        LoadObligorCombo(cboCSObligor)
        ' Each obligor combo is assigned the result of its own GetObligorList call rather than one
        ' shared list.
        LoadObligorCombo(cboNewCSObligor)
        'Load County list.
        LoadCountyCombo()
        'Load Pay periods list.
        LoadPayPeriodCombo()
        'Load Week month 
        LoadWeekMonthCombo(cboSM)
        ' The four pay-type combos each get a separate GetWeekMonthType result.
        LoadWeekMonthCombo(cboCS_ArreInt)
        LoadWeekMonthCombo(cboSS_ArresInt)
        LoadWeekMonthCombo(cboOther)
        'Load Respondent insurance.

        LoadObligorCombo(cboIns_1)
        ' The insurance slots choose from the same obligor list as the order obligor combos.
        LoadObligorCombo(cboIns_2)
        'Load Case Petitione combo 
        LoadPetitionerCombo()
        'Load DES
        LoadDESCombo()
    End Sub
#End Region

    ''' <summary>
    ''' MapScreenControls must run first because it sets SupportModificationBO_, which the other two
    ''' methods read. In another order they would bind to the previous object, or to Nothing on the
    ''' first call.
    ''' </summary>
    Public Sub RefreshControl()
        MapScreenControls()
        MapCurrentSupportOrderControls()
        MapNewSupportRequestControls()

    End Sub

    ''' <summary>
    ''' Setup happens in the constructor and RefreshControl, not here.
    ''' </summary>
    Private Sub ucSupportModifications_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region "Map Screen Controls"

    Private Sub MapScreenControls()

        CaseManager_ = moDataProvider_.CaseManager
        SupportModificationBO_ = CaseManager_.SupportModificationBO
        MapExistingSupportOrderControls()
        With cboCasePetitioner
            ' Clearing first matters: adding a second binding for the same property throws an
            ' ArgumentException in WinForms.
            .DataBindings.Clear()
            ' Writes the selected row's ID value to CasePetitioner as soon as the selection
            ' changes.
            .DataBindings.Add("SelectedValue", SupportModificationBO_, "CasePetitioner", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtNotes
            .DataBindings.Clear()
            ' Uses the default OnValidation mode, so Notes changes only when the text box
            ' validates, not on every keystroke.
            .DataBindings.Add("Text", SupportModificationBO_, "Notes", False)
        End With

    End Sub

    Private Sub MapExistingSupportOrderControls()

        With cboCSObligor
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", SupportModificationBO_, "Obligor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With dtCSOrder
            .DataBindings.Clear()
            ' Only Checked is bound, to ChildSupportOrderDtExists. The binder is kept in a
            ' WithEvents field so its Format and Parse handlers run and move the date itself.
            dtCSOrderDtCheckBinder = New Binding("Checked", SupportModificationBO_, "ChildSupportOrderDtExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtCSOrderDtCheckBinder)

        End With

        With txtEnteredby
            .DataBindings.Clear()
            ' Default update mode, so EnteredBy is written on validation.
            .DataBindings.Add("Text", SupportModificationBO_, "EnteredBy", False)
        End With
        With cboCounty
            .DataBindings.Clear()
            ' Bound through Text, not SelectedValue, so County holds the displayed Description
            ' rather than the CountyID column.
            .DataBindings.Add("Text", SupportModificationBO_, "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtCaseNumber
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportModificationBO_, "CaseNumber", False)
        End With

    End Sub

    Private Sub MapCurrentSupportOrderControls()
        With cboSupAmtPayPeriod
            .DataBindings.Clear()
            ' Also bound through Text, so SupportAmtPayPeriod holds the pay period's description
            ' string, written on validation.
            .DataBindings.Add("Text", SupportModificationBO_, "SupportAmtPayPeriod", False)
        End With
        With txtSupAmtPayDay
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportModificationBO_, "SupportAmtPayDay", False)
        End With

        With cboSM
            .DataBindings.Clear()
            ' The pay-type combos bind Text, so each property stores the week/month Description,
            ' updated as the text changes.
            .DataBindings.Add("Text", SupportModificationBO_, "SposalMaint_PayType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboCS_ArreInt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportModificationBO_, "ChildSupArreInt_PayType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboSS_ArresInt
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportModificationBO_, "SpousalSupArreInt_PayType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboOther
            .DataBindings.Clear()
            .DataBindings.Add("Text", SupportModificationBO_, "Other_PayType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkMedical_MO
            ' Each of the nine coverage checkboxes maps to its own boolean and writes it on every
            ' click.
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportModificationBO_, "IsMedical_MO", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkMedical_FA
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportModificationBO_, "IsMedical_FA", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkMedical_NE
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportModificationBO_, "IsMedical_NE", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkDental_MO
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportModificationBO_, "IsDental_MO", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkDental_FA
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportModificationBO_, "IsDental_FA", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkDental_NE
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportModificationBO_, "IsDental_NE", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkVision_MO
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportModificationBO_, "IsVision_MO", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkVision_FA
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportModificationBO_, "IsVision_FA", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkVision_NE
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SupportModificationBO_, "IsVision_NE", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With SupportModificationBO_
            ' Each nested control is handed one member of the object and builds its own bindings
            ' to it.
            uccSupportAmt.MapScreenControls(.CurrSupportAmt)
            uccSM.MapScreenControls(.SposalMaint_Amt)
            ucCS_ArreInt.MapScreenControls(.ChildSupArreInt)
            uccSS_ArresInt.MapScreenControls(.SpousalSupArreInt)
            uccOther.MapScreenControls(.Other)
        End With
    End Sub

    Private Sub MapNewSupportRequestControls()

        cboNewCSObligor.DataBindings.Clear()
        ' SelectedValue receives the ObligorID of the chosen row.
        cboNewCSObligor.DataBindings.Add("SelectedValue", SupportModificationBO_, "NewObligor", False, DataSourceUpdateMode.OnPropertyChanged)

        cboIns_1.DataBindings.Clear()
        cboIns_1.DataBindings.Add("SelectedValue", SupportModificationBO_, "Ins1_Obligor", False, DataSourceUpdateMode.OnPropertyChanged)

        cboIns_2.DataBindings.Clear()
        cboIns_2.DataBindings.Add("SelectedValue", SupportModificationBO_, "Ins2_Obligor", False, DataSourceUpdateMode.OnPropertyChanged)

        chkIns_1.DataBindings.Clear()
        ' The two insurance slots each have an obligor combo, an include checkbox and three
        ' coverage checkboxes, bound to matching 1/2 properties.
        chkIns_1.DataBindings.Add("Checked", SupportModificationBO_, "IsIns1", False, DataSourceUpdateMode.OnPropertyChanged)

        chkIns_2.DataBindings.Clear()
        chkIns_2.DataBindings.Add("Checked", SupportModificationBO_, "IsIns2", False, DataSourceUpdateMode.OnPropertyChanged)

        chkMedical_1.DataBindings.Clear()
        chkMedical_1.DataBindings.Add("Checked", SupportModificationBO_, "IsMedical1", False, DataSourceUpdateMode.OnPropertyChanged)

        chkMedical_2.DataBindings.Clear()
        chkMedical_2.DataBindings.Add("Checked", SupportModificationBO_, "IsMedical2", False, DataSourceUpdateMode.OnPropertyChanged)

        chkDental_1.DataBindings.Clear()
        chkDental_1.DataBindings.Add("Checked", SupportModificationBO_, "IsDental1", False, DataSourceUpdateMode.OnPropertyChanged)

        chkDental_2.DataBindings.Clear()
        chkDental_2.DataBindings.Add("Checked", SupportModificationBO_, "IsDental2", False, DataSourceUpdateMode.OnPropertyChanged)

        chkVision_1.DataBindings.Clear()
        chkVision_1.DataBindings.Add("Checked", SupportModificationBO_, "IsVision1", False, DataSourceUpdateMode.OnPropertyChanged)

        chkVision_2.DataBindings.Clear()
        chkVision_2.DataBindings.Add("Checked", SupportModificationBO_, "IsVision2", False, DataSourceUpdateMode.OnPropertyChanged)

        uceUninsuredShared_P.DataBindings.Clear()
        ' The two uninsured-share editors bind their Value property, one for each side.
        uceUninsuredShared_P.DataBindings.Add("Value", SupportModificationBO_, "UninsShared_Pet", False, DataSourceUpdateMode.OnPropertyChanged)

        uceUninsuredShared_R.DataBindings.Clear()
        uceUninsuredShared_R.DataBindings.Add("Value", SupportModificationBO_, "UninsShared_Res", False, DataSourceUpdateMode.OnPropertyChanged)

        cboDES.DataBindings.Clear()
        cboDES.DataBindings.Add("SelectedValue", SupportModificationBO_, "DESProvEnfo", False, DataSourceUpdateMode.OnPropertyChanged)

        lblDiffereceWarning.DataBindings.Clear()
        ' The label is never edited, so this binding only moves BO text to the screen. The label
        ' refreshes when the object raises a change notification for DiffWarningText.
        lblDiffereceWarning.DataBindings.Add("Text", SupportModificationBO_, "DiffWarningText", False, DataSourceUpdateMode.OnPropertyChanged)

        uneChildSuppAmtDif.DataBindings.Clear()
        ' The difference and percentage fields are bound through Text, so they show whatever the
        ' object reports for these values.
        uneChildSuppAmtDif.DataBindings.Add("Text", SupportModificationBO_, "ChildSupAmtDif", False, DataSourceUpdateMode.OnPropertyChanged)

        unePerChange.DataBindings.Clear()
        unePerChange.DataBindings.Add("Text", SupportModificationBO_, "PerChildSupDiff", False, DataSourceUpdateMode.OnPropertyChanged)

        With SupportModificationBO_
            ' The new amount control binds itself, as the current-order amount controls do.
            uccNewSupportAmt.MapScreenControls(.NewSupporr_Amt)
        End With
    End Sub

#End Region

#Region "Data Load"
    Private Sub LoadObligorCombo(ByVal cbostrl As ComboBox)
        ' No caching or null check here: every call fetches the list again and replaces the
        ' DataSource.
        cbostrl.DataSource = moDataProvider_.GetObligorList()
        With cbostrl
            .DisplayMember = "Description"
            .ValueMember = "ObligorID"
        End With
    End Sub

    ''' <summary>
    ''' Caches the county table. A second LoadCountyCombo call does nothing once the table is
    ''' loaded.
    ''' </summary>
    Dim CountyDT_ As DataTable
    Private Sub LoadCountyCombo()

        If IsNothing(CountyDT_) Then
            CountyDT_ = moDataProvider_.GetCountyList
            ' If the provider returns Nothing, the combo stays unbound and the field stays empty,
            ' so a later call would try again.
            If Not IsNothing(CountyDT_) Then
                cboCounty.DataSource = CountyDT_
                With cboCounty
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"

                End With
            End If
        End If

    End Sub

    Dim PayPeriodDT_ As DataTable
    Private Sub LoadPayPeriodCombo()

        If IsNothing(PayPeriodDT_) Then
            ' Same caching as the county loader; ValueMember is PayPeriodID, though the binding
            ' later uses Text.
            PayPeriodDT_ = moDataProvider_.GetPayPeriodList
            If Not IsNothing(PayPeriodDT_) Then
                cboSupAmtPayPeriod.DataSource = PayPeriodDT_
                With cboSupAmtPayPeriod
                    .DisplayMember = "Description"
                    .ValueMember = "PayPeriodID"
                End With
            End If
        End If

    End Sub

    Dim YesNoDT_ As DataTable
    Private Sub LoadPetitionerCombo()

        If IsNothing(YesNoDT_) Then
            ' The yes/no table's ID column supplies the value that goes into CasePetitioner.
            YesNoDT_ = moDataProvider_.GetYesNoList
            If Not IsNothing(YesNoDT_) Then
                cboCasePetitioner.DataSource = YesNoDT_
                With cboCasePetitioner
                    .DisplayMember = "Description"
                    .ValueMember = "ID"
                End With
            End If
        End If

    End Sub

    Dim YesNOUnknownDT_ As DataTable
    Private Sub LoadDESCombo()

        If IsNothing(YesNOUnknownDT_) Then
            ' Fills the DES combo; its ID column is what the DESProvEnfo binding stores.
            YesNOUnknownDT_ = moDataProvider_.GetYesNoUnknownNAType
            If Not IsNothing(YesNOUnknownDT_) Then
                cboDES.DataSource = YesNOUnknownDT_
                With cboDES
                    .DisplayMember = "Description"
                    .ValueMember = "ID"
                End With
            End If
        End If

    End Sub

    Private Sub LoadWeekMonthCombo(ByVal cbostrl As ComboBox)
        ' A fresh week/month table is fetched for each combo passed in.
        cbostrl.DataSource = moDataProvider_.GetWeekMonthType
        With cbostrl
            .DisplayMember = "Description"
            .ValueMember = "WeekMonthID"
        End With
    End Sub

#End Region

    Private WithEvents dtCSOrderDtCheckBinder As Binding
    ''' <summary>
    ''' Runs when the binding pushes ChildSupportOrderDtExists to the picker. It ignores e and sets
    ''' Value directly: the stored date if one exists, otherwise today. For example, a record with
    ''' no order date shows today's date, unchecked.
    ''' </summary>
    Private Sub dtCSOrderDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtCSOrderDtCheckBinder.Format
        If SupportModificationBO_.ChildSupportOrderDtExists Then
            ' CDate parses the stored value using the current culture, matching the short-date
            ' string that Parse writes.
            dtCSOrder.Value = CDate(SupportModificationBO_.ChildSupportOrderDt)
        Else
            dtCSOrder.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the binding writes Checked back to the object. It stores the picker's date as a
    ''' short date string, or Date.MinValue's short date (for example "1/1/0001" under en-US) when
    ''' the picker is unchecked.
    ''' </summary>
    Private Sub dtCSOrderDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtCSOrderDtCheckBinder.Parse
        If dtCSOrder.Checked Then
            SupportModificationBO_.ChildSupportOrderDt = dtCSOrder.Value.ToShortDateString
        Else
            SupportModificationBO_.ChildSupportOrderDt = Date.MinValue.ToShortDateString
        End If
    End Sub


End Class
