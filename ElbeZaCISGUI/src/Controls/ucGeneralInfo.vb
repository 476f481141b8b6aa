' Shows and edits the general details of the current case: docket and attorney data, venue
' address, marriage facts, key dates, trial and settlement dates, and the issues in dispute. The
' constructor gets a data provider from the plugin registrar and fills the lookup combo boxes.
' Each refresh then fetches the provider's current CaseManager and rebinds every control to the
' business objects it exposes. A refresh runs when RefreshControl is called or when
' IsControlActive is set to True. Each optional date uses a DateTimePicker whose Checked box is
' bound to an exists flag, while Format and Parse handlers copy the date itself between the picker
' and the business object.
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.Registrar

Namespace Controls
''' <summary>
''' Implements ICISControl so a host can ask it to rebind to the current case through
''' RefreshControl.
''' </summary>
Public Class ucGeneralInfo : Implements ICISControl

#Region " Variables Declaration "
    ''' <summary>
    ''' Starts as False. The IsControlActive setter triggers a refresh on every assignment of True.
    ''' </summary>
    Private IsControlActive_ As Boolean = False
    ''' <summary>
    ''' Resolved in the constructor and used by every lookup loader, and by each refresh to reach
    ''' the current CaseManager.
    ''' </summary>
    Dim moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Replaced on every refresh and may become Nothing, in which case MapScreenControls stops
    ''' before touching any binding.
    ''' </summary>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Each Map method assigns its business object field before it builds its bindings, because the
    ''' Format and Parse handlers below read and write these fields directly.
    ''' </summary>
    Private WithEvents grpAttorneyBO_ As grpAttorney
    Private WithEvents GeneralInfoBO_ As GeneralInfo
    Private WithEvents Dates_ As Dates
    Private WithEvents PartA_BO_ As PartA
    Private WithEvents IssuesInDispute_ As IssuesInDispute

    ''' <summary>
    ''' Lookup tables behind the combo boxes. The three county combos each keep their own table,
    ''' because combos bound to the same DataSource object in one BindingContext move their
    ''' selections together.
    ''' </summary>
    Dim CountyDT_, MarriageCountyDT_, VenueCountyDT_, AttForDT_, TitleDT_, ResidenceOccupiedDT_, CaseVenueDT_, MarriageTypeDT_, MarriageStateDT_ As DataTable

#End Region

    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If moDataProvider_ Is Nothing Then
            ' The provider is looked up by name through the registrar and cast to IDataProvider.
            ' The combos are filled here, before any refresh, so the SelectedValue bindings
            ' created later can match values against each combo's ValueMember column.
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            LoadMarriageTypeCombo()
            LoadResidenceOccupiedByCombo()
            LoadMarriageCountyCombo()
            LoadVenueCountyCombo()
            LoadMarriageStateCombo()
            LoadCountyCombo()
            LoadAttorneyForCombo()
            LoadPlaintiffIsCombo()
            LoadCaseVenueCombo()
        End If

    End Sub

#Region " Properties "

    ''' <summary>
    ''' Setting True rebinds to the current case every time, even when the flag is already True.
    ''' Setting False just stores the flag and leaves the existing bindings attached.
    ''' </summary>
    Public Property IsControlActive() As Boolean
        Get
            Return IsControlActive_
        End Get
        Set(ByVal Value As Boolean)
            IsControlActive_ = Value

            If IsControlActive_ Then
                RefreshControl()
            End If
        End Set
    End Property

#End Region

#Region " Methodes "

    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()

        ' Fetched again on each refresh, so a case opened or switched since the last refresh is
        ' picked up.
        CaseManager_ = moDataProvider_.CaseManager

        ' With no case loaded, the controls keep the bindings from the previous refresh.
        If CaseManager_ Is Nothing Then
            Exit Sub
        End If

        ' Each mapper stores its business object in a field and then clears and re-adds the
        ' bindings of its own controls. The four groups do not depend on each other's results.
        MapGrpAttorneyScreenControls()

        MapDatesControls()

        MapGeneralInfoControl()

        MapIssuesInDispute()

    End Sub

    Private Sub MapDatesControls()

        ' Dates_ must be set before the Binding objects are created, because adding a binding can
        ' fire Format right away, and that handler reads Dates_.
        Dates_ = CaseManager_.PartA.Dates

        With dtpMarriageDate
            ' Clearing first is what makes repeated refreshes work, since WinForms throws when a
            ' second binding is added for the same control property.
            .DataBindings.Clear()

            ' Only the Checked box is bound, to the exists flag. The date itself travels through
            ' this binder's Format and Parse handlers, and assigning a new Binding to the
            ' WithEvents field moves those Handles clauses onto it.
            dtMarriageDtCheckBinder = New Binding("Checked", Dates_, "MarriageDateExists")
            .DataBindings.Add(dtMarriageDtCheckBinder)

        End With

        With dtpComplaintDate
            .DataBindings.Clear()

            dtComplaintDtCheckBinder = New Binding("Checked", Dates_, "ComplaintDateExists")
            .DataBindings.Add(dtComplaintDtCheckBinder)

        End With

        With dtpSeparationDate
            .DataBindings.Clear()

            dtSeparationDtCheckBinder = New Binding("Checked", Dates_, "SeparationDateExists")
            .DataBindings.Add(dtSeparationDtCheckBinder)

        End With

        With dtpDivorceDate
            .DataBindings.Clear()

            dtDivorceDtCheckBinder = New Binding("Checked", Dates_, "DivorceDateExists")
            .DataBindings.Add(dtDivorceDtCheckBinder)
        End With

    End Sub

    Private Sub MapGrpAttorneyScreenControls()

        grpAttorneyBO_ = CaseManager_.GroupAttorney

        ' dtFileOpentDt shows the date-prepared value of the attorney group object. It works like
        ' the case dates, except that DatePrepared is a Date rather than text.
        With dtFileOpentDt
            .DataBindings.Clear()
            dtPreparedDtCheckBinder = New Binding("Checked", grpAttorneyBO_, "DatePreparedExists")
            .DataBindings.Add(dtPreparedDtCheckBinder)

        End With

        With txtDocketNo
            .DataBindings.Clear()
            ' Uses the default update mode, so DocketNo is written when the textbox validates,
            ' unlike the combos below, which write on each change.
            .DataBindings.Add("Text", grpAttorneyBO_, "DocketNo")
        End With


        With cboAttorneyFor
            .DataBindings.Clear()
            ' SelectedValue carries the AttorneyForID column of the chosen row, because
            ' LoadAttorneyForCombo set that column as the ValueMember.
            .DataBindings.Add("SelectedValue", grpAttorneyBO_, "AttorneyFor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboCounty
            .DataBindings.Clear()
            ' County and venue are stored on AttorneyInfoBO, not on the attorney group object that
            ' holds the other fields in this method.
            .DataBindings.Add("SelectedValue", CaseManager_.AttorneyInfoBO, "CaseCounty", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboCaseVenue
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseManager_.AttorneyInfoBO, "CaseVenue", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboPlaintiffIs
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpAttorneyBO_, "PlaintiffIs", False, DataSourceUpdateMode.OnPropertyChanged)

        End With
        'Venue
        With txtCVAddress1
            .DataBindings.Clear()
            ' The venue address fields bind to the nested CaseVenueAddress object, so each refresh
            ' picks up whichever address object AttorneyInfoBO holds at that moment.
            .DataBindings.Add("Text", CaseManager_.AttorneyInfoBO.CaseVenueAddress, "Address1")

        End With

        With txtCVState
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.AttorneyInfoBO.CaseVenueAddress, "State")
        End With

        With txtCVCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.AttorneyInfoBO.CaseVenueAddress, "City")
        End With

        With mskCVZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.AttorneyInfoBO.CaseVenueAddress, "Zip")
        End With

        With cboVenueCounty
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseManager_.AttorneyInfoBO, "CaseVenueCounty", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapGeneralInfoControl()
        GeneralInfoBO_ = CaseManager_.GeneralInfoBO

        With txtFileNoCaseName
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "CaseName")
        End With

        With txtCaseNumber
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "InternalCaseName")

        End With

        With txtMarriageCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "MarriageCity")
        End With

        With mskMarriageZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "MarriageZip")
        End With

        With cboMarriageCounty
            .DataBindings.Clear()
            ' Bound on Text rather than SelectedValue, so MarriageCounty receives the displayed
            ' county text, not its CountyID. cboMarriageState below does the same with the state
            ' text.
            .DataBindings.Add("Text", GeneralInfoBO_, "MarriageCounty", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboMarriageState
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "MarriageState")
        End With

        With cboMarriageType
            .DataBindings.Clear()
            ' These two combos bind SelectedValue, so the business object holds the ID column that
            ' the matching loader set as ValueMember.
            .DataBindings.Add("SelectedValue", GeneralInfoBO_, "MarriageType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboOccupiedBy
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", GeneralInfoBO_, "ResidenceOccupiedBy", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With dtTrial
            .DataBindings.Clear()

            ' Trial and settlement dates live on GeneralInfoBO_ rather than Dates_, so their
            ' handlers depend on GeneralInfoBO_ being assigned at the top of this method.
            dtTrialDtCheckBinder = New Binding("Checked", GeneralInfoBO_, "TrialDtExists")
            .DataBindings.Add(dtTrialDtCheckBinder)
        End With

        With dtpSettlementDate
            .DataBindings.Clear()

            dtSettlementAgreementCheckBinder = New Binding("Checked", GeneralInfoBO_, "SettlementAgreementDtExists")
            .DataBindings.Add(dtSettlementAgreementCheckBinder)
        End With

        With txtReliefReq
            .DataBindings.Clear()
            ' With OnPropertyChanged, relief and notes text is written back as each edit changes
            ' the Text property.
            .DataBindings.Add("Text", GeneralInfoBO_, "ReliefRequested", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtlNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapIssuesInDispute()
        IssuesInDispute_ = CaseManager_.PartA.IssuesInDispute

        ' Each issue checkbox writes its flag as soon as it is ticked or cleared.
        With chkCauseOfAction
            .DataBindings.Clear()
            .DataBindings.Add("Checked", IssuesInDispute_, "CauseOfAction", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkCustody
            .DataBindings.Clear()
            .DataBindings.Add("Checked", IssuesInDispute_, "Custody", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkParentingTime
            .DataBindings.Clear()
            .DataBindings.Add("Checked", IssuesInDispute_, "ParentingTime", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkAlimony
            .DataBindings.Clear()
            .DataBindings.Add("Checked", IssuesInDispute_, "Alimony", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkChildSupport
            .DataBindings.Clear()
            .DataBindings.Add("Checked", IssuesInDispute_, "ChildSupport", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkEquitableDistribution
            .DataBindings.Clear()
            .DataBindings.Add("Checked", IssuesInDispute_, "EquitableDistribution", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkCounselFees
            .DataBindings.Clear()
            .DataBindings.Add("Checked", IssuesInDispute_, "CounselFees", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkOther
            .DataBindings.Clear()
            .DataBindings.Add("Checked", IssuesInDispute_, "Other", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtOther
            .DataBindings.Clear()
            ' OtherDesc uses the default update mode and is written when the textbox validates.
            .DataBindings.Add("Text", IssuesInDispute_, "OtherDesc")

        End With
        ' Applied directly because CheckedChanged fires only when the value changes. When the
        ' bound flag equals the box's current state, the handler would not run, and txtOther would
        ' keep its earlier Enabled value.
        txtOther.Enabled = chkOther.Checked
    End Sub

    ''' <summary>
    ''' Keeps the description box enabled only while Other is ticked, whether the change comes from
    ''' a click or from a binding push.
    ''' </summary>
    Private Sub chkOther_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOther.CheckedChanged
        txtOther.Enabled = chkOther.Checked
    End Sub

    Private Sub LoadCountyCombo()
        ' Once a table is returned, later calls skip the query. A Nothing result leaves the combo
        ' without a DataSource and lets a later call try again.
        If CountyDT_ Is Nothing Then
            CountyDT_ = moDataProvider_.GetCountyList()
            If Not CountyDT_ Is Nothing Then
                With cboCounty
                    .DataSource = CountyDT_
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadMarriageCountyCombo()
        If MarriageCountyDT_ Is Nothing Then
            MarriageCountyDT_ = moDataProvider_.GetCountyList()
            If Not MarriageCountyDT_ Is Nothing Then
                With cboMarriageCounty
                    .DataSource = MarriageCountyDT_
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadVenueCountyCombo()
        If VenueCountyDT_ Is Nothing Then
            VenueCountyDT_ = moDataProvider_.GetCountyList()
            If Not VenueCountyDT_ Is Nothing Then
                With cboVenueCounty
                    .DataSource = VenueCountyDT_
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadMarriageStateCombo()
        If MarriageStateDT_ Is Nothing Then
            ' ValueMember is StateID, although MapGeneralInfoControl binds this combo's Text.
            MarriageStateDT_ = moDataProvider_.GetStateList()
            If Not MarriageStateDT_ Is Nothing Then
                With cboMarriageState
                    .DataSource = MarriageStateDT_
                    .DisplayMember = "Description"
                    .ValueMember = "StateID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadAttorneyForCombo()
        If AttForDT_ Is Nothing Then
            AttForDT_ = moDataProvider_.GetAttorneyForList()
            If Not AttForDT_ Is Nothing Then
                With cboAttorneyFor
                    .DataSource = AttForDT_
                    .DisplayMember = "Description"
                    .ValueMember = "AttorneyForID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadPlaintiffIsCombo()
        If TitleDT_ Is Nothing Then
            ' The Plaintiff_IsID column becomes the SelectedValue that is stored in PlaintiffIs.
            TitleDT_ = moDataProvider_.GetPlaintiff_IsList()
            If Not TitleDT_ Is Nothing Then
                With cboPlaintiffIs
                    .DataSource = TitleDT_
                    .DisplayMember = "Description"
                    .ValueMember = "Plaintiff_IsID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadMarriageTypeCombo()
        ' Unlike the guarded loaders above, this loader and the next two fetch again on every
        ' call. The constructor calls each of them once.
        MarriageTypeDT_ = moDataProvider_.GetMarriageType()
        If Not MarriageTypeDT_ Is Nothing Then
            With cboMarriageType
                .DataSource = MarriageTypeDT_
                .DisplayMember = "Description"
                .ValueMember = "ID"
            End With
        End If
    End Sub

    Private Sub LoadResidenceOccupiedByCombo()
        ResidenceOccupiedDT_ = moDataProvider_.GetResidenceOccupiedList()
        If Not ResidenceOccupiedDT_ Is Nothing Then

            With cboOccupiedBy
                .DataSource = ResidenceOccupiedDT_
                .DisplayMember = "Description"
                .ValueMember = "ResidenceOccupiedID"
            End With

        End If
    End Sub

    Private Sub LoadCaseVenueCombo()

        CaseVenueDT_ = moDataProvider_.GetCaseVenueList()
        If Not CaseVenueDT_ Is Nothing Then
            With cboCaseVenue
                .DataSource = CaseVenueDT_
                .DisplayMember = "Description"
                .ValueMember = "ID"
            End With
        End If

    End Sub

#End Region

#Region " DateTimePickers Binging "
    ''' <summary>
    ''' Binding objects are kept in WithEvents fields so their events can be handled. Format runs
    ''' when the exists flag is pushed into Checked and sets the picker's date. Parse runs when
    ''' Checked is written back and stores the date.
    ''' </summary>
    Private WithEvents dtPreparedDtCheckBinder As Binding
    Private Sub dtPreparedDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPreparedDtCheckBinder.Format
        ' e.Value is left untouched, so Checked still receives DatePreparedExists. The handler
        ' only chooses which date the picker shows, falling back to today when none exists.
        If grpAttorneyBO_.DatePreparedExists Then
            dtFileOpentDt.Value = grpAttorneyBO_.DatePrepared
        Else
            dtFileOpentDt.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    Private Sub dtPreparedDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPreparedDtCheckBinder.Parse
        If dtFileOpentDt.Checked Then
            ' The short-date string round trip drops the time of day, formatting and parsing with
            ' the current culture. For example, a picker value at 14:30 becomes the same day at
            ' 00:00.
            grpAttorneyBO_.DatePrepared = CDate(dtFileOpentDt.Value.ToShortDateString)
        Else
            ' CDate(Nothing) is the default Date, 1 January of year 1 at midnight. Passing it
            ' through the short-date string keeps that value, and it is what is stored when the
            ' box is cleared.
            grpAttorneyBO_.DatePrepared = CDate(CDate(Nothing).ToShortDateString)
        End If
    End Sub

    Private WithEvents dtMarriageDtCheckBinder As Binding
    Private Sub dtMarriageDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMarriageDtCheckBinder.Format
        ' Dates_ holds its dates as text, so CDate parses them with the current culture, the same
        ' culture ToShortDateString used when Parse wrote them.
        If Dates_.MarriageDateExists Then
            dtpMarriageDate.Value = CDate(Dates_.MarriageDate)
        Else
            dtpMarriageDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    Private Sub dtMarriageDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMarriageDtCheckBinder.Parse
        If dtpMarriageDate.Checked Then
            ' Stores the picker's short-date text, so the time of day is dropped.
            Dates_.MarriageDate = dtpMarriageDate.Value.ToShortDateString
        Else
            ' A cleared box stores the short-date text of the default Date, not an empty string.
            Dates_.MarriageDate = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' The complaint, separation and divorce dates below follow the same Format and Parse pattern
    ''' as the marriage date, each with its own exists flag and text property on Dates_.
    ''' </summary>
    Private WithEvents dtComplaintDtCheckBinder As Binding
    Private Sub dtComplaintDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtComplaintDtCheckBinder.Format
        If Dates_.ComplaintDateExists Then
            dtpComplaintDate.Value = CDate(Dates_.ComplaintDate)
        Else
            dtpComplaintDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    Private Sub dtComplaintDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtComplaintDtCheckBinder.Parse
        If dtpComplaintDate.Checked Then
            Dates_.ComplaintDate = dtpComplaintDate.Value.ToShortDateString
        Else
            Dates_.ComplaintDate = CDate(Nothing).ToShortDateString
        End If

    End Sub

    Private WithEvents dtSeparationDtCheckBinder As Binding
    Private Sub dtSeparationDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSeparationDtCheckBinder.Format
        If Dates_.SeparationDateExists Then
            dtpSeparationDate.Value = CDate(Dates_.SeparationDate)
        Else
            dtpSeparationDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    Private Sub dtSeparationDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSeparationDtCheckBinder.Parse
        If dtpSeparationDate.Checked Then

            Dates_.SeparationDate = dtpSeparationDate.Value.ToShortDateString
        Else
            Dates_.SeparationDate = CDate(Nothing).ToShortDateString
        End If
    End Sub

    Private WithEvents dtDivorceDtCheckBinder As Binding
    Private Sub dtDivorceDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDivorceDtCheckBinder.Format
        If Dates_.DivorceDateExists Then
            dtpDivorceDate.Value = CDate(Dates_.DivorceDate)
        Else
            dtpDivorceDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    Private Sub dtDivorceDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDivorceDtCheckBinder.Parse
        If dtpDivorceDate.Checked Then
            Dates_.DivorceDate = dtpDivorceDate.Value.ToShortDateString
        Else
            Dates_.DivorceDate = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' The trial and settlement dates follow the same pattern but read and write GeneralInfoBO_,
    ''' whose trial text property is TrialdDate.
    ''' </summary>
    Private WithEvents dtTrialDtCheckBinder As Binding
    Private Sub dtTrialDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtTrialDtCheckBinder.Format
        If GeneralInfoBO_.TrialDtExists Then
            dtTrial.Value = CDate(GeneralInfoBO_.TrialdDate)
        Else
            dtTrial.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    Private Sub dtTrialDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtTrialDtCheckBinder.Parse
        If dtTrial.Checked Then

            GeneralInfoBO_.TrialdDate = dtTrial.Value.ToShortDateString
        Else
            GeneralInfoBO_.TrialdDate = CDate(Nothing).ToShortDateString
        End If

    End Sub

    Private WithEvents dtSettlementAgreementCheckBinder As Binding
    Private Sub dtSettlementAgreementCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSettlementAgreementCheckBinder.Format
        If GeneralInfoBO_.SettlementAgreementDtExists Then
            dtpSettlementDate.Value = CDate(GeneralInfoBO_.SettlementAgreementDate)
        Else
            dtpSettlementDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Parse fires when this binder writes Checked back, which happens when the picker validates,
    ''' because the Binding constructor leaves the default update mode in place.
    ''' </summary>
    Private Sub dtSettlementAgreementCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSettlementAgreementCheckBinder.Parse
        If dtpSettlementDate.Checked Then

            GeneralInfoBO_.SettlementAgreementDate = dtpSettlementDate.Value.ToShortDateString
        Else
            GeneralInfoBO_.SettlementAgreementDate = CDate(Nothing).ToShortDateString
        End If
    End Sub

#End Region

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
End Namespace
