' A Windows Forms user control that edits one case's general details. It links text boxes, check
' boxes, combo boxes and date pickers to business objects taken from the data provider's case
' manager. PartA_Load obtains the data provider, and RefreshControl (the ICISControl entry point)
' then rebinds every field, refreshes both children sub-controls and updates the end-note button
' icon. Every mapping routine clears a control's bindings before adding new ones, so
' RefreshControl can be called repeatedly. For the date pickers, only the Checked state is bound;
' the Binding objects' Format and Parse handlers move the actual date values between the pickers
' and the business objects.
Imports ElbeZa.CIS.Data

Namespace Controls
Partial Public Class PartA
    Implements ICISControl

#Region " Variable declaration "

    ''' <summary>
    ''' Business objects the screen binds to. Each one is replaced from CaseManager_ during the
    ''' mapping routines, so after a refresh they point at the current case's objects.
    ''' </summary>
    Private WithEvents grpAttorney_ As ElbeZa.CIS.BO.grpAttorney
    Private WithEvents AttorneyInfoBO_ As ElbeZa.CIS.BO.AttorneyInfo
    Private WithEvents PartA_BO_ As ElbeZa.CIS.BO.PartA
    Private WithEvents Dates_ As ElbeZa.CIS.BO.Dates
    Private WithEvents IssuesInDispute_ As ElbeZa.CIS.BO.IssuesInDispute
    Private WithEvents DefendantInfoBO_ As ElbeZa.CIS.BO.DefendantInfo
    Private WithEvents PlaintiffInfoBO_ As ElbeZa.CIS.BO.PlaintiffInfo
    Private WithEvents GeneralInfoBO_ As ElbeZa.CIS.BO.GeneralInfo
    ''' <summary>
    ''' Children sub-controls, one per party. They are created once in the constructor and placed
    ''' inside their panels.
    ''' </summary>
    Private WithEvents ThisPartyCtrl_ As ucChildren
    Private WithEvents OtherPartyCtrl_ As ucChildren

    ''' <summary>
    ''' Set lazily in PartA_Load. MapScreenControls dereferences it without a check, so the control
    ''' must be loaded before RefreshControl runs.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Read again from the provider on every MapScreenControls call. A value of Nothing means no
    ''' case is available; RefreshButtonImage tests for that.
    ''' </summary>
    Private CaseManager_ As BO.CaseManager

    ''' <summary>
    ''' Lookup tables for the three combo boxes. Each is fetched only once while it is Nothing. If
    ''' the provider returns Nothing, the table stays Nothing, so the fetch is tried again on the
    ''' next refresh.
    ''' </summary>
    Private AttForDT_ As DataTable
    Private TitleDT_ As DataTable
    Private CountyDT_ As DataTable

#End Region

#Region " Ctor's "

    '''<summary>
    ''' initializes a new instance of the class
    '''</summary>
    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        InitThisPartyChildrenControl()
        ' Both children controls exist before the first RefreshControl, which calls RefreshControl
        ' on them without a null check.
        InitOtherPartyChildrenControl()
    End Sub

#End Region

#Region " ICISControl Implementation "

    ''' <summary>
    ''' MapScreenControls may return early when there is no case manager, but the children controls
    ''' are still refreshed. SetImages then leaves the button image unchanged, because CaseManager_
    ''' is Nothing.
    ''' </summary>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        MapScreenControls()
        ThisPartyCtrl_.RefreshControl()
        OtherPartyCtrl_.RefreshControl()
        SetImages()
    End Sub

#End Region

#Region " Internal Procedures "
    ''' <summary>
    ''' Removes any previous instance before adding the new one, so the panel ends up with a single
    ''' children control. Dock Fill plus BringToFront makes it cover the whole panel above any
    ''' sibling controls.
    ''' </summary>
    Private Sub InitThisPartyChildrenControl()

        If pnlYourPartyChildrenInfo.Controls.Contains(ThisPartyCtrl_) Then
            pnlYourPartyChildrenInfo.Controls.Remove(ThisPartyCtrl_)
        End If

        ' The ChildParty value tells the sub-control which party's children it shows.
        ThisPartyCtrl_ = New ucChildren(Common.ChildParty.You)
        pnlYourPartyChildrenInfo.Controls.Add(ThisPartyCtrl_)

        With ThisPartyCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Mirrors InitThisPartyChildrenControl for the other party's panel.
    ''' </summary>
    Private Sub InitOtherPartyChildrenControl()

        If pnlOtherPartyChildrenInfo.Controls.Contains(OtherPartyCtrl_) Then
            pnlOtherPartyChildrenInfo.Controls.Remove(OtherPartyCtrl_)
        End If

        OtherPartyCtrl_ = New ucChildren(Common.ChildParty.Other)
        pnlOtherPartyChildrenInfo.Controls.Add(OtherPartyCtrl_)

        With OtherPartyCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' When the provider has no case manager, this exits before touching any binding, so controls
    ''' keep whatever bindings they had from the previous refresh.
    ''' </summary>
    Private Sub MapScreenControls()
        CaseManager_ = moDataProvider_.CaseManager
        If CaseManager_ Is Nothing Then Exit Sub

        ' These three fields are assigned here because MapDefendantAddress and MapPlaintiffAddress
        ' read the fields rather than CaseManager_.
        PartA_BO_ = CaseManager_.PartA
        DefendantInfoBO_ = CaseManager_.DefendantInfoBO
        PlaintiffInfoBO_ = CaseManager_.PlaintiffInfoBO

        With txtNotes
            ' WinForms throws if two bindings target the same control property, so the existing
            ' binding is cleared before the new one is added. The same clear-then-add pattern
            ' repeats for every bound control below.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartA_BO_, "Notes")
        End With

        ' The attorney group loads the combo data sources before the other groups bind anything.
        ' The order of the remaining calls only matters in that MapDatesControls and
        ' MapIssuesInDispute read CaseManager_.PartA themselves.
        MapGrpAttorneyScreenControls()
        MapDatesControls()
        MapIssuesInDispute()
        MapDefendantAddress()
        MapPlaintiffAddress()
        MapGeneralInfoControls()
    End Sub

    ''' <summary>
    ''' The ValueMember column AttorneyForID is the value the SelectedValue binding writes into
    ''' grpAttorney_.AttorneyFor. DataSource is assigned before DisplayMember and ValueMember.
    ''' </summary>
    Private Sub LoadAttorneyForCombo()
        If AttForDT_ Is Nothing Then
            AttForDT_ = moDataProvider_.GetAttorneyForList()
            If Not AttForDT_ Is Nothing Then
                cboAttorneyFor.DataSource = AttForDT_
                With cboAttorneyFor
                    .DisplayMember = "Description"
                    .ValueMember = "AttorneyForID"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same caching pattern. Plaintiff_IsID values flow into grpAttorney_.PlaintiffIs.
    ''' </summary>
    Private Sub LoadPlaintiffIsCombo()
        If TitleDT_ Is Nothing Then
            TitleDT_ = moDataProvider_.GetPlaintiff_IsList()
            If Not TitleDT_ Is Nothing Then
                cboPlaintiffIs.DataSource = TitleDT_
                With cboPlaintiffIs
                    .DisplayMember = "Description"
                    .ValueMember = "Plaintiff_IsID"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same caching pattern. CountyID values flow into AttorneyInfoBO_.CaseCounty.
    ''' </summary>
    Private Sub LoadCountyCombo()
        If CountyDT_ Is Nothing Then
            CountyDT_ = moDataProvider_.GetCountyList()
            If Not CountyDT_ Is Nothing Then
                cboCounty.DataSource = CountyDT_
                With cboCounty
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' The combo boxes are filled before their SelectedValue bindings are added, so each binding
    ''' resolves against a populated list with ValueMember set. Address fields bind to the nested
    ''' Address object, not to AttorneyInfoBO_ itself.
    ''' </summary>
    Private Sub MapGrpAttorneyScreenControls()
        grpAttorney_ = CaseManager_.GroupAttorney
        AttorneyInfoBO_ = CaseManager_.AttorneyInfoBO

        LoadAttorneyForCombo()
        LoadPlaintiffIsCombo()
        LoadCountyCombo()

        With txtAttorneyName
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Name1")
        End With

        With txtAttorneyAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "Address1")
        End With

        With txtAttorneyCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "City")
        End With

        With txtAttorneyState
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "State")
        End With

        With mskAttorneyZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "Zip")
        End With

        With txtPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Phone")
        End With

        With txtFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Fax")
        End With

        With txtDocketNo
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpAttorney_, "DocketNo")
        End With

        With cboAttorneyFor
            .DataBindings.Clear()
            ' OnPropertyChanged writes the selection to the business object as soon as it changes,
            ' instead of waiting for the combo to lose focus and validate. Formatting is turned
            ' off.
            .DataBindings.Add("SelectedValue", grpAttorney_, "AttorneyFor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboCounty
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", AttorneyInfoBO_, "CaseCounty", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboPlaintiffIs
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpAttorney_, "PlaintiffIs", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    ''' <summary>
    ''' Only each picker's Checked state is bound, to an Exists flag. Each Binding is stored in a
    ''' WithEvents field, so its Format and Parse handlers fire and move the date value itself. A
    ''' new Binding is created on every refresh. Assigning it to the field detaches the handlers
    ''' from the previous Binding and attaches them to the new one.
    ''' </summary>
    Private Sub MapDatesControls()
        Dates_ = CaseManager_.PartA.Dates

        With dtpSettlementDate
            .DataBindings.Clear()
            dtSettleDtCheckBinder = New Binding("Checked", Dates_, "SettlementDateExists")
            .DataBindings.Add(dtSettleDtCheckBinder)
        End With
        With dtpDivorceDate
            .DataBindings.Clear()
            dtDivorceDtCheckBinder = New Binding("Checked", Dates_, "DivorceDateExists")
            .DataBindings.Add(dtDivorceDtCheckBinder)
        End With
        With dtpMarriageDate
            .DataBindings.Clear()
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
        With dtpHusbandBirthdate
            .DataBindings.Clear()
            ' Birth dates bind directly to CaseManager_'s defendant and plaintiff objects: the
            ' husband picker to the defendant, the wife picker to the plaintiff.
            dtHusbandBirthDtCheckBinder = New Binding("Checked", CaseManager_.DefendantInfoBO, "BirthDateExists")
            .DataBindings.Add(dtHusbandBirthDtCheckBinder)
        End With
        With dtpWifeBirthdate
            .DataBindings.Clear()
            dtWifeBirthDtCheckBinder = New Binding("Checked", CaseManager_.PlaintiffInfoBO, "BirthDateExists")
            .DataBindings.Add(dtWifeBirthDtCheckBinder)
        End With

        With txtPriorStatementsDates
            .DataBindings.Clear()
            .DataBindings.Add("Text", Dates_, "PriorStatementDates")
        End With
    End Sub

    ''' <summary>
    ''' Binds the dispute check boxes. All of them except the text box use OnPropertyChanged, so a
    ''' tick reaches IssuesInDispute_ immediately.
    ''' </summary>
    Private Sub MapIssuesInDispute()
        IssuesInDispute_ = CaseManager_.PartA.IssuesInDispute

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

        With chkAgreementYes
            .DataBindings.Clear()
            ' Yes and No are bound to two separate properties of AgreementExists. Whether ticking
            ' one clears the other depends on that object, not on this control.
            .DataBindings.Add("Checked", IssuesInDispute_.AgreementExists, "Yes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkAgreementNo
            .DataBindings.Clear()
            .DataBindings.Add("Checked", IssuesInDispute_.AgreementExists, "No", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtOther
            .DataBindings.Clear()
            .DataBindings.Add("Text", IssuesInDispute_, "OtherDesc")
        End With

        ' Binding may leave Checked unchanged, in which case CheckedChanged does not fire. This
        ' line syncs txtOther with the bound value either way.
        txtOther.Enabled = chkOther.Checked
    End Sub

    ''' <summary>
    ''' The husband controls show the defendant's data: Name1 is the first name, MiddleInitial the
    ''' middle field and Name2 the last name. Address parts come from the nested Address object.
    ''' </summary>
    Private Sub MapDefendantAddress()

        With txtHusband_FirstName
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantInfoBO_, "Name1")
        End With

        With txtHusband_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantInfoBO_, "MiddleInitial")
        End With

        With txtHusband_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantInfoBO_, "Name2")
        End With

        With txtHusbandAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantInfoBO_.Address, "Address1")
        End With

        With txtHusbandCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantInfoBO_.Address, "City")
        End With

        With txtHusbandState
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantInfoBO_.Address, "State")
        End With

        With mskHusbandZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantInfoBO_.Address, "Zip")
        End With

    End Sub

    ''' <summary>
    ''' The wife and other-party address controls show the plaintiff's data, using the same property
    ''' layout as the defendant mapping.
    ''' </summary>
    Private Sub MapPlaintiffAddress()

        With txtWife_FirstName
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Name1")
        End With

        With txtWife_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "MiddleInitial")
        End With

        With txtWife_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Name2")
        End With

        With txtOtherPartyAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.Address, "Address1")
        End With

        With txtOtherPartyCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.Address, "City")
        End With

        With txtOtherPartyState
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.Address, "State")
        End With

        With mskOtherPartyZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.Address, "Zip")
        End With

    End Sub

    ''' <summary>
    ''' Only the case name is bound from the general info object.
    ''' </summary>
    Private Sub MapGeneralInfoControls()
        GeneralInfoBO_ = CaseManager_.GeneralInfoBO
        With txtFileNoCaseName
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "CaseName")
        End With
    End Sub

    ''' <summary>
    ''' Looks up the data provider plugin by name through the registrar and casts it to
    ''' IDataProvider. The If guard keeps a provider that was already set.
    ''' </summary>
    Private Sub PartA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
        End If
    End Sub

    ''' <summary>
    ''' txtOther is editable only while chkOther is ticked. The same rule is applied once at the end
    ''' of MapIssuesInDispute.
    ''' </summary>
    Private Sub chkOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOther.CheckedChanged
        txtOther.Enabled = chkOther.Checked
    End Sub

    ''' <summary>
    ''' Runs when the binding pushes SettlementDateExists to the picker. It ignores e and sets Value
    ''' directly: the stored date when the flag is true, otherwise today. That way an unchecked
    ''' picker opens on today's date rather than an empty or minimum value. The string assigned in
    ''' the Else branch is converted implicitly back to Date.
    ''' </summary>
    Private Sub dtSettleDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSettleDtCheckBinder.Format
        If Dates_.SettlementDateExists Then
            dtpSettlementDate.Value = CType(Dates_.SettlementDate, Date)
        Else
            dtpSettlementDate.Value = Date.Today.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Runs when the picker's Checked state is written back. A checked picker stores its date as a
    ''' short date string. An unchecked picker stores Date.MinValue's short date string, which is
    ''' the value this control writes for "no date".
    ''' </summary>
    Private Sub dtSettleDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSettleDtCheckBinder.Parse
        If dtpSettlementDate.Checked Then
            Dates_.SettlementDate = dtpSettlementDate.Value.ToShortDateString
        Else
            Dates_.SettlementDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Same Format rule as the settlement date, applied to the divorce date.
    ''' </summary>
    Private Sub dtDivorceDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDivorceDtCheckBinder.Format
        If Dates_.DivorceDateExists Then
            dtpDivorceDate.Value = CType(Dates_.DivorceDate, Date)
        Else
            dtpDivorceDate.Value = Date.Today.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Same Parse rule as the settlement date: Date.MinValue's string when the picker is unchecked.
    ''' </summary>
    Private Sub dtDivorceDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDivorceDtCheckBinder.Parse
        If dtpDivorceDate.Checked Then
            Dates_.DivorceDate = dtpDivorceDate.Value.ToShortDateString
        Else
            Dates_.DivorceDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Same Format rule, applied to the marriage date.
    ''' </summary>
    Private Sub dtMarriageDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMarriageDtCheckBinder.Format
        If Dates_.MarriageDateExists Then
            dtpMarriageDate.Value = CType(Dates_.MarriageDate, Date)
        Else
            dtpMarriageDate.Value = Date.Today.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Same Parse rule, applied to the marriage date.
    ''' </summary>
    Private Sub dtMarriageDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMarriageDtCheckBinder.Parse
        If dtpMarriageDate.Checked Then
            Dates_.MarriageDate = dtpMarriageDate.Value.ToShortDateString
        Else
            Dates_.MarriageDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Same Format rule, applied to the complaint date.
    ''' </summary>
    Private Sub dtComplaintDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtComplaintDtCheckBinder.Format
        If Dates_.ComplaintDateExists Then
            dtpComplaintDate.Value = CType(Dates_.ComplaintDate, Date)
        Else
            dtpComplaintDate.Value = Date.Today.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Same Parse rule, applied to the complaint date.
    ''' </summary>
    Private Sub dtComplaintDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtComplaintDtCheckBinder.Parse
        If dtpComplaintDate.Checked Then
            Dates_.ComplaintDate = dtpComplaintDate.Value.ToShortDateString
        Else
            Dates_.ComplaintDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Same Format rule, applied to the separation date.
    ''' </summary>
    Private Sub dtSeparationDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSeparationDtCheckBinder.Format
        If Dates_.SeparationDateExists Then
            dtpSeparationDate.Value = CType(Dates_.SeparationDate, Date)
        Else
            dtpSeparationDate.Value = Date.Today.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Same Parse rule, applied to the separation date.
    ''' </summary>
    Private Sub dtSeparationDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSeparationDtCheckBinder.Parse
        If dtpSeparationDate.Checked Then
            Dates_.SeparationDate = dtpSeparationDate.Value.ToShortDateString
        Else
            Dates_.SeparationDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Reads the defendant object through CaseManager_ rather than DefendantInfoBO_, which holds
    ''' the same reference after MapScreenControls has run.
    ''' </summary>
    Private Sub dtHusbandBirthDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtHusbandBirthDtCheckBinder.Format
        If CaseManager_.DefendantInfoBO.BirthDateExists Then
            dtpHusbandBirthdate.Value = CType(CaseManager_.DefendantInfoBO.BirthDate, Date)
        Else
            dtpHusbandBirthdate.Value = Date.Today.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Writes the defendant's birth date as a short date string, or Date.MinValue's string when the
    ''' picker is unchecked.
    ''' </summary>
    Private Sub dtHusbandBirthDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtHusbandBirthDtCheckBinder.Parse
        If dtpHusbandBirthdate.Checked Then
            CaseManager_.DefendantInfoBO.BirthDate = dtpHusbandBirthdate.Value.ToShortDateString
        Else
            CaseManager_.DefendantInfoBO.BirthDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Same Format rule, applied to the plaintiff's birth date via CaseManager_.
    ''' </summary>
    Private Sub dtWifeBirthDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtWifeBirthDtCheckBinder.Format
        If CaseManager_.PlaintiffInfoBO.BirthDateExists Then
            dtpWifeBirthdate.Value = CType(CaseManager_.PlaintiffInfoBO.BirthDate, Date)
        Else
            dtpWifeBirthdate.Value = Date.Today.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Same Parse rule, applied to the plaintiff's birth date.
    ''' </summary>
    Private Sub dtWifeBirthDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtWifeBirthDtCheckBinder.Parse
        If dtpWifeBirthdate.Checked Then
            CaseManager_.PlaintiffInfoBO.BirthDate = dtpWifeBirthdate.Value.ToShortDateString
        Else
            CaseManager_.PlaintiffInfoBO.BirthDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' These are declared WithEvents so the Handles clauses above bind to whichever Binding
    ''' instance MapDatesControls last assigned.
    ''' </summary>
    Private WithEvents dtSettleDtCheckBinder As Windows.Forms.Binding
    Private WithEvents dtDivorceDtCheckBinder As Windows.Forms.Binding
    Private WithEvents dtMarriageDtCheckBinder As Windows.Forms.Binding
    Private WithEvents dtComplaintDtCheckBinder As Windows.Forms.Binding
    Private WithEvents dtSeparationDtCheckBinder As Windows.Forms.Binding
    Private WithEvents dtHusbandBirthDtCheckBinder As Windows.Forms.Binding
    Private WithEvents dtWifeBirthDtCheckBinder As Windows.Forms.Binding


    ''' <summary>
    ''' PartA_Summary_EN is the only end-note button on this screen.
    ''' </summary>
    Private Sub SetImages()
        RefreshButtonImage(PartA_Summary_EN)
    End Sub

    ''' <summary>
    ''' The button's Name doubles as the end-note key, so renaming the button changes which note it
    ''' opens.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartA_Summary_EN.Click
        Dim btn As Button = CType(sender, Button)
        AddEditEndNote(btn.Name, btn)
    End Sub

    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
        Try
            ' Underscores become dots, so PartA_Summary_EN is keyed as PartA.Summary.EN.
            ' RefreshButtonImage builds the key the same way, and the two must stay identical.
            Dim controlName As String = Name.Replace("_", ".")
            Using myNote As New frmEndNote
            With myNote
                .init(controlName)
                ' The icon is refreshed only when the dialog returns OK. Using disposes the dialog
                ' whichever way it closes.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    RefreshButtonImage(btn)
                End If
            End With
            End Using
        Catch ex As Exception
            ' Any failure while opening or running the dialog is shown to the user instead of
            ' propagating.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the icon from the note's content. Example: a note of three spaces trims to length 0
    ''' and shows imgEndNoteNew. Any visible text shows imgEndNoteEdit. With no case manager, the
    ''' image is left unchanged.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim controlName As String = btn.Name.Replace("_", ".")
        If CaseManager_ IsNot Nothing Then
            If CaseManager_.EndNotes.GetNote(controlName).Trim().Length > 0 Then
                btn.Image = ElbeZa.Registrar.Instance.GetImage("imgEndNoteEdit")
            Else
                btn.Image = ElbeZa.Registrar.Instance.GetImage("imgEndNoteNew")
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
