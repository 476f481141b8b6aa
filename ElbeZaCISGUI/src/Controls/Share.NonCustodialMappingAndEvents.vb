' Connects the non-custodial parent, comments, sign-off and shared-parenting figures of the
' worksheet business objects to the share screen through WinForms data bindings, and handles the
' screen's buttons and option changes. Each Map routine clears a control's bindings before adding
' new ones, so it can be run again whenever a business object reports that it needs a refresh.
' Buttons open modal editors on the worksheet and turn IsControlActive off while they are open, so
' the refresh handlers skip remapping. Afterwards each button remaps once through
' MapSoleShareCommon. Option-button handlers write the chosen value back to the business objects
' and keep dependent controls enabled or read-only.
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.BO

Namespace Controls
Partial Public Class Share
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' A handler signature with no parameters; RefreshCaption, raised at the end of
    ''' MapSharedOnlyControls, passes no arguments either.
    ''' </summary>
    Public Delegate Sub RefreshCaptionEventHandler()

    ''' <summary>
    ''' Binds every non-custodial input and result control to NonCustodialBO_ or to the child
    ''' objects it holds, and sets the dependent read-only and enabled states from the object's
    ''' current values.
    ''' </summary>
    Private Sub MapNonCustodialControls() 'map non custodial parent related properties/data
        ' The read-only state is taken from the business object at map time; after that,
        ' chkCalc_NC_CheckedChanged keeps it in step whenever the box is toggled.
        uneNumWitholdingAllowances_NC.ReadOnly = NonCustodialBO_.AutoCalcAllowence

        ' The same rule as in NonCustodialTaxMethodChanged. It is repeated here because checking a
        ' button that is already checked raises no CheckedChanged, so that handler may not run
        ' during mapping.
        uccIncometaxWithheld_NC.Enabled = NonCustodialBO_.TaxMethod = TaxMethodType.OTHER

        MapNumericControl(uneNumWitholdingAllowances_NC, NonCustodialBO_.NumOfWitholdingAllowances)

        With chkCalc_NC
            ' Clearing first lets this method run repeatedly, because WinForms throws an
            ' ArgumentException when a second Binding is added for the same control property.
            .DataBindings.Clear()
            ' OnPropertyChanged pushes each toggle into the business object at once, instead of
            ' waiting for validation as the Text bindings further down do.
            .DataBindings.Add("Checked", NonCustodialBO_, "AutoCalcAllowence", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboMaritalFilingStatus_NC
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", NonCustodialBO_, "MaritalFilingStatus", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Two option sets mirror the same TaxMethod value; only the _NC set is wired to
        ' NonCustodialTaxMethodChanged below, so only these checks write back and update the
        ' withholding control.
        MapTaxMethodControls(optTaxMethod_App9H_NC, optTaxMethod_Circe_NC, optTaxMethod_Other_NC, NonCustodialBO_.TaxMethod)
        MapTaxMethodControls(optNonCustTaxesApp9H, optNonCustTaxesCirce, optNonCustTaxesOther, NonCustodialBO_.TaxMethod)

        With cboNonCustTaxMarital
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", NonCustodialBO_, "MaritalFilingStatus", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        MapNumericControl(uneNonCustNumAllowances, NonCustodialBO_.NumOfWitholdingAllowances)

        With uneGrossTaxableIncome_NC
            .DataBindings.Clear()
            ' The data source is the TaxableIncome instance itself, read at this moment. If
            ' NonCustodialBO_ later swaps in a new child object, this control stays on the old one
            ' until the method runs again.
            .DataBindings.Add("Text", NonCustodialBO_.TaxableIncome, "GrossIncome", False)
        End With

        With NonCustodialBO_
            With .GrossTaxableAdjustment
                ' The custom controls each take the adjustment item they edit; mandatory
                ' retirement and alimony paid come from GrossTaxableAdjustment, while alimony
                ' received comes straight from NonCustodialBO_.
                uccMandatoryRetContributions_NC.MapScreenControls(.MandatoryRetContributions)
                uccAlimonyPaid_NC.MapScreenControls(.AlimonyPaid)
            End With

            uccAlimonyRecd_NC.MapScreenControls(.AlimonyRecd)
        End With

        With uneAdjGrossTaxableInc_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", NonCustodialBO_, "AdjustedGrossTaxableIncome", False)
        End With

        With NonCustodialBO_.AGIAdjustment
            ' These three items come from AGIAdjustment, and the income tax control among them is
            ' the one whose Enabled state follows the tax method.
            uccIncometaxWithheld_NC.MapScreenControls(.IncometaxWithheld)
            uccPriorChildSupportOrders_NC.MapScreenControls(.PriorChildSupportOrders)
            uccMandatoryUnionDues_NC.MapScreenControls(.MandatoryUnionDues)
        End With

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

        MapNumericControl(uneNumOvernights_NC, NonCustodialBO_.NumOfOverNights)

        With unePerOvernight_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", NonCustodialBO_, "OverNightsPercentage", False)
        End With

        ' This is bound to the same OverNightsPercentage property as unePerOvernight_NC, so both
        ' controls always show one value.
        With uneParentTime_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", NonCustodialBO_, "OverNightsPercentage", False)
        End With

        With unePARSharedParentingVarExp_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", NonCustodialBO_, "ParentingTimeExp", False)
        End With

        ' MapHealthCareNCPControls binds the three health-care amount controls. The blocks from
        ' uneHealthInsChildPaid_NC down clear them and bind them again to the same HealthCareMain
        ' members, so the end state matches either way.
        MapHealthCareNCPControls()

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

    Private Sub MapHealthCareNCPControls()
        ' HealthCareMain is read once, so all three bindings take their Amount from one HealthCare
        ' instance.
        Dim healthCareMain As HealthCare = NonCustodialBO_.HealthCareMain

        With uneHealthInsChildPaid_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", healthCareMain.ChildsShareInsPremium, "Amount", False)
        End With

        With uneUnreimbursedHealthcarePaid_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", healthCareMain.UnreimbursedHealthCareExp, "Amount", False)
        End With

        With uneExtraordinaryExpPaid_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", healthCareMain.CourtApprovedExp, "Amount", False)
        End With
    End Sub

    ''' <summary>
    ''' Checks the one of three supplied option buttons that matches a tax method code. It takes the
    ''' buttons as parameters, so each screen section with its own set can reuse it.
    ''' </summary>
    Private Sub MapTaxMethodControls(ByVal optApp9H As System.Windows.Forms.RadioButton, _
    ByVal optCircE As System.Windows.Forms.RadioButton, _
       ByVal optOther As System.Windows.Forms.RadioButton, _
       ByVal TaxMethod As Integer)

        ' For example, TaxMethod = CIRCE checks optCircE, and auto-check clears the other buttons
        ' in the same container. A code that matches no case leaves all three buttons as they
        ' were.
        Select Case TaxMethod
            Case TaxMethodType.APPLYC_9H
                optApp9H.Checked = True
            Case TaxMethodType.CIRCE
                optCircE.Checked = True
            Case TaxMethodType.OTHER
                optOther.Checked = True
        End Select
    End Sub

    Private Sub MapCommentsControls()
        ' CommentsBO_ appears in a Handles clause, so it is a WithEvents field; assigning it moves
        ' the OnAutoInsertOver12Notes handler onto the worksheet's current Comments object.
        CommentsBO_ = WorkSheetBO_.Comments
        ' There is no Case Else, so any other flag value leaves both Was and WasNot buttons in
        ' their previous state.
        Select Case CommentsBO_.ChildSupportOrderFlag
            Case ChildSupportOrderFlagType.Was
                optChildSupportOrder_Was.Checked = True
            Case ChildSupportOrderFlagType.WasNot
                optChildSupportOrder_WasNot.Checked = True
        End Select

        'txtChildSupOrderGuideAward_Reason
        With txtChildSupOrderGuideAward_Reason
            .DataBindings.Clear()
            .DataBindings.Add("Text", CommentsBO_, "ChildSupportGuideReason")
        End With

        MapNumericControl(uneChildSupportGuidelinesAward, CommentsBO_.ChildSupportGuideAward)
        'txtCourtApprovedExp
        With txtCourtApprovedExp
            .DataBindings.Clear()
            .DataBindings.Add("Text", CommentsBO_, "CourtApprovedExp")
        End With

        With chkAutoInsertOver12SAA
            .DataBindings.Clear()
            ' This binding updates on every change, so the flag reaches CommentsBO_ as soon as the
            ' box is clicked.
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

        With dtpDate
            .DataBindings.Clear()
            ' A new Binding is built on each call and kept in dtSignDtCheckBinder, where the
            ' Format and Parse handlers below hook it. Only Checked is bound to SignDateExists;
            ' the picker's date is set by those handlers.
            dtSignDtCheckBinder = New Binding("Checked", WorkSheetBO_, "SignDateExists")
            .DataBindings.Add(dtSignDtCheckBinder)
        End With

    End Sub

    Private Sub MapSharedOnlyControls()
        With txtNotes
            .DataBindings.Clear()
            ' Every block in this method binds a computed shared-parenting figure of ShareBO_ for
            ' display. It is rerun by ShareBO__UserNeedRefresh whenever ShareBO_ asks for a
            ' refresh.
            .DataBindings.Add("Text", ShareBO_, "Notes", False)
        End With

        'NCP Version 
        'PAR Shared Parenting Fixed Expenses
        With unePARSharedParentingFixedExp_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PARSharedParentingFixedExp", False)
        End With

        'Shared Parenting Child Support Amount
        With uneSharedParentingChildSupAmt_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "SharedParentingChildSupAmt", False)
        End With

        'NCP Share of Shared Parenting Child Support Amount
        With unePARShareOfSPChildSupAmt_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PARShareOfSPChildSupAmt", False)
        End With
        'Adjusted Shared Parenting Child Support Amount

        With unePARAdjustedSPChildSupAmt_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PARAdjustedSPChildSupAmt", False)
        End With


        'Combined Total Supplemental Exp
        With uneTotalSupplementalExp_Comb
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "TotalSupplementalExp", False)
        End With

        'NCP Share of Total Supplemental Exp
        With unePARShareOfTotalSupplementalExp_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PARShareOfTotalSupplementalExp", False)
        End With

        'Total Supplemental Expenses
        With unePARTotalSupplementalExp_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PARTotalSupplementalExp", False)
        End With

        'Net Supplemental Expenses
        With unePARNetSupplementalExp_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PARNetSupplementalExp", False)
        End With

        'Net Child Support Obligation
        With unePARNetChildSupportObligation_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PARNetChildSupportObligation", False)
        End With

        'CS Obligations w/ ODD
        With uneCSObligationsWithODD_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PARNetChildSupportObligationWithODD", False)
        End With
        'CS Obligations w/o ODD
        With uneCSObligationsWithoutODD_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PARChildSupportObligationWithoutODD", False)
        End With
        'Adjusted Child Support Obligation For Order
        With uneAdjChildSupportOrder_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "AdjustedPARChildSupportObligationWithODD", False)
        End With

        '# Child Custody / PPR
        'Self Support Reserve Test(Support)
        With uneSelfSupportReserveTest_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "SelfSupportReservePPR", False)
        End With

        '# Noncustody / PAR
        'Self Support Reserve Test(Support)
        With uneSelfSupportReserveTest_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "SelfSupportReservePAR", False)
        End With

        'Max Child Support Obligation 
        With uneMaxChildSupportObligation_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "ObligorMaxSupportPPR", False)
        End With
        With uneMaxChildSupportObligation_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "ObligorMaxSupportPAR", False)
        End With


        'Child Support Order
        With uneChildSupportOrder_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "ChildSupportOrderPPR", False)
        End With
        With uneChildSupportOrder_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "ChildSupportOrderPAR", False)
        End With
        '# Household Income Test
        'PPR Household Income Test
        With unePPRAmt
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PPRHouseHoldIncomeTest", False)
        End With
        'PPR Household Income Threshold
        With unePPRThreshold
            .DataBindings.Clear()
            .DataBindings.Add("Text", ShareBO_, "PPRHouseHoldIncomeThreshold", False)
        End With

        ' Raised only after all bindings are in place, so anything listening to RefreshCaption
        ' sees the newly bound ShareBO_ values.
        RaiseEvent RefreshCaption()
    End Sub

    Private Sub btnN2_CP_ODD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN2_CP_ODD.Click
        Dim frmODD As Forms.frmODD = Nothing
        Try
            ' While this is False, the UserNeedRefresh and related handlers below skip remapping,
            ' so changes the dialog makes to the business objects do not rebuild bindings while it
            ' is open.
            Me.IsControlActive = False
            frmODD = New Forms.frmODD(Me.WorkSheetBO_, Income.LoadType.Custodial)
            frmODD.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block disposes the dialog, turns refresh back on and remaps once, even
            ' if building or showing the dialog threw.
            If frmODD IsNot Nothing Then frmODD.Dispose()
            Me.IsControlActive = True
            ' A single full remap here picks up everything the dialog changed while the refresh
            ' handlers were suppressed.
            MapSoleShareCommon()
        End Try
    End Sub

    Private Sub btnN2_NCP_ODD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN2_NCP_ODD.Click
        Dim frmODD As Forms.frmODD = Nothing
        Try
            Me.IsControlActive = False
            ' The same ODD dialog as the custodial button, but loaded for the non-custodial side.
            frmODD = New Forms.frmODD(Me.WorkSheetBO_, Income.LoadType.NonCustodial)
            frmODD.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If frmODD IsNot Nothing Then frmODD.Dispose()
            Me.IsControlActive = True
            MapSoleShareCommon()
        End Try
    End Sub

    Private Sub btnLine8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLine8.Click
        Dim frmChildCare As Forms.frmChildCare = Nothing
        Try
            Me.IsControlActive = False
            ' A count of zero or less is turned into an exception, so the Catch block below shows
            ' it as the "Invalid" message. The Finally block still reactivates and remaps.
            If GrpPartyBO_.NumOfChildren.GetAmount <= 0 Then
                Throw New System.Exception("Please enter # of Children.")
            End If
            ' CInt rounds to the nearest integer with ties to even, so a count of 2.5 would reach
            ' the dialog as 2.
            frmChildCare = New Forms.frmChildCare(WorkSheetBO_, _
                            WorkSheetBO_.Custodial, WorkSheetBO_.NonCustodial, CInt(GrpPartyBO_.NumOfChildren.GetAmount))
            frmChildCare.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If frmChildCare IsNot Nothing Then frmChildCare.Dispose()
            Me.IsControlActive = True
            MapSoleShareCommon()
        End Try
    End Sub

    Private Sub btnHealthCare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHealthCare.Click
        Dim frmHealthCare As Forms.frmHealthCare = Nothing

        Try
            Me.IsControlActive = False
            frmHealthCare = New Forms.frmHealthCare(WorkSheetBO_.Custodial, WorkSheetBO_.NonCustodial)
            frmHealthCare.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If frmHealthCare IsNot Nothing Then frmHealthCare.Dispose()
            Me.IsControlActive = True
            MapSoleShareCommon()
        End Try

    End Sub
    ''' <summary>
    ''' One handler serves both income buttons and opens the income editor for both parents, using
    ''' LoadType.Both.
    ''' </summary>
    Private Sub ShowIncome(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN1.Click, btnN4.Click
        Try
            Me.IsControlActive = False
            Dim frmIncome As Forms.frmIncome = Nothing
            frmIncome = New Forms.frmIncome(Me.WorkSheetBO_, Income.LoadType.Both)
            frmIncome.ShowDialog()
            frmIncome.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.IsControlActive = True
            MapSoleShareCommon()
        End Try
    End Sub

    Private Sub optPlaintiff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPlaintiff.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked, so the business object is
        ' written only from the button that became checked.
        If Me.optPlaintiff.Checked Then
            Me.CaseInfoBO_.CustodialParentIs = CustodialParentIsType.Plaintiff
        End If
    End Sub

    Private Sub optDefendant_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDefendant.CheckedChanged
        If Me.optDefendant.Checked Then
            Me.CaseInfoBO_.CustodialParentIs = CustodialParentIsType.Defendant
        End If
    End Sub
    ''' <summary>
    ''' Handles all three custodial tax buttons. One click fires it twice, once for the button that
    ''' clears and once for the one that gets checked, and the separate If tests make each pass
    ''' store whichever button is checked now.
    ''' </summary>
    Private Sub CustodialTaxMethodChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTaxMethod_App9H_C.CheckedChanged, optTaxMethod_Circe_C.CheckedChanged, optTaxMethod_Other_C.CheckedChanged
        If optTaxMethod_App9H_C.Checked = True Then
            CustodialBO_.TaxMethod = TaxMethodType.APPLYC_9H
        End If
        If optTaxMethod_Circe_C.Checked = True Then
            CustodialBO_.TaxMethod = TaxMethodType.CIRCE
        End If
        If optTaxMethod_Other_C.Checked = True Then
            CustodialBO_.TaxMethod = TaxMethodType.OTHER
        End If

        ' Income tax withheld is editable only under the OTHER method; for example, switching to
        ' CIRCE disables uccIncometaxWithheld_C.
        uccIncometaxWithheld_C.Enabled = CustodialBO_.TaxMethod = TaxMethodType.OTHER
    End Sub
    Private Sub NonCustodialTaxMethodChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTaxMethod_App9H_NC.CheckedChanged, optTaxMethod_Circe_NC.CheckedChanged, optTaxMethod_Other_NC.CheckedChanged
        If optTaxMethod_App9H_NC.Checked = True Then
            NonCustodialBO_.TaxMethod = TaxMethodType.APPLYC_9H
        End If
        If optTaxMethod_Circe_NC.Checked = True Then
            NonCustodialBO_.TaxMethod = TaxMethodType.CIRCE
        End If
        If optTaxMethod_Other_NC.Checked = True Then
            NonCustodialBO_.TaxMethod = TaxMethodType.OTHER
        End If

        ' This mirrors the custodial rule, so the non-custodial withholding control is enabled
        ' only for OTHER.
        uccIncometaxWithheld_NC.Enabled = NonCustodialBO_.TaxMethod = TaxMethodType.OTHER
    End Sub
    Private Sub optChildSupportOrder_Was_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optChildSupportOrder_Was.CheckedChanged
        If optChildSupportOrder_Was.Checked Then
            CommentsBO_.ChildSupportOrderFlag = ChildSupportOrderFlagType.Was
        End If
    End Sub

    Private Sub optChildSupportOrder_WasNot_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optChildSupportOrder_WasNot.CheckedChanged
        If optChildSupportOrder_WasNot.Checked Then
            CommentsBO_.ChildSupportOrderFlag = ChildSupportOrderFlagType.WasNot
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the case header and both spouse sections when CaseInfoBO_ reports a
    ''' custodial-parent change or asks for a refresh, unless a modal dialog is open.
    ''' </summary>
    Private Sub RefreshCaseInfo(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaseInfoBO_.CustodialParentChanged, CaseInfoBO_.UserNeedRefresh
        If Me.IsControlActive Then
            MapCaseInfoControls()
            MapHusbandInfo()
            MapWifeInfo()
        End If
    End Sub

    ''' <summary>
    ''' One handler for refresh requests from the group, custodial and non-custodial objects. While
    ''' a dialog is open it does nothing, and the button's Finally block remaps instead.
    ''' </summary>
    Private Sub UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpPartyBO_.UserNeedRefresh, CustodialBO_.UserNeedRefresh, NonCustodialBO_.UserNeedRefresh
        If Me.IsControlActive Then
            MapSoleShareCommon()
        End If
    End Sub

    ''' <summary>
    ''' The warning is shown only while the control is active, so checks that fire during dialog
    ''' edits do not pop up messages behind the dialog.
    ''' </summary>
    Private Sub GrpPartyBO__InvalidNumOfChildrenOver12Warning(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpPartyBO_.InvalidNumOfChildrenOver12Warning
        If Me.IsControlActive Then
            MessageBox.Show("# of Children Over 12 exceeds total # of Children", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Only the shared-parenting result bindings are rebuilt, and this also raises RefreshCaption.
    ''' </summary>
    Private Sub ShareBO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShareBO_.UserNeedRefresh
        If Me.IsControlActive Then
            MapSharedOnlyControls()
        End If
    End Sub

    ''' <summary>
    ''' Remapping the comments reassigns CommentsBO_ and rebinds its controls, so notes inserted
    ''' automatically show up on screen.
    ''' </summary>
    Private Sub CommentsBO__OnAutoInsertOver12Notes(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommentsBO_.OnAutoInsertOver12Notes
        If Me.IsControlActive Then
            MapCommentsControls()
        End If
    End Sub
    ''' <summary>
    ''' Format runs when the binding pushes SignDateExists into dtpDate.Checked, which is when the
    ''' picker's date is filled in as well.
    ''' </summary>
    Private Sub dtSignDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSignDtCheckBinder.Format
        If WorkSheetBO_.SignDateExists Then
            ' SignDate is converted with CDate, so it must hold text or a value that parses as a
            ' date.
            dtpDate.Value = CDate(WorkSheetBO_.SignDate)
        Else
            ' Going through ToShortDateString and back through CDate drops the time of day,
            ' leaving today's date at midnight.
            dtpDate.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Parse runs when dtpDate.Checked is written back to SignDateExists, and it also stores the
    ''' picker's date in SignDate.
    ''' </summary>
    Private Sub dtSignDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSignDtCheckBinder.Parse
        If dtpDate.Checked Then
            WorkSheetBO_.SignDate = dtpDate.Value.ToShortDateString
        Else
            ' When unchecked, SignDate receives the short-date text of Date.MinValue instead of
            ' the picker's date.
            WorkSheetBO_.SignDate = Date.MinValue.ToShortDateString
        End If
    End Sub
    Private Sub chkCalc_C_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCalc_C.CheckedChanged
        ' A checked auto-calculate box locks the allowance count so it cannot be typed over.
        uneNumWitholdingAllowances_C.ReadOnly = chkCalc_C.Checked
    End Sub

    Private Sub chkCalc_NC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCalc_NC.CheckedChanged
        uneNumWitholdingAllowances_NC.ReadOnly = chkCalc_NC.Checked
    End Sub
    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneNumWitholdingAllowances_C.GotFocus, uneNumWitholdingAllowances_NC.GotFocus, _
                                                                                       uneNumOfChildren.GotFocus, _
                                                                                       uneNumOfChildrenOver12.GotFocus, uneNumOvernights_C.GotFocus, _
                                                                                       uneNumOvernights_NC.GotFocus
        ' The sender is typed as Object, so SelectAll is resolved at run time, and every control
        ' in the Handles list must expose a SelectAll method.
        sender.SelectAll()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            ' Opens the help dialog on the withholding topic; any error while creating or showing
            ' it is reported in a message box.
            Dim oForm As New Forms.frmHelp(Forms.frmHelp.HelpType.Withholding)
            oForm.ShowDialog()
            oForm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
End Namespace
