' Builds and refreshes a worksheet screen control. The constructor gets the data provider from the
' plugin registrar, fills the lookup combo boxes and keeps the worksheet. Each time
' IsControlActive is set to True, RefreshControl runs MapScreenControls. That method pulls the
' party and sole business objects from the worksheet and the case manager, runs the mapping
' routines and rebinds the poverty guideline editor. Mapping therefore waits until the control is
' activated, not just constructed.
Imports ElbeZa.Registrar
Imports ElbeZa.Utility
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common

Namespace Controls
Partial Public Class Sole
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

    ''' <summary>
    ''' These editors are declared WithEvents so that Handles clauses in the class can attach to
    ''' their events.
    ''' </summary>
    Private WithEvents uneBasicChildSupport_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfChildrenOver12 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGovtBenefits_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCourtApprovedExp_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneUnReimbursedExp_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneChildShareInsPremium_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneExtraordinaryExpPaid_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneUnreimbursedHealthcarePaid_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneHealthInsChildPaid_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneChildCarePaid_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneOtherDepDeductions_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneOtherDepDeductions_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCurrentPovertyGuideline_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor

    ''' <summary>
    ''' Because these fields are WithEvents, each reassignment in MapScreenControls detaches
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Private WithEvents grpAttorney_ As grpAttorney
    Private WithEvents CaseInfoBO_ As WorkSheetCaseInfo
    Private WithEvents NonCustodialBO_ As MainParty
    Private WithEvents HusbandInfoBO_ As DefendantInfo
    Private WithEvents WifeInfoBO_ As PlaintiffInfo
    Private WithEvents GrpPartyBO_ As GrpParty
    Private WithEvents SoleBO_ As ElbeZa.CIS.BO.Sole
    Private WithEvents CommentsBO_ As CommentsAndRebuttal
    Private WithEvents dtSignDtCheckBinder As System.Windows.Forms.Binding
    Public Sub New(ByVal WorksheetBO As Worksheet)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'game spot for init objs
        If moDataProvider_ Is Nothing Then
            ' The provider is fetched, and the combos filled, only while moDataProvider_ is still
            ' Nothing; the loads rely on InitializeComponent having already created the combo
            ' boxes.
            moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
            LoadCountyCombo()
            LoadPlaintiffIsCombo()
            ' One loader fills all four marital filing status combos with the same list.
            LoadMaritalFilingCombo(Me.cboMaritalFilingStatus_C)
            LoadMaritalFilingCombo(Me.cboMaritalFilingStatus_NC)
            LoadMaritalFilingCombo(Me.cboCustTaxMarital)
            LoadMaritalFilingCombo(Me.cboNonCustTaxMarital)
        End If

        Me.WorkSheetBO_ = WorksheetBO

    End Sub
    Public Property IsControlActive() As Boolean
        Get
            Return IsControlActive_
        End Get

        Set(ByVal Value As Boolean)
            ' Setting True refreshes again even if the control was already active; setting False
            ' only stores the flag.
            IsControlActive_ = Value
            If IsControlActive_ Then
                Me.RefreshControl()
            End If
        End Set
    End Property
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        MapScreenControls()
    End Sub
    Private IsControlActive_ As Boolean = False

    Private Sub Sole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.uccIncometaxWithheld_C.SetControlDisableColor(Color.Red, Color.White)
        Me.uccIncometaxWithheld_NC.SetControlDisableColor(Color.Red, Color.White)

    End Sub

    Private Sub MapScreenControls()

        ' The case manager is fetched again on every refresh, so the husband and wife objects
        ' below come from the current case rather than from the worksheet.
        CaseManager_ = moDataProvider_.CaseManager()

        CustodialBO_ = WorkSheetBO_.Custodial
        NonCustodialBO_ = WorkSheetBO_.NonCustodial
        GrpPartyBO_ = WorkSheetBO_.CustNonCustGrp
        SoleBO_ = WorkSheetBO_.Sole
        HusbandInfoBO_ = CaseManager_.DefendantInfoBO
        WifeInfoBO_ = CaseManager_.PlaintiffInfoBO

        ' The business objects are assigned first so the mapping routines read the current
        ' worksheet's data.
        Me.MapHusbandInfo()
        Me.MapWifeInfo()

        Me.MapCaseInfoControls()

        MapSoleShareCommon()

        Me.MapPreparedByControls()

        With Me.uneCurrentPovertyGuideline_C
            ' Clearing first is needed because WinForms rejects a second binding to the same Text
            ' property when the control is refreshed again.
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_, "CurrentPovertyGuidelineAmount")
        End With

    End Sub

End Class
End Namespace
