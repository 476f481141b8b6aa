' Binds the worksheet form's controls to a Worksheet business object and reacts to that object's
' events and to button clicks. MapCol2Controls ties the second column's editors to the Wife party.
' MapeWorkSheetCommonControl ties the shared totals, flags, text boxes and date picker to the
' worksheet and its WSCommon section. Every binding is cleared before it is re-added, so the
' mapping can be run again for another worksheet. Business-object events then change the visible
' and enabled state of controls, such as the parenting-time table check boxes, and buttons open
' the child care dialog or help.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.GUI.Forms
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.Common
Imports ElbeZa.Utility

Partial Public Class MainWorksheet
    Inherits System.Windows.Forms.UserControl

#Region " Variables Declaration "

    ''' <summary>
    ''' Worksheet that every mapping and handler here reads. It must be set before MapCol2Controls
    ''' or MapeWorkSheetCommonControl run, because both dereference it without a null check.
    ''' </summary>
    Private WorksheetBO_ As Worksheet

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Points every second-column editor at the worksheet's Wife party or at her child care
    ''' amounts, so typing in a column-2 editor updates that party.
    ''' </summary>
    Private Sub MapCol2Controls()
        Dim PartyBO As Party

        ' Replaces the shared column-2 party first, so each binding below attaches to the current
        ' worksheet's Wife rather than one left over from an earlier mapping.
        Col2PartyBO_ = WorksheetBO_.Wife

        With Me.uneGrossInc_M
            ' WinForms throws if a second binding targets the same control property, so clearing
            ' first is what lets this method be called again.
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "GrossIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        PartyBO = Col2PartyBO_

        With PartyBO
            ' Each user control maps its own inner controls onto the amount object it is given.
            Me.uccAlimonyPaid_M.MapScreenControls(.AlimonyPaidCurrentOrPastRelation)
            Me.uccAlimonyReceived_M.MapScreenControls(.AlimonyReceivedCurrentOrPastRelation)
            Me.uccSupportPaid_Other_M.MapScreenControls(.SupportBeingPaidForOtherChildren)
        End With

        MapNumericControl(Me.uneNumOfChildOtherCourtOrder_M, Col2PartyBO_.ChildOtherCourtOrder)
        MapNumericControl(Me.uneNumOfChildOtherHasLegalDuty_M, Col2PartyBO_.OtherRelationChildren)

        With Me.uneOtherChildSupport_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "OtherChildrenSupportAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneAdjGrossInc_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "AdjustedGrossIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneShareOfIncome_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "PerShareOfIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneParentingTimeCostAdj_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "ParentingTimeCostAdj", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneMed_De_Ve_M
            .DataBindings.Clear()
            ' This overload uses the default update mode, so the amount is written back when the
            ' editor validates, not on every keystroke as with the OnPropertyChanged bindings.
            .DataBindings.Add("Text", Col2PartyBO_.ChildCare.Med_Vis_Den_ChildCareCost, "Amount")
        End With

        With Me.uneNetChildCareCost_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_.ChildCare, "NetChildCareCost", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneEduExpenses_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_.ChildCare.EducationExp, "Amount")
        End With
        With Me.uneExtradChildExp_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_.ChildCare.ExtraordinaryExp, "Amount")
        End With

        With Me.uneSupportOrdered_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "SupportToBeOrder", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uneTotalSupportShare_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "PerShareForChildSupOBli", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneAdjustSubTotal_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "AdjSubTotal", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.unePreliminarySupAmt_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "PreliminarySupportAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uneEqlShareSupAMt_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "EqlShareSupAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uneGuidLIneSupportAmt_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "GuidLineSupportAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub


    ''' <summary>
    ''' Binds the controls shared by both columns: child counts, combined totals, table flags, free
    ''' text, the manual-order switch and the prepared-date picker.
    ''' </summary>
    Private Sub MapeWorkSheetCommonControl()
        With Me.uneNumOfChildInThisGuidlines
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.BasicInfo.ChildThisGuidelines, "Amount")
        End With
        ' The same over-12 count is bound again to uneNumOfChildrenOver12 further down, so both
        ' editors show and edit one value.
        With Me.uneNumOfChildInOver12
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.BasicInfo.ChildThisGuidelinesOver12, "Amount")
        End With
        With Me.uneAdjGrossInc_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "CombindAdjGrossIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneBasicSupportAmt_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "CombindBasicSupportAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneMedicalSupport_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComMedicalSupport", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneNetChildCareCost_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComNetChildCareCosts", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneEdu_Exp_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComEducationExpenses", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneExtraordinaryChildExp_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComExtraordinaryChildExpenses", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneTeenChildExpAdj_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComTeenChildExpAdj", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneTotalExpenses_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ComTotalChildRelatedExpenses", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneTotalChildSupportOblig_Com
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "TotalChildSupportObli", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneObligorTestInc
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "ObligorIncomeForResTest", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneSelfSupportReserveAmt
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "SelfSupportReserveAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Table A and Table B flags bind to Checked and update on every change. Their Enabled
        ' state is set separately by ShowNCPLabel and by the NCPOverNightsChanged handler.
        With Me.chkTableA
            .DataBindings.Clear()
            .DataBindings.Add("Checked", WorksheetBO_.WSCommon, "PTTableAFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.chkTableB
            .DataBindings.Clear()
            .DataBindings.Add("Checked", WorksheetBO_.WSCommon, "PTTableBFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtComments
            .DataBindings.Clear()
            ' Comments and notes leave out the update mode, so they are pushed to the worksheet
            ' only when the text box validates.
            .DataBindings.Add("Text", WorksheetBO_, "Comments", False)
        End With

        With Me.txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_, "Notes", False)
        End With

        With Me.chkManualSupportOrder
            .DataBindings.Clear()
            .DataBindings.Add("Checked", WorksheetBO_, "ManualCheckOn", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uneNumOfChildrenOver12
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.BasicInfo.ChildThisGuidelinesOver12, "Amount")
        End With

        With Me.lblNCPOvernight
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "NCPOverNightsUpdate")
        End With

        With Me.unePTCAPercent
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "PTCAPercent", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.lblLine11
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "Label11Text", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.lblLine13
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.WSCommon, "Labell3Text", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With dtPreparedDt
            .DataBindings.Clear()
            ' Keeping the binding in the event-bearing field hooks its Format and Parse handlers
            ' to each new binding created here. Those handlers move the actual date value.
            dtPreparedDtCheckBinder = New System.Windows.Forms.Binding("Checked", WorksheetBO_.WSCommon, "DatePreparedExists")
            .DataBindings.Add(dtPreparedDtCheckBinder)
        End With

        uccCOArrearsPaid.MapScreenControls(WorksheetBO_.WSCommon.CurtOrderedArrearsActPaid)
    End Sub

    ''' <summary>
    ''' Binds one numeric editor's Text to an amount object's Amount property. It uses the default
    ''' validation-time update, like the other Amount bindings.
    ''' </summary>
    Private Sub MapNumericControl(ByVal uneCtrl As UltraWinEditors.UltraNumericEditor, ByVal NumericBO As SupportAZNumericAmount)

        With uneCtrl
            .DataBindings.Clear()
            .DataBindings.Add("Text", NumericBO, "Amount")
        End With

    End Sub

    ''' <summary>
    ''' Unlocks both support-ordered editors only while a manual order is checked. Otherwise both
    ''' are locked and shown in red.
    ''' </summary>
    Private Sub chkSupportOrdered_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkManualSupportOrder.CheckedChanged
        If chkManualSupportOrder.Checked = True Then
            With uneSupportOrdered_F.Appearance
                .BackColor = Color.White
                ' The disabled colour is set too, because the editor renders BackColorDisabled
                ' while Enabled is False.
                .BackColorDisabled = Color.White
                .ForeColor = Color.Black
                uneSupportOrdered_F.Enabled = True
            End With

            With uneSupportOrdered_M.Appearance
                .BackColor = Color.White
                .BackColorDisabled = Color.White
                .ForeColor = Color.Black
                uneSupportOrdered_M.Enabled = True
            End With
        Else
            ' Unchecked: white text on red marks the support-ordered amounts as locked.
            With uneSupportOrdered_F.Appearance
                .BackColor = Color.Red
                .BackColorDisabled = Color.Red
                .ForeColor = Color.White
                uneSupportOrdered_F.Enabled = False
            End With

            With uneSupportOrdered_M.Appearance
                .BackColor = Color.Red
                .BackColorDisabled = Color.Red
                .ForeColor = Color.White
                uneSupportOrdered_M.Enabled = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Chooses one of three layouts. Equal parenting hides the NCP panel, shows lblNCP3 and
    ''' disables both tables. Otherwise the panel is shown with Table A enabled, and Table B is
    ''' enabled only when SetTableBFlage returns False.
    ''' </summary>
    Private Sub ShowNCPLabel()
        If WorksheetBO_.BasicInfo.ISEqualParenting = True Then
            lblNCP3.Visible = True
            pnlNCP.Visible = False
            chkTableA.Enabled = False
            chkTableB.Enabled = False

            lblLine10.Text = "(Equal custody applicable)"
        Else
            ' The NCPOverNightsChanged handler also writes chkTableB.Enabled, so whichever of the
            ' two runs last decides the state of Table B.
            If WorksheetBO_.WSCommon.SetTableBFlage() Then
                lblNCP3.Visible = False
                pnlNCP.Visible = True
                chkTableA.Enabled = True
                chkTableB.Enabled = False

            Else
                lblNCP3.Visible = False
                pnlNCP.Visible = True
                chkTableA.Enabled = True
                chkTableB.Enabled = True
            End If

            lblLine10.Text = "(Equal custody not applicable)"
        End If
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Re-maps the petitioner controls each time the petitioner changes.
    ''' </summary>
    Private Sub GeneralInfoBO__PetitionerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GeneralInfoBO_.PetitionerChanged
        MapePetitionerControls()
    End Sub

    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneNumOfChildInThisGuidlines.GotFocus, uneNumOfChildInOver12.GotFocus
        Try
            ' sender is typed Object, so SelectAll is bound at run time. Any failure in that call
            ' is ignored, and focus proceeds without selecting the text.
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the child care dialog modally for this worksheet, passing the number of children under
    ''' this guideline. Using disposes the dialog after it closes.
    ''' </summary>
    Private Sub btnChildCareExpAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChildCareExpAdj.Click
        Try
            Using frm As New frmChildCare(WorksheetBO_, WorksheetBO_.BasicInfo.ChildThisGuidelines.GetAmount)
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            ' Any error from building or showing the dialog is shown to the user instead of
            ' propagating out of the click event.
            MessageBox.Show(ex.Message, "Invalid", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Does exactly what btnChildCareExpAdj does, so both buttons open the same dialog.
    ''' </summary>
    Private Sub btnChildCareExpAdj1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChildCareExpAdj1.Click
        Try
            Using frm As New frmChildCare(WorksheetBO_, WorksheetBO_.BasicInfo.ChildThisGuidelines.GetAmount)
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Re-lays out the NCP area whenever the equal-parenting setting changes.
    ''' </summary>
    Private Sub BasicInfoBO__OnEqualParentingChanged() Handles BasicInfoBO_.OnEqualParentingChanged
        ShowNCPLabel()
    End Sub

    ''' <summary>
    ''' Table B follows the overnights flag directly: True enables it, False disables it.
    ''' </summary>
    Private Sub WSCommonBO__NCPOverNightsChanged(ByVal Value As Boolean) Handles WSCommonBO_.NCPOverNightsChanged
        chkTableB.Enabled = Value
    End Sub

    ''' <summary>
    ''' Runs when the DatePreparedExists value is pushed to the picker's Checked property. As a side
    ''' effect it sets the picker's Value: the stored DatePrepared when one exists, otherwise today.
    ''' </summary>
    Private Sub dtPreparedDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPreparedDtCheckBinder.Format
        If WorksheetBO_.WSCommon.DatePreparedExists = True Then
            dtPreparedDt.Value = WorksheetBO_.WSCommon.DatePrepared
        Else
            ' Converting through ToShortDateString and back drops any time part and leaves
            ' midnight of the current date.
            dtPreparedDt.Value = CDate(Date.Today.ToShortDateString)
        End If

    End Sub

    ''' <summary>
    ''' Runs when the picker's Checked state is written back. A checked picker stores its date
    ''' without the time part, and an unchecked one stores Date.MinValue.
    ''' </summary>
    Private Sub dtPreparedDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPreparedDtCheckBinder.Parse
        If dtPreparedDt.Checked = True Then
            WorksheetBO_.WSCommon.DatePrepared = CDate(dtPreparedDt.Value.ToShortDateString)
        Else
            WorksheetBO_.WSCommon.DatePrepared = CDate(Date.MinValue.ToShortDateString)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            ' Passes this control's fixed help key. Errors raised while showing help are reported
            ' in a message box.
            OnHelp("101")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
