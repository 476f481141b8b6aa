' Connects the Sole screen's editors, check boxes, combos and radio buttons to the worksheet
' business objects held in the control's fields. Every Map method clears a control's existing
' bindings before adding a new one, so it can be rerun whenever the objects or their values
' change. MapSoleShareCommon is the main entry point: it maps the custodial party, then the
' non-custodial party, then the shared and combined figures, the sole-only results and the
' comments. The combo loaders fill lookup lists from moDataProvider_, and the county and plaintiff
' lists are fetched once and kept in fields. Radio buttons are set once from enum values rather
' than bound, and the ODD button handler remaps everything after its dialog closes.
Imports System.ComponentModel

Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.GUI.Controls.ErrHanlding
Imports ElbeZa.CIS.GUI.Interface
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinMaskedEdit

Imports CISCalcAmountCtl

Imports ElbeZa.CIS.GUI.Controls.ErrHanlding.ErrorHandler


Namespace Controls
    Partial Public Class Sole
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' Binds the husband's three name boxes to HusbandInfoBO_. Clearing first matters because
        ''' WinForms throws if a second binding is added for the same control property, so the
        ''' method can be called again after HusbandInfoBO_ is replaced.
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

        ''' <summary>
        ''' Mirrors MapHusbandInfo for WifeInfoBO_, using the same Name1, MiddleInitial and Name2
        ''' properties. Each control is cleared first so that repeat calls replace the bindings
        ''' instead of failing.
        ''' </summary>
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

        ''' <summary>
        ''' Binds the sole-custody result editors to SoleBO_ with formatting turned off and the
        ''' default update mode, so a value is written back only when the control validates. Most of
        ''' these editors show computed obligations and reserve tests rather than user input.
        ''' </summary>
        Private Sub MapSoleOnlyControls()

            With txtNotes
                .DataBindings.Clear()
                .DataBindings.Add("Text", SoleBO_, "Notes", False)
            End With

            With uneNetChildSupportObligations_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", SoleBO_, "NetChildSupportObligation", False)
            End With

            With uneCSObligationsWithODD_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", SoleBO_, "NetChildSupportObligationWithODD", False)
            End With

            With uneCSObligationsWithoutODD_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", SoleBO_, "NetChildSupportObligationWithoutODD", False)
            End With

            With uneAdjChildSupportOrder_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", SoleBO_, "AdjustedChildSupportObligationWithODD", False)
            End With

            With uneSelfSupportReserveTest_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", SoleBO_, "SelfSupportReserveCP", False)
            End With

            With uneSelfSupportReserveTest_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", SoleBO_, "SelfSupportReserveNCP", False)
            End With

            With uneMaxChildSupportObligation_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", SoleBO_, "ObligorMaxSupport", False)
            End With

            With uneChildSupportOrder_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", SoleBO_, "ChildSupportOrder", False)
            End With

            ' Raised only after every sole-only binding exists, so a handler that reads these
            ' controls sees them already bound to the current SoleBO_.
            RaiseEvent RefreshCaption()

        End Sub

        ''' <summary>
        ''' Caches the county table in CountyDT_ and queries the provider only while the field is
        ''' Nothing. If the provider returns Nothing, the field stays Nothing and the combo is left
        ''' without a source, so the next call tries again. SelectedValue bindings on cboCounty can
        ''' match a CountyID only after this has run.
        ''' </summary>
        Private Sub LoadCountyCombo()

            If CountyDT_ Is Nothing Then

                CountyDT_ = moDataProvider_.GetCountyList()

                If Not CountyDT_ Is Nothing Then

                    ' DataSource is assigned before DisplayMember and ValueMember, and all three
                    ' are set only when a table was actually returned.
                    cboCounty.DataSource = CountyDT_

                    With cboCounty
                        .DisplayMember = "Description"
                        .ValueMember = "CountyID"
                    End With

                End If

            End If

        End Sub

        ''' <summary>
        ''' Uses the same lazy-cache pattern as LoadCountyCombo, but keeps the plaintiff list in
        ''' TitleDT_. A Nothing result leaves the field empty, and the lookup is retried on the next
        ''' call.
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
        ''' Unlike the county and plaintiff loaders, this does not cache and queries the provider on
        ''' every call. Each combo passed in therefore gets its own DataTable, so combos filled by
        ''' separate calls do not share a list position. A Nothing result leaves that combo's
        ''' current source untouched.
        ''' </summary>
        Private Sub LoadMaritalFilingCombo(ByVal cbo As ComboBox)

            Dim oDT As DataTable = moDataProvider_.GetMaritalFilingList()

            If Not oDT Is Nothing Then
                cbo.DataSource = oDT

                With cbo
                    .DisplayMember = "Description"
                    .ValueMember = "MaritalFilingID"
                End With
            End If

        End Sub

        ''' <summary>
        ''' Binds an editor's Text to the Amount property of a CISNumericAmount wrapper. This uses
        ''' the default update mode, so the amount is pushed back when the editor validates rather
        ''' than on every change.
        ''' </summary>
        Private Sub MapNumericControl(ByVal uneCtrl As UltraNumericEditor, ByVal NumericBO As CISNumericAmount)

            With uneCtrl
                .DataBindings.Clear()
                .DataBindings.Add("Text", NumericBO, "Amount")
            End With

        End Sub

        ''' <summary>
        ''' Reassigns grpAttorney_ and CaseInfoBO_ from CaseManager_ and WorkSheetBO_ before binding
        ''' anything, so the controls always follow the current case. The custodial-parent radios
        ''' are set one way from the stored value. Any value other than Plaintiff or Defendant
        ''' leaves both radios as they were.
        ''' </summary>
        Private Sub MapCaseInfoControls()

            grpAttorney_ = CaseManager_.GroupAttorney
            CaseInfoBO_ = WorkSheetBO_.CaseInfo
            Select Case CType(CaseInfoBO_.CustodialParentIs, Common.CustodialParentIs)
                Case Common.CustodialParentIs.Plaintiff
                    optPlaintiff.Checked = True
                Case Common.CustodialParentIs.Defendant
                    optDefendant.Checked = True
            End Select

            With txtDocketNo
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpAttorney_, "DocketNo")
            End With

            With cboCounty
                .DataBindings.Clear()
                ' The county is bound to CaseManager_.AttorneyInfoBO rather than grpAttorney_.
                ' OnPropertyChanged writes CaseCounty back as soon as the selection changes,
                ' without waiting for the combo to lose focus.
                .DataBindings.Add("SelectedValue", CaseManager_.AttorneyInfoBO, "CaseCounty", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With cboPlaintiffIs
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", grpAttorney_, "PlaintiffIs", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' The total overnights editor binds to the case-level total, while each parent's own
            ' count is mapped separately in the party methods.
            MapNumericControl(uneNumOvernights_Comb, CaseInfoBO_.NumOfOverNights_Total)

        End Sub

        ''' <summary>
        ''' The party methods run first, then the group-party fields, then the combined figures,
        ''' then MapSoleOnlyControls and MapCommentsControls. Because MapSoleOnlyControls ends by
        ''' raising RefreshCaption, that event fires before MapCommentsControls reassigns
        ''' CommentsBO_. The ODD button handler reruns this whole sequence after its dialog closes.
        ''' </summary>
        Private Sub MapSoleShareCommon()

            MapCustodialControls()
            MapNonCustodialControls()


            MapNumericControl(uneNumOfChildren, GrpPartyBO_.NumOfChildren)

            ' OnPropertyChanged pushes the over-12 count into ChildrenOver12 as soon as the
            ' editor's Text changes. uneNumOfChildren, mapped through MapNumericControl, waits for
            ' validation instead.
            With uneNumOfChildrenOver12
                .DataBindings.Clear()
                .DataBindings.Add("Text", GrpPartyBO_.ChildrenOver12, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txtNonTaxableIncome_Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", GrpPartyBO_, "NonIncomeDescription")
            End With


            ' The combined-column figures come from properties on NonCustodialBO_, not from
            ' GrpPartyBO_. Formatting is off for all of them, so each value is shown through the
            ' default conversion.
            With uneNetIncome_Comb
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "NetCombinedIncome", False)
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

            With uneBasicChildSupport_Comb
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "BasicChildSupportAmount", False)
            End With

            With uneTotalChildSupport_Comb
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "TotalChildSupportAmount", False)
            End With

            MapSoleOnlyControls()
            MapCommentsControls()

        End Sub

        ''' <summary>
        ''' ReadOnly and Enabled are set here from the values at mapping time. The bindings below do
        ''' not keep them in step, so they show the current state only after this method runs again.
        ''' </summary>
        Private Sub MapCustodialControls()

            uneNumWitholdingAllowances_C.ReadOnly = CustodialBO_.AutoCalcAllowence
            uccIncometaxWithheld_C.Enabled = (CustodialBO_.TaxMethod = Common.TaxMethod.Other)
            ' The same NumOfWitholdingAllowances object is bound here and again to
            ' uneCustNumAllowances. As a result, the two editors on the screen show and edit one
            ' shared amount.
            MapNumericControl(uneNumWitholdingAllowances_C, CustodialBO_.NumOfWitholdingAllowances)

            With chkCalc_C
                .DataBindings.Clear()
                .DataBindings.Add("Checked", CustodialBO_, "AutoCalcAllowence", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With cboMaritalFilingStatus_C
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", CustodialBO_, "MaritalFilingStatus", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' Two separate radio groups reflect the same TaxMethod. Both are set one way, and the
            ' radios do not write the method back through a binding.
            MapTaxMethodControls(optTaxMethod_App9H_C, optTaxMethod_Circe_C, optTaxMethod_Other_C, CustodialBO_.TaxMethod)
            MapTaxMethodControls(optCustTaxesApp9H, optCustTaxesCirce, optCustTaxesOther, CustodialBO_.TaxMethod)

            ' A second marital combo is bound to the same MaritalFilingStatus with
            ' OnPropertyChanged, so a change in either combo updates the shared property at once.
            With cboCustTaxMarital
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", CustodialBO_, "MaritalFilingStatus", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            MapNumericControl(uneCustNumAllowances, CustodialBO_.NumOfWitholdingAllowances)

            With uneGrossTaxableIncome_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", CustodialBO_.TaxableIncome, "GrossIncome", False)
            End With

            ' Each calc-amount control is given the sub-object it should edit and binds itself
            ' through MapScreenControls. This method does not bind those values directly.
            Dim oCP As MainParty = CustodialBO_

            uccMandatoryRetContributions_C.MapScreenControls(oCP.GrossTaxableAdjustment.MandatoryRetContributions)
            uccAlimonyPaid_C.MapScreenControls(oCP.GrossTaxableAdjustment.AlimonyPaid)
            uccAlimonyRecd_C.MapScreenControls(oCP.AlimonyRecd)

            With uneAdjGrossTaxableInc_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", CustodialBO_, "AdjustedGrossTaxableIncome", False)
            End With

            ' The income-tax-withheld control, whose Enabled state was set above from TaxMethod,
            ' is bound here together with the other AGI adjustments.
            Dim oAGIAdjustments As AGIAdjustments = CustodialBO_.AGIAdjustment

            uccIncometaxWithheld_C.MapScreenControls(oAGIAdjustments.IncometaxWithheld)
            uccPriorChildSupportOrders_C.MapScreenControls(oAGIAdjustments.PriorChildSupportOrders)
            uccMandatoryUnionDues_C.MapScreenControls(oAGIAdjustments.MandatoryUnionDues)

            ' This editor is bound to ChildSupportObligationAmountWithODD, which is the
            ' ODD-related amount the ODD dialog's results feed into after remapping.
            With uneOtherDepDeductions_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", CustodialBO_, "ChildSupportObligationAmountWithODD", False)
            End With

            With uneNetTaxableIncome_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", CustodialBO_, "NetTaxableIncome", False)
            End With

            With uneNonTaxableIncome_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", CustodialBO_.NonTaxableIncome, "GrossIncome", False)
            End With

            With uneNetIncome_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", CustodialBO_, "NetIncome", False)
            End With

            With unePerShareOfIncome_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", CustodialBO_, "IncomePercentageWithMain", False)
            End With

            ' Together with the income share above, this shows the custodial parent's portion of
            ' the obligation as computed by CustodialBO_.
            With uneParShareOfObligation_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", CustodialBO_, "ChildSupportObligationAmount", False)
            End With

            ' The overnight count is bound as an editable amount, while OverNightsPercentage below
            ' displays the derived percentage.
            MapNumericControl(uneNumOvernights_C, CustodialBO_.NumOfOverNights)

            With uneParentTime_C
                .DataBindings.Clear()
                .DataBindings.Add("Text", CustodialBO_, "OverNightsPercentage", False)
            End With

        End Sub

        ''' <summary>
        ''' Follows the same sequence as MapCustodialControls for NonCustodialBO_. It also adds
        ''' parenting-time expense, child care paid, and the paid health-care amounts that appear
        ''' only for the non-custodial parent.
        ''' </summary>
        Private Sub MapNonCustodialControls()

            uneNumWitholdingAllowances_NC.ReadOnly = NonCustodialBO_.AutoCalcAllowence
            uccIncometaxWithheld_NC.Enabled = (NonCustodialBO_.TaxMethod = Common.TaxMethod.Other)
            MapNumericControl(uneNumWitholdingAllowances_NC, NonCustodialBO_.NumOfWitholdingAllowances)

            With chkCalc_NC
                .DataBindings.Clear()
                .DataBindings.Add("Checked", NonCustodialBO_, "AutoCalcAllowence", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With cboMaritalFilingStatus_NC
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", NonCustodialBO_, "MaritalFilingStatus", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            MapTaxMethodControls(optTaxMethod_App9H_NC, optTaxMethod_Circe_NC, optTaxMethod_Other_NC, NonCustodialBO_.TaxMethod)
            MapTaxMethodControls(optNonCustTaxesApp9H, optNonCustTaxesCirce, optNonCustTaxesOther, NonCustodialBO_.TaxMethod)

            With cboNonCustTaxMarital
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", NonCustodialBO_, "MaritalFilingStatus", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            MapNumericControl(uneNonCustNumAllowances, NonCustodialBO_.NumOfWitholdingAllowances)

            With uneGrossTaxableIncome_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_.TaxableIncome, "GrossIncome", False)
            End With

            Dim oCP As MainParty = NonCustodialBO_
            uccMandatoryRetContributions_NC.MapScreenControls(oCP.GrossTaxableAdjustment.MandatoryRetContributions)
            uccAlimonyPaid_NC.MapScreenControls(oCP.GrossTaxableAdjustment.AlimonyPaid)
            uccAlimonyRecd_NC.MapScreenControls(oCP.AlimonyRecd)


            With uneAdjGrossTaxableInc_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "AdjustedGrossTaxableIncome", False)
            End With


            Dim oAGIAdjustments As AGIAdjustments = NonCustodialBO_.AGIAdjustment

            uccIncometaxWithheld_NC.MapScreenControls(oAGIAdjustments.IncometaxWithheld)
            uccPriorChildSupportOrders_NC.MapScreenControls(oAGIAdjustments.PriorChildSupportOrders)
            uccMandatoryUnionDues_NC.MapScreenControls(oAGIAdjustments.MandatoryUnionDues)


            With uneOtherDepDeductions_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "ChildSupportObligationAmountWithODD", False)
            End With

            With uneNetTaxableIncome_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "NetTaxableIncome", False)
            End With

            With uneNonTaxableIncome_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_.NonTaxableIncome, "GrossIncome", False)
            End With

            With uneNetIncome_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "NetIncome", False)
            End With

            With unePerShareOfIncome_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "IncomePercentageWithMain", False)
            End With

            With uneParShareOfObligation_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "ChildSupportObligationAmount", False)
            End With

            MapNumericControl(uneNumOvernights_NC, NonCustodialBO_.NumOfOverNights)

            ' Both unePerOvernight_NC and uneParentTime_NC show the same OverNightsPercentage, so
            ' they always display the same value.
            With unePerOvernight_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "OverNightsPercentage", False)
            End With

            With uneParentTime_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "OverNightsPercentage", False)
            End With

            With uneAdjParentingTimeExp_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_, "ParentingTimeExp", False)
            End With

            ' Binds the three paid health-care editors. The block further down clears those same
            ' editors and binds them again to the same HealthCareMain amounts, so the later
            ' bindings are the ones that stay in effect.
            MapHealthCareNCPControls()

            ' Child care paid comes from ChildCareMain's NetWeeklyCareCost rather than from a
            ' CISNumericAmount, so it is bound directly instead of through MapNumericControl.
            With uneChildCarePaid_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_.ChildCareMain, "NetWeeklyCareCost", False)
            End With

            With uneHealthInsChildPaid_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_.HealthCareMain.ChildsShareInsPremium, "Amount", False)
            End With

            With uneUnreimbursedHealthcarePaid_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_.HealthCareMain.UnreimbursedHealthCareExp, "Amount", False)
            End With

            With uneExtraordinaryExpPaid_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustodialBO_.HealthCareMain.CourtApprovedExp, "Amount", False)
            End With

        End Sub

        ''' <summary>
        ''' Binds the non-custodial premium, unreimbursed expense and court-approved expense editors
        ''' to the Amount of each HealthCareMain sub-object. HealthCareMain is read once into a
        ''' local for all three.
        ''' </summary>
        Private Sub MapHealthCareNCPControls()

            Dim oHealthCare As HealthCare = NonCustodialBO_.HealthCareMain

            With uneHealthInsChildPaid_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", oHealthCare.ChildsShareInsPremium, "Amount", False)
            End With

            With uneUnreimbursedHealthcarePaid_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", oHealthCare.UnreimbursedHealthCareExp, "Amount", False)
            End With

            With uneExtraordinaryExpPaid_NC
                .DataBindings.Clear()
                .DataBindings.Add("Text", oHealthCare.CourtApprovedExp, "Amount", False)
            End With

        End Sub

        ''' <summary>
        ''' TaxMethod arrives as an Integer and is compared with the Common.TaxMethod members.
        ''' Checking one radio unchecks its siblings in the same container, and an unmatched value
        ''' leaves all three as they were.
        ''' </summary>
        Private Sub MapTaxMethodControls(ByVal optApp9H As RadioButton, ByVal optCircE As RadioButton, ByVal optOther As RadioButton, ByVal TaxMethod As Integer)
            Select Case TaxMethod
                Case Common.TaxMethod.App9H
                    optApp9H.Checked = True
                Case Common.TaxMethod.CircE
                    optCircE.Checked = True
                Case Common.TaxMethod.Other
                    optOther.Checked = True
            End Select
        End Sub

        ''' <summary>
        ''' Reloads CommentsBO_ from WorkSheetBO_ before binding, so the comment controls always
        ''' follow the worksheet currently loaded. The order-flag radios are set one way, and any
        ''' value other than Was or WasNot changes neither.
        ''' </summary>
        Private Sub MapCommentsControls()

            CommentsBO_ = WorkSheetBO_.Comments

            Select Case CType(CommentsBO_.ChildSupportOrderFlag, Common.ChildSupportOrderFlagType)
                Case Common.ChildSupportOrderFlagType.Was
                    optChildSupportOrder_Was.Checked = True
                Case Common.ChildSupportOrderFlagType.WasNot
                    optChildSupportOrder_WasNot.Checked = True
            End Select

            With txtChildSupOrderGuideAward_Reason
                .DataBindings.Clear()
                .DataBindings.Add("Text", CommentsBO_, "ChildSupportGuideReason")
            End With

            MapNumericControl(uneChildSupportGuidelinesAward, CommentsBO_.ChildSupportGuideAward)

            With txtCourtApprovedExp
                .DataBindings.Clear()
                .DataBindings.Add("Text", CommentsBO_, "CourtApprovedExp")
            End With

            ' OnPropertyChanged writes AutoInsertOver12NotesFlag back as soon as the box is ticked
            ' or cleared, rather than on validation.
            With chkAutoInsertOver12SAA
                .DataBindings.Clear()
                .DataBindings.Add("Checked", CommentsBO_, "AutoInsertOver12NotesFlag", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End Sub

        Private Sub MapPreparedByControls()

            With txtPreparedBy
                .DataBindings.Clear()
                .DataBindings.Add("Text", WorkSheetBO_, "PreparedBy")
            End With

            With txtTitle
                .DataBindings.Clear()
                .DataBindings.Add("Text", WorkSheetBO_, "Title")
            End With

            ' Only the date picker's Checked state is bound, to SignDateExists. The Binding object
            ' is kept in dtSignDtCheckBinder so other code in the class can reach this particular
            ' binding.
            With dtpDate
                .DataBindings.Clear()
                dtSignDtCheckBinder = New Binding("Checked", WorkSheetBO_, "SignDateExists")
                .DataBindings.Add(dtSignDtCheckBinder)
            End With

        End Sub

        ''' <summary>
        ''' IsControlActive is false while the modal ODD dialog is open and is reset in Finally,
        ''' whether the dialog succeeds or fails. Errors are shown in a message box instead of being
        ''' passed on. If the constructor throws, frmN2_CP stays Nothing and the Dispose is skipped.
        ''' </summary>
        Private Sub btnN2_CP_ODD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnN2_CP_ODD.Click
            Dim frmN2_CP As Forms.frmODD = Nothing
            Try
                IsControlActive = False
                frmN2_CP = New Forms.frmODD(WorkSheetBO_, Income.LoadType.Custodial)
                frmN2_CP.ShowDialog()
            Catch exp As Exception
                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                IsControlActive = True
                If frmN2_CP IsNot Nothing Then frmN2_CP.Dispose()
                ' Remapping runs in Finally, so the bindings are rebuilt against WorkSheetBO_'s
                ' current objects even after an error. An exception raised by MapSoleShareCommon
                ' itself is not caught here.
                MapSoleShareCommon()
            End Try

        End Sub

    End Class

End Namespace
