' Binds a case's child-support worksheet to the editors, combos and option buttons of a share
' screen. The constructor stores the worksheet and, when no data provider is set yet, gets one
' through the registrar and fills the lookup combos. No field is bound until the control is
' activated through IsControlActive or RefreshControl. MapScreenControls then reads the case
' manager and the worksheet's party objects into the BO fields and calls the mapping routines,
' which read those fields. Each binding is cleared before it is added again, so a repeated refresh
' points the controls at the current objects instead of piling up bindings.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.Print
Namespace Controls
Partial Public Class Share
Inherits System.Windows.Forms.UserControl
Implements ICISControl


#Region "Defined Variables"

#Region "Controls"

#End Region

#Region "Events"

#End Region

#Region "Defined Binding Members"

  Private WithEvents dtSignDtCheckBinder As Binding

#End Region

  ''' <summary>
  ''' Set from CaseManager_.GroupAttorney on every case-info mapping pass; it supplies the docket
  ''' number and PlaintiffIs bindings.
  ''' </summary>
  Private WithEvents grpAttorney_ As grpAttorney

#Region "RefreshCaseInfo"
  ''' <summary>
  ''' Reassigned from the worksheet on each mapping pass, so it always matches WorkSheetBO_ as of
  ''' the last refresh.
  ''' </summary>
  Private WithEvents CaseInfoBO_ As ElbeZa.CIS.BO.WorkSheetCaseInfo
  ''' <summary>
  ''' Both parties are read from the worksheet on each refresh; the non-custodial object also
  ''' supplies the combined household totals shown on the screen.
  ''' </summary>
  Private WithEvents CustodialBO_, _
                     NonCustodialBO_ As ElbeZa.CIS.BO.MainParty
#End Region

#Region "GroupParty"
  ''' <summary>
  ''' Holds the children counts and the non-taxable income description shared by both parents.
  ''' </summary>
  Private WithEvents GrpPartyBO_ As ElbeZa.CIS.BO.GrpParty
#End Region

#Region "ShareBO"
  Private WithEvents ShareBO_ As ElbeZa.CIS.BO.Share
  Private WithEvents CommentsBO_ As ElbeZa.CIS.BO.CommentsAndRebuttal
#End Region

#Region "Plaintiff & Defendant - BO"
  ''' <summary>
  ''' The husband's name fields are bound to the case manager's defendant object, and the wife's to
  ''' its plaintiff object.
  ''' </summary>
  Private WithEvents HusbandInfoBO_ As DefendantInfo
  Private WithEvents WifeInfoBO_ As PlaintiffInfo
#End Region


#End Region


  ''' <summary>
  ''' The combos are filled here, before any data binding exists, so the later SelectedValue
  ''' bindings find their lists already set. If the provider field is already set, the combo loading
  ''' is skipped too.
  ''' </summary>
  Public Sub New(ByVal WorksheetBO As ElbeZa.CIS.BO.Worksheet)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    If moDataProvider_ Is Nothing Then
      ' The provider is looked up by its plugin name; the loaders below read their lists through
      ' it, so it must be set before they run.
      moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")

      LoadCountyCombo()
      LoadPlaintiffIsCombo()
      LoadMaritalFilingCombo(Me.cboMaritalFilingStatus_C)
      LoadMaritalFilingCombo(Me.cboMaritalFilingStatus_NC)
      LoadMaritalFilingCombo(Me.cboCustTaxMarital)
      LoadMaritalFilingCombo(Me.cboNonCustTaxMarital)
    End If

    ' Only stored here; the controls are bound to it later, in MapScreenControls.
    WorkSheetBO_ = WorksheetBO

    'Add any initialization after the InitializeComponent() call.

  End Sub

#Region "Implements ICISControl"

  ''' <summary>
  ''' Setting this to True rebuilds every binding at once; setting it to False leaves the existing
  ''' bindings in place.
  ''' </summary>
  Public Property IsControlActive() As Boolean
    Get
      Return IsControlActive_
    End Get

    Set(ByVal Value As Boolean)
      IsControlActive_ = Value
      If IsControlActive_ Then RefreshControl()
    End Set

  End Property

  Public Sub RefreshControl() Implements ICISControl.RefreshControl
    MapScreenControls()
  End Sub

#End Region

  ''' <summary>
  ''' These red and white disabled colours show whenever MapCustodialControls disables the
  ''' withheld-tax editor, which happens for any tax method other than 2.
  ''' </summary>
  Private Sub Share_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    uccIncometaxWithheld_C.SetControlDisableColor(Color.Red, Color.White)
    uccIncometaxWithheld_NC.SetControlDisableColor(Color.Red, Color.White)
  End Sub

  Private Sub MapScreenControls()

    ' The case manager comes first because the husband and wife objects, the attorney group and
    ' the poverty guideline are all read from it.
    CaseManager_ = moDataProvider_.CaseManager()

    CustodialBO_ = WorkSheetBO_.Custodial
    NonCustodialBO_ = WorkSheetBO_.NonCustodial
    GrpPartyBO_ = WorkSheetBO_.CustNonCustGrp
    ShareBO_ = WorkSheetBO_.Share
    HusbandInfoBO_ = CaseManager_.DefendantInfoBO
    WifeInfoBO_ = CaseManager_.PlaintiffInfoBO

    ' The mapping routines read the fields assigned just above, so these calls must stay after
    ' those assignments.
    MapHusbandInfo()
    MapWifeInfo()
    MapCaseInfoControls()
    MapCaseInfoControls()
    MapSoleShareCommon()
    MapPreparedByControls()

    With uneCurrentPovertyGuideline_C
      .DataBindings.Clear()
      .DataBindings.Add("Text", CaseManager_, "CurrentPovertyGuidelineAmount")
    End With

  End Sub

#Region "Initialize Combos"

  ''' <summary>
  ''' The county table is kept in CountyDT_ and fetched only once. If the provider returns Nothing,
  ''' the combo gets no source, and a later call would try the fetch again.
  ''' </summary>
  Private Sub LoadCountyCombo()

    If CountyDT_ Is Nothing Then
      CountyDT_ = moDataProvider_.GetCountyList

      If (Not CountyDT_ Is Nothing) Then
        With Me.cboCounty
          .DataSource = CountyDT_
          .DisplayMember = "Description"
          ' CountyID is the value that the SelectedValue binding in MapCaseInfoControls writes to
          ' CaseCounty.
          .ValueMember = "CountyID"
        End With
      End If
    End If

  End Sub

  ''' <summary>
  ''' Cached in TitleDT_ like the county list; its Plaintiff_IsID values feed the PlaintiffIs
  ''' binding on grpAttorney_.
  ''' </summary>
  Private Sub LoadPlaintiffIsCombo()

    If TitleDT_ Is Nothing Then
      TitleDT_ = moDataProvider_.GetPlaintiff_IsList

      If (Not TitleDT_ Is Nothing) Then
        With Me.cboPlaintiffIs
          .DataSource = TitleDT_
          .DisplayMember = "Description"
          .ValueMember = "Plaintiff_IsID"
        End With
      End If
    End If

  End Sub

  ''' <summary>
  ''' Nothing is cached here; each combo passed in gets the result of its own GetMaritalFilingList
  ''' call. MaritalFilingID is the value bound to MaritalFilingStatus.
  ''' </summary>
  Private Sub LoadMaritalFilingCombo(ByVal cbo As ComboBox)

    Dim DT As DataTable = moDataProvider_.GetMaritalFilingList

    If (Not DT Is Nothing) Then
      With cbo
        .DataSource = DT
        .DisplayMember = "Description"
        .ValueMember = "MaritalFilingID"
      End With
    End If

  End Sub

#End Region

#Region "Screen Controls Map"

#Region "Husband/Wife Names Map"

  ''' <summary>
  ''' Name1 feeds the first name, MiddleInitial the middle name and Name2 the last name; MapWifeInfo
  ''' uses the same layout.
  ''' </summary>
  Private Sub MapHusbandInfo()
    With txtHusband_FirstName
      .DataBindings.Clear()
      .DataBindings.Add("Text", HusbandInfoBO_, "Name1")
    End With

    With txtHusband_MiddleName
      .DataBindings.Clear()
      .DataBindings.Add("Text", HusbandInfoBO_, "MiddleInitial")
    End With

    With txtHusband_LastName
      .DataBindings.Clear()
      .DataBindings.Add("Text", HusbandInfoBO_, "Name2")
    End With
  End Sub

  Private Sub MapWifeInfo()
    With txtWife_FirstName
      .DataBindings.Clear()
      .DataBindings.Add("Text", WifeInfoBO_, "Name1")
    End With

    With txtWife_MiddleName
      .DataBindings.Clear()
      .DataBindings.Add("Text", WifeInfoBO_, "MiddleInitial")
    End With

    With txtWife_LastName
      .DataBindings.Clear()
      .DataBindings.Add("Text", WifeInfoBO_, "Name2")
    End With
  End Sub

#End Region

#Region "Common Methods "

  ''' <summary>
  ''' Binds the editor's Text to the Amount of the given numeric object, after removing any binding
  ''' left over from an earlier refresh.
  ''' </summary>
  Private Sub MapNumericControl(ByVal uneCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor, _
                                ByVal NumericBO As CISNumericAmount)
    With uneCtrl
      .DataBindings.Clear()
      .DataBindings.Add("Text", NumericBO, "Amount")
    End With
  End Sub

#End Region

#Region "CaseInfo"

#Region "Map CaseInformation fields"

  Private Sub MapCaseInfoControls()

    grpAttorney_ = CaseManager_.GroupAttorney
    CaseInfoBO_ = WorkSheetBO_.CaseInfo

    ' The option buttons are set from the value rather than bound to it. Any other value leaves
    ' both buttons as they were.
    Select Case CaseInfoBO_.CustodialParentIs
      Case ElbeZa.CIS.Common.PlaintiffIs.Plaintiff : Me.optPlaintiff.Checked = True
      Case ElbeZa.CIS.Common.PlaintiffIs.Defendant : Me.optDefendant.Checked = True
    End Select

    With Me.txtDocketNo
      .DataBindings.Clear()
      .DataBindings.Add("Text", grpAttorney_, "DocketNo")
    End With

    With Me.cboCounty
      .DataBindings.Clear()
      ' The county is bound to AttorneyInfoBO, not to grpAttorney_. OnPropertyChanged writes a new
      ' selection back as soon as it changes, instead of waiting for validation.
      .DataBindings.Add("SelectedValue", CaseManager_.AttorneyInfoBO, _
                        "CaseCounty", False, DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.cboPlaintiffIs
      .DataBindings.Clear()
      .DataBindings.Add("SelectedValue", grpAttorney_, _
                        "PlaintiffIs", False, DataSourceUpdateMode.OnPropertyChanged)
    End With

    'Removed multi line binding from this field
    MapNumericControl(uneNumOvernights_Comb, CaseInfoBO_.NumOfOverNights_Total)
    MapNumericControl(uneTotalInPPRHousehold, CaseInfoBO_.NumOfPPR_Persons)
    ' The user control binds its own inner editors to the net-income-of-others object.
    Me.uccNetIncomeOfOthers.MapScreenControls(CaseInfoBO_.NetIncomeOfOthers)

  End Sub

#End Region

#End Region

#Region "Sole Share - Common"

  ''' <summary>
  ''' Maps both parents first, then the shared figures. The combined amounts below are read from the
  ''' non-custodial object's properties.
  ''' </summary>
  Private Sub MapSoleShareCommon()

    MapCustodialControls()
    MapNonCustodialControls()

    MapNumericControl(uneNumOfChildren, GrpPartyBO_.NumOfChildren)
    MapNumericControl(uneNumOfChildrenOver12, GrpPartyBO_.ChildrenOver12)

    With txtNonTaxableIncome_Desc
      .DataBindings.Clear()
      .DataBindings.Add("Text", GrpPartyBO_, "NonIncomeDescription")
    End With

    With uneNetIncome_Comb
      .DataBindings.Clear()
      ' Formatting is turned off, so the raw property value goes straight to the editor's Text.
      .DataBindings.Add("Text", NonCustodialBO_, "NetCombinedIncome", False)
    End With

    With uneBasicChildSupport_Comb
      .DataBindings.Clear()
      .DataBindings.Add("Text", NonCustodialBO_, "BasicChildSupportAmount", False)
    End With

    With uneWorkRelatedChildCare_Comb
      .DataBindings.Clear()
      .DataBindings.Add("Text", NonCustodialBO_, "CombinedChildCareCost", False)
    End With


    With uneChildShareInsPremium_Comb
      .DataBindings.Clear()
      .DataBindings.Add("Text", NonCustodialBO_, "CombinedHealthCarePremium", False)
    End With

    With uneUnReimbursedExp_Comb
      .DataBindings.Clear()
      .DataBindings.Add("Text", NonCustodialBO_, "UnreimbursedHealthCareExp", False)
    End With

    With uneCourtApprovedExp_Comb
      .DataBindings.Clear()
      .DataBindings.Add("Text", NonCustodialBO_, "CourtHealthCareExp", False)
    End With

    With uneGovtBenefits_Comb
      .DataBindings.Clear()
      .DataBindings.Add("Text", NonCustodialBO_, "GovtHealthCareBenift", False)
    End With

    ' The shared-only controls and the comments are mapped last, after the parent and combined
    ' figures.
    MapSharedOnlyControls()

    MapCommentsControls()

  End Sub

#Region "Custodial Parent Tax"

  ''' <summary>
  ''' ReadOnly and Enabled are assigned once from the current values rather than bound. Toggling
  ''' chkCalc_C or the tax method after mapping does not change them until the next refresh.
  ''' </summary>
  Private Sub MapCustodialControls()

    'Replacement for Data Binding
    uneNumWitholdingAllowances_C.ReadOnly = CustodialBO_.AutoCalcAllowence
    ' The withheld-tax editor is enabled only when TaxMethod equals 2. Its disabled colours are
    ' set in Share_Load.
    uccIncometaxWithheld_C.Enabled = (CustodialBO_.TaxMethod = 2)
    ' The allowance count is bound here and again to uneCustNumAllowances on the tax page, so both
    ' editors show the same object.
    MapNumericControl(uneNumWitholdingAllowances_C, CustodialBO_.NumOfWitholdingAllowances)
    With chkCalc_C
      .DataBindings.Clear()
      .DataBindings.Add("Checked", CustodialBO_, "AutoCalcAllowence", False, DataSourceUpdateMode.OnPropertyChanged)
    End With

    ' The marital filing status also drives cboCustTaxMarital below; both combos write back on
    ' change.
    With cboMaritalFilingStatus_C
      .DataBindings.Clear()
      .DataBindings.Add("SelectedValue", CustodialBO_, _
                        "MaritalFilingStatus", False, DataSourceUpdateMode.OnPropertyChanged)
    End With

    ' Two sets of option buttons, on different tabs, are mapped to the same TaxMethod value.
    MapTaxMethodControls(optTaxMethod_App9H_C, optTaxMethod_Circe_C, optTaxMethod_Other_C, CustodialBO_.TaxMethod)
    MapTaxMethodControls(optCustTaxesApp9H, optCustTaxesCirce, optCustTaxesOther, CustodialBO_.TaxMethod)

    'CustodialTAbPage3
    With cboCustTaxMarital
      .DataBindings.Clear()
      .DataBindings.Add("SelectedValue", CustodialBO_, "MaritalFilingStatus", False, DataSourceUpdateMode.OnPropertyChanged)
    End With
    MapNumericControl(uneCustNumAllowances, CustodialBO_.NumOfWitholdingAllowances)

    With uneGrossTaxableIncome_C
      .DataBindings.Clear()
      .DataBindings.Add("Text", CustodialBO_.TaxableIncome, "GrossIncome", False)
    End With

    ' The retirement contribution and alimony-paid controls are bound to parts of the gross
    ' taxable adjustment object, while alimony received comes straight from the party object.
    With CustodialBO_.GrossTaxableAdjustment
      uccMandatoryRetContributions_C.MapScreenControls(.MandatoryRetContributions)
      uccAlimonyPaid_C.MapScreenControls(.AlimonyPaid)
    End With
    uccAlimonyRecd_C.MapScreenControls(CustodialBO_.AlimonyRecd)

    With uneAdjGrossTaxableInc_C
      .DataBindings.Clear()
      .DataBindings.Add("Text", CustodialBO_, "AdjustedGrossTaxableIncome", False)
    End With

    ' The withheld-tax control is mapped here even though it may be disabled by the TaxMethod
    ' check above.
    With CustodialBO_.AGIAdjustment
      uccIncometaxWithheld_C.MapScreenControls(.IncometaxWithheld)
      uccPriorChildSupportOrders_C.MapScreenControls(.PriorChildSupportOrders)
      uccMandatoryUnionDues_C.MapScreenControls(.MandatoryUnionDues)
    End With

    With uneOtherDepDeductions_C
      .DataBindings.Clear()
      .DataBindings.Add("Text", CustodialBO_, "ChildSupportObligationAmountWithODD", False)
    End With

    With uneNetTaxableIncome_C
      .DataBindings.Clear()
      .DataBindings.Add("Text", CustodialBO_, "NetTaxableIncome", False)
    End With

    'NON-TAXABLE INCOME CHILD SUPPORT PURPOSE
    With uneNonTaxableIncome_C
      .DataBindings.Clear()
      ' Non-taxable income uses the same GrossIncome property name as taxable income, but on the
      ' NonTaxableIncome object.
      .DataBindings.Add("Text", CustodialBO_.NonTaxableIncome, "GrossIncome", False)
    End With

    With uneNetIncome_C
      .DataBindings.Clear()
      .DataBindings.Add("Text", CustodialBO_, "NetIncome", False)
    End With

    With unePerShareOfIncome_C
      .DataBindings.Clear()
      ' IncomePercentageWithMain is the parent's share of income shown next to the overnight
      ' figures.
      .DataBindings.Add("Text", CustodialBO_, "IncomePercentageWithMain", False)
    End With

    MapNumericControl(uneNumOvernights_C, CustodialBO_.NumOfOverNights)

    With unePerOvernights_C
      .DataBindings.Clear()
      .DataBindings.Add("Text", CustodialBO_, "OverNightsPercentage", False)
    End With

    ' Shows the same OverNightsPercentage value as unePerOvernights_C, in a second place on the
    ' screen.
    With uneParentTime_C
      .DataBindings.Clear()
      .DataBindings.Add("Text", CustodialBO_, "OverNightsPercentage", False)
    End With

  End Sub


#End Region

#End Region

#End Region

End Class

End Namespace
