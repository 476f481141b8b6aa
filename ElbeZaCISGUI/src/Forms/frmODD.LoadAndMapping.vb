' Shows the other dependent deductions for one parent, chosen by the load type given to the
' constructor. The constructor fetches the data provider and case manager and stores the worksheet
' and load type. The Load handler resolves which business objects stand for the original parent,
' the other parent and their group, fills the lookup combos, and then binds every control to those
' objects. Events raised by the business objects re-run the whole binding pass. Radio buttons
' write the tax method back to the objects, and the buttons open modal sub-forms on the same
' worksheet.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

Namespace Forms
Partial Public Class frmODD
    Inherits System.Windows.Forms.Form

#Region " Private Variable Declaration "

    ''' <summary>
    ''' Starts as Both, a value SetOrgParentBasedValues rejects, so the form only works when the
    ''' constructor supplies Custodial or NonCustodial.
    ''' </summary>
    Private LoadFor_ As GUI.Controls.Income.LoadType = GUI.Controls.Income.LoadType.Both

#End Region

    ''' <summary>
    ''' The worksheet and load type are only stored here. Reading them waits until the Load event,
    ''' so a bad load type surfaces when the form is shown, not when it is built.
    ''' </summary>
    Public Sub New(ByVal WorkSheetBO As BO.Worksheet, ByVal LoadFor As GUI.Controls.Income.LoadType)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If

        CaseManager_ = moDataProvider_.CaseManager
        grpAttorney_ = CaseManager_.GroupAttorney

        WorkSheetBO_ = WorkSheetBO
        LoadFor_ = LoadFor

    End Sub

    Private Sub frmODD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This must run first because every Map routine below dereferences OrgParentBO_,
        ' OtherParentBO_, OrgPartyNameBO_ and GrpPartyBO_, which this call assigns.
        SetOrgParentBasedValues()

        ' The combos get their DataSource before MapScreenControls adds SelectedValue bindings, so
        ' the bound IDs can be matched against ValueMember rows.
        LoadMaritalFilingCombo(cboMaritalFilingStatus_OP)
        LoadMaritalFilingCombo(cboMaritalFilingStatus_ORP)

        LoadNumChildren()
        LoadChildrenOver12()
        ' Sets the colours this editor shows while disabled, which happens whenever the other
        ' parent's tax method is not Other.
        uccIncometaxWithheld_OP.SetControlDisableColor(Color.Red, Color.White)
        MapScreenControls()

    End Sub

    Private Sub LoadNumChildren()

        ' The list is fetched only while the field is empty, so a repeated call keeps the existing
        ' table and binding.
        If NumChildrenDT_ Is Nothing Then

            NumChildrenDT_ = moDataProvider_.GetNumOfODDChildrenList

            ' A Nothing result leaves the combo unbound. Its SelectedValue binding is still added
            ' later, but there are no items to match.
            If Not NumChildrenDT_ Is Nothing Then

                With cboD_NumChildren
                    .DataSource = NumChildrenDT_
                    .DisplayMember = "Description"
                    .ValueMember = "ChildID"
                End With

            End If

        End If

    End Sub

    Private Sub LoadChildrenOver12()

        ' Same once-only pattern as LoadNumChildren, but it keeps its own field and table for the
        ' over-12 combo.
        If NumChildrenOver12DT_ Is Nothing Then

            NumChildrenOver12DT_ = moDataProvider_.GetNumOfODDChildrenList

            If Not NumChildrenOver12DT_ Is Nothing Then

                With cboD_Over12Children
                    .DataSource = NumChildrenOver12DT_
                    .DisplayMember = "Description"
                    .ValueMember = "ChildID"
                End With

            End If
        End If

    End Sub

    Private Sub SetOrgParentBasedValues()

        Dim PartyTypeStr As String = ""
        Dim CustParentIs As ElbeZa.CIS.Common.CustodialParentIs

        ' Decides which case party supplies the original parent's name, since custodial or
        ' non-custodial is a role and plaintiff or defendant is who holds it.
        CustParentIs = WorkSheetBO_.CaseInfo.CustodialParentIs '/ 1-Plaintiff,2-Defendant

        ' Example: when the plaintiff is custodial and the form loads NonCustodial, the names come
        ' from DefendantInfoBO. When the plaintiff is custodial and the form loads Custodial, they
        ' come from PlaintiffInfoBO. Both, or any other value, raises the exception below, which
        ' escapes the Load handler.
        Select Case LoadFor_
            Case GUI.Controls.Income.LoadType.Custodial
                OrgParentBO_ = WorkSheetBO_.Custodial
                OtherParentBO_ = WorkSheetBO_.Custodial.OtherDependent
                If CustParentIs = ElbeZa.CIS.Common.CustodialParentIs.Defendant Then
                    OrgPartyNameBO_ = CaseManager_.DefendantInfoBO
                Else
                    OrgPartyNameBO_ = CaseManager_.PlaintiffInfoBO
                End If
                PartyTypeStr = "Custodial"
            Case GUI.Controls.Income.LoadType.NonCustodial
                OrgParentBO_ = WorkSheetBO_.NonCustodial
                OtherParentBO_ = WorkSheetBO_.NonCustodial.OtherDependent
                If CustParentIs = ElbeZa.CIS.Common.CustodialParentIs.Plaintiff Then
                    OrgPartyNameBO_ = CaseManager_.DefendantInfoBO
                Else
                    OrgPartyNameBO_ = CaseManager_.PlaintiffInfoBO
                End If
                PartyTypeStr = "Non-Custodial"
            Case Else
                Throw New Exception("Unkown party type. Report this to Northwind Systems.")
        End Select

        ' The group is reached through the same OtherDependent property that supplied
        ' OtherParentBO_, so the children counts describe the other relationship.
        GrpPartyBO_ = OrgParentBO_.OtherDependent.Group
        Me.Text = "Other Dependent Deductions - " & PartyTypeStr

    End Sub

    ''' <summary>
    ''' Each Map routine clears a control's bindings before adding new ones. That lets this be
    ''' called again on refresh; WinForms throws if two bindings target the same control property.
    ''' </summary>
    Private Sub MapScreenControls()

        MapOtherParentControls()
        MapOriginalParentControls()
        MapGroupControls()

    End Sub

    Private Sub LoadMaritalFilingCombo(ByVal cbo As ComboBox)

        ' Each call fetches its own table, so the two marital-status combos do not share a data
        ' source.
        Dim dt As DataTable = moDataProvider_.GetMaritalFilingList

        If Not dt Is Nothing Then
            With cbo
                .DataSource = dt
                .DisplayMember = "Description"
                .ValueMember = "MaritalFilingID"
            End With
        End If

    End Sub

    Private Sub MapGroupControls()

        With cboD_NumChildren
            .DataBindings.Clear()
            ' OnPropertyChanged pushes the picked count into the business object as soon as the
            ' selection changes, instead of waiting for the combo to lose focus.
            .DataBindings.Add("SelectedValue", GrpPartyBO_.NumOfChildren, "Amount", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboD_Over12Children
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", GrpPartyBO_.ChildrenOver12, "Amount", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtNonTaxableIncome_Desc
            .DataBindings.Clear()
            ' No update mode is given, so the description is written back only when the text box
            ' validates.
            .DataBindings.Add("Text", GrpPartyBO_, "NonIncomeDescription")
        End With

    End Sub

    Private Sub MapOtherParentControls()

        MapFirstMidAndLastNameControls( _
                txt_OP_FirstName, _
                txt_OP_MiddleName, _
                txt_OP_LastName, _
                OtherParentBO_.OtherParentName)

        ' The withheld-tax control is enabled only for the Other tax method.
        ' CustodialTaxMethodChanged repeats this test whenever the radios change.
        SetOPIncomeTaxWHControlProperties(OtherParentBO_.TaxMethod = Common.TaxMethod.Other)

        With uneNumWitholdingAllowances_OP
            ' This sets the starting state only. chkCalc_OP_CheckedChanged keeps ReadOnly in step
            ' with the checkbox afterwards.
            .ReadOnly = OtherParentBO_.AutoCalcAllowence

            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_.NumOfWitholdingAllowances, "Amount")

        End With

        With chkCalc_OP
            .DataBindings.Clear()
            .DataBindings.Add("Checked", OtherParentBO_, "AutoCalcAllowence", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboMaritalFilingStatus_OP
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", OtherParentBO_, "MaritalFilingStatus", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Setting Checked here raises CheckedChanged, so CustodialTaxMethodChanged runs and writes
        ' the same method back. A value that matches none of the three cases leaves all radios as
        ' they were.
        MapTaxMethodControls(optTaxMethod_App9H_OP, optTaxMethod_Circe_OP, optTaxMethod_Other_OP, _
            OtherParentBO_.TaxMethod)

        With uneGrossTaxableIncome_OP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_.TaxableIncome, "GrossIncome", False)
        End With

        ' The other parent's adjustments use composite controls with their own MapScreenControls,
        ' while the original parent's use plain numeric editors bound to Amount.
        With OtherParentBO_.GrossTaxableAdjustment
            uccMandatoryRetContributions_OP.MapScreenControls(.MandatoryRetContributions)
            uccAlimonyPaid_OP.MapScreenControls(.AlimonyPaid)
        End With

        uccAlimonyRecd_OP.MapScreenControls(OtherParentBO_.AlimonyRecd)

        With uneAdjGrossTaxableInc_OP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "AdjustedGrossTaxableIncome", False)
        End With

        With OtherParentBO_.AGIAdjustment
            uccIncometaxWithheld_OP.MapScreenControls(.IncometaxWithheld)
            uccPriorChildSupportOrders_OP.MapScreenControls(.PriorChildSupportOrders)
            uccMandatoryUnionDues_OP.MapScreenControls(.MandatoryUnionDues)
        End With

        With uneNetTaxableIncome_OP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "NetTaxableIncome", False)
        End With

        With uneNonTaxableIncome_OP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_.NonTaxableIncome, "GrossIncome", False)
        End With

        With uneNetIncome_OP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "NetIncome", False)
        End With

        With uneParShareOfObligation_OP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "ChildSupportObligationAmount", False)
        End With

        ' These combined-case figures are all read from OtherParentBO_, not from the worksheet or
        ' the group.
        With uneNetIncome_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "NetCombinedIncome", False)
        End With

        With unePerShareOfIncome_OP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "IncomePercentageWithMain", False)
        End With

        With uneWorkRelatedChildCare_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "CombinedChildCareCost", False)
        End With

        With uneChildShareInsPremium_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "CombinedHealthCarePremium", False)
        End With

        With uneUnreimbursedHealthExp_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "UnreimbursedHealthCareExp", False)
        End With

        With uneCourtApprovedExp_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "CourtHealthCareExp", False)
        End With

        With uneGovnBenefits_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "GovtHealthCareBenift", False)
        End With

        With uneBasicChildSupport_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "BasicChildSupportAmount", False)
        End With

        With uneTotalChildSupport_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherParentBO_, "TotalChildSupportAmount", False)
        End With

    End Sub

    Private Sub SetOPIncomeTaxWHControlProperties(ByVal bEnable As Boolean)

        uccIncometaxWithheld_OP.Enabled = bEnable

    End Sub

    ''' <summary>
    ''' Called at mapping time and again on OnCSOverrideAmtFlagChanged, so the manual amount is
    ''' editable only while OverrideCSAmt is true.
    ''' </summary>
    Private Sub MapManualOverrideCSControls()

        uneManualCSObligations_ORP.ReadOnly = Not OrgParentBO_.OverrideCSAmt

        With chkOverrideCSAmt
            .DataBindings.Clear()
            ' Writing the flag on every click lets the business object raise its flag-changed
            ' event at once, which unlocks or locks the editor.
            .DataBindings.Add("Checked", OrgParentBO_, "OverrideCSAmt", False, _
                DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneManualCSObligations_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_.ManualCSAmt, "Amount")
        End With

    End Sub

    Private Sub MapOriginalParentControls()

        ' The original parent's name comes from the case party record chosen in
        ' SetOrgParentBasedValues, using its Name1, MiddleInitial and Name2 fields, not from
        ' OrgParentBO_.
        With txt_ORP_FirstName
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgPartyNameBO_, "Name1")
        End With

        With txt_ORP_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgPartyNameBO_, "MiddleInitial")
        End With

        With txt_ORP_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgPartyNameBO_, "Name2")
        End With

        MapManualOverrideCSControls()

        With uneNumWitholdingAllowances_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_.NumOfWitholdingAllowances, "Amount")
        End With

        With chkCalc_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Checked", OrgParentBO_, "AutoCalcAllowence", False, _
                DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboMaritalFilingStatus_ORP
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", OrgParentBO_, "MaritalFilingStatus", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        MapTaxMethodControls(optTaxMethod_App9H_ORP, optTaxMethod_Circe_ORP, optTaxMethod_Other_ORP, _
            OrgParentBO_.TaxMethod)

        With uneGrossTaxableIncome_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_.TaxableIncome, "GrossIncome", False)
        End With

        With OrgParentBO_.GrossTaxableAdjustment

            uneMandatoryRetContributions_ORP.DataBindings.Clear()
            uneMandatoryRetContributions_ORP.DataBindings.Add("Text", .MandatoryRetContributions, "Amount")

            uneAlimonyPaid_ORP.DataBindings.Clear()
            uneAlimonyPaid_ORP.DataBindings.Add("Text", .AlimonyPaid, "Amount")

        End With

        With uneAlimonyRecd_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_.AlimonyRecd, "Amount")
        End With

        With uneAdjGrossTaxableInc_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_, "AdjustedGrossTaxableIncome", False)
        End With

        With OrgParentBO_.AGIAdjustment

            ' The overload is chosen at compile time by each member's declared type,
            ' CISNumericAmount or CISCalcAmount. Both overloads bind Text to Amount.
            MapNumericControl(uneIncometaxWithheld_ORP, .IncometaxWithheld)
            MapNumericControl(unePriorChildSupportOrders_ORP, .PriorChildSupportOrders)
            MapNumericControl(uneMandatoryUnionDues_ORP, .MandatoryUnionDues)

        End With

        With uneNetTaxableIncome_ORP
            .DataBindings.Clear()
            ' The original parent's results bind to the WithODD properties. The other parent's
            ' matching controls bind to the plain ones.
            .DataBindings.Add("Text", OrgParentBO_, "NetTaxableIncomeWithODD", False)
        End With

        With uneNonTaxableIncome_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_.NonTaxableIncome, "GrossIncome", False)
        End With

        With uneNetIncome_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_, "NetIncomeWithODD", False)
        End With

        With unePerShareOfIncome_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_, "IncomePercentageWithODD", False)
        End With

        With uneParShareOfObligation_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_, "ChildSupportObligationAmountWithODD", False)
        End With

        ' Binds the same property as uneParShareOfObligation_ORP, so the two editors always show
        ' one value.
        With uneChildSupportObligations_ORP
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrgParentBO_, "ChildSupportObligationAmountWithODD", False)
        End With

    End Sub

    Private Sub MapNumericControl(ByVal uneCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor, ByVal NumericBO As CISNumericAmount)

        With uneCtrl
            .DataBindings.Clear()
            .DataBindings.Add("Text", NumericBO, "Amount")
        End With

    End Sub

    Private Sub MapNumericControl(ByVal uneCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor, ByVal CalcBO As CISCalcAmount)

        With uneCtrl
            .DataBindings.Clear()
            .DataBindings.Add("Text", CalcBO, "Amount")
        End With

    End Sub

    ''' <summary>
    ''' Binds the three text boxes to FirstName, MiddleName and LastName of the given object,
    ''' clearing old bindings first.
    ''' </summary>
    Private Sub MapFirstMidAndLastNameControls(ByVal txtFirst As TextBox, ByVal txtMid As TextBox, ByVal txtLast As TextBox, ByVal BO As FirstMidAndLastName)

        With txtFirst
            .DataBindings.Clear()
            .DataBindings.Add("Text", BO, "FirstName")
        End With

        With txtMid
            .DataBindings.Clear()
            .DataBindings.Add("Text", BO, "MiddleName")
        End With

        With txtLast
            .DataBindings.Clear()
            .DataBindings.Add("Text", BO, "LastName")
        End With

    End Sub

    ''' <summary>
    ''' The tax method arrives as an Integer and is compared with the enum values. Only a matching
    ''' radio is checked; the form's radio grouping unchecks the others.
    ''' </summary>
    Private Sub MapTaxMethodControls(ByVal optApp9H As RadioButton, ByVal optCircE As RadioButton, ByVal optOther As RadioButton, ByVal TaxMethod As Integer)

        Select Case TaxMethod
            Case Common.TaxMethod.App9H : optApp9H.Checked = True
            Case Common.TaxMethod.CircE : optCircE.Checked = True
            Case Common.TaxMethod.Other : optOther.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' This runs for both the radio being unchecked and the one being checked. Each pass reads the
    ''' current Checked states, so the final TaxMethod comes out the same. If no radio is checked,
    ''' TaxMethod is left unchanged.
    ''' </summary>
    Private Sub CustodialTaxMethodChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles optTaxMethod_App9H_OP.CheckedChanged, optTaxMethod_Circe_OP.CheckedChanged, optTaxMethod_Other_OP.CheckedChanged

        If optTaxMethod_App9H_OP.Checked Then OtherParentBO_.TaxMethod = Common.TaxMethod.App9H
        If optTaxMethod_Circe_OP.Checked Then OtherParentBO_.TaxMethod = Common.TaxMethod.CircE
        If optTaxMethod_Other_OP.Checked Then OtherParentBO_.TaxMethod = Common.TaxMethod.Other
        SetOPIncomeTaxWHControlProperties(OtherParentBO_.TaxMethod = Common.TaxMethod.Other)

    End Sub

    ''' <summary>As CustodialTaxMethodChanged, for the original relationship's parent.</summary>
    Private Sub OrgParentTaxMethodChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles optTaxMethod_App9H_ORP.CheckedChanged, optTaxMethod_Circe_ORP.CheckedChanged, optTaxMethod_Other_ORP.CheckedChanged

        ' Unlike the other parent's handler, this one does not change any control's enabled state.
        If optTaxMethod_App9H_ORP.Checked Then OrgParentBO_.TaxMethod = Common.TaxMethod.App9H
        If optTaxMethod_Circe_ORP.Checked Then OrgParentBO_.TaxMethod = Common.TaxMethod.CircE
        If optTaxMethod_Other_ORP.Checked Then OrgParentBO_.TaxMethod = Common.TaxMethod.Other

    End Sub

    Private Sub OrgParentBO__OnCSOverrideAmtFlagChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles OrgParentBO_.OnCSOverrideAmtFlagChanged

        MapManualOverrideCSControls()

    End Sub

    ''' <summary>
    ''' Any of the three objects can ask for a full rebind. That also re-sets the tax radios and so
    ''' re-runs their handlers.
    ''' </summary>
    Private Sub OtherParentBO__UserNeedRefresh(ByVal sender As Object, ByVal e As EventArgs) _
        Handles OrgParentBO_.UserNeedRefresh, OtherParentBO_.UserNeedRefresh, GrpPartyBO_.UserNeedRefresh

        MapScreenControls()

    End Sub

    Private Sub GrpPartyBO__InvalidNumOfChildrenOver12Warning(ByVal sender As Object, ByVal e As EventArgs) _
        Handles GrpPartyBO_.InvalidNumOfChildrenOver12Warning

        MessageBox.Show("# of Children Over 12 exceeds total # of Children", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Both buttons open the income form for the same worksheet and load type. Using disposes the
    ''' modal form once it closes, and any error is shown instead of propagating.
    ''' </summary>
    Private Sub btnN1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnN4.Click, btnN1.Click

        Try
            Using _frmN1 As New frmIncome(WorkSheetBO_, LoadFor_)
                _frmN1.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnChildCare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChildCare.Click

        Try
            ' Example: with the children count at 0, the child-care form is not opened. The
            ' exception is caught below and its text is shown as the error message.
            If GrpPartyBO_.NumOfChildren.GetAmount <= 0 Then
                Throw New Exception("Please enter # of Children.")
            End If
            ' The count is read again and passed in, so the child-care form receives the same
            ' value the guard just checked.
            Using _frmChildCare As New frmChildCare(WorkSheetBO_, OrgParentBO_, GrpPartyBO_.NumOfChildren.GetAmount)
                _frmChildCare.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnHealthCare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHealthCare.Click

        Try
            Using _frmHealthCare As New frmHealthCare(OrgParentBO_)
                _frmHealthCare.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub chkCalc_OP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCalc_OP.CheckedChanged

        ' The checkbox is bound with OnPropertyChanged, so AutoCalcAllowence and the editor's
        ' read-only state change together.
        uneNumWitholdingAllowances_OP.ReadOnly = chkCalc_OP.Checked

    End Sub

End Class
End Namespace
