' Keeps the case-information control's date pickers, entity radio buttons, tax ID boxes and
' contact lookup buttons in step with the business objects held in fields of this partial class.
' Each date has a Format handler and a Parse handler. Format pushes the object's date into the
' picker, or today when the object reports no date. Parse writes the picker back as short date
' text, or as the Date.MinValue text when the picker is unchecked. Lookup buttons open a modal
' contact list, copy the chosen row into one business object, then call the matching Map method so
' the controls reread that object.
#Region "Imports"

Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.UI
Imports System.Drawing
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Imports System.Data.OleDb


Imports ElbeZa.Utility
Imports ElbeZa.HUD.Public.Common


#End Region

Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl
    Implements IHUDControl

#Region " Methods "


    ''' <summary>
    ''' Runs when the binding formats a value for display. It sets the picker's Value directly and
    ''' leaves e.Value unchanged. When InitialDateExists is false the picker shows today, so a
    ''' missing date and today's date look the same on screen. The picker's Checked state is not
    ''' touched here.
    ''' </summary>
    Private Sub dtInitDepDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtInitDepDtCheckBinder.Format
        If grpBBO_.InitialDateExists Then
            dtpInitialDepositDate.Value = grpBBO_.InitialDate
        Else
            ' ToShortDateString gives text with no time part, and the assignment relies on VB
            ' converting that text back to a Date. The picker therefore receives today at
            ' midnight, read in the current culture's short date format.
            dtpInitialDepositDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub
    ''' <summary>
    ''' Runs when the binding pushes the control value back to the source. Checked decides between a
    ''' real date and the Date.MinValue text. For example, a checked picker showing 3:15 PM on some
    ''' day stores only that day's short date text; the time is dropped.
    ''' </summary>
    Private Sub dtInitDepDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtInitDepDtCheckBinder.Parse
        If dtpInitialDepositDate.Checked Then
            grpBBO_.InitialDate = Me.dtpInitialDepositDate.Value.ToShortDateString()
        Else
            ' The unchecked case stores the short date text of Date.MinValue, January 1 of year 1,
            ' instead of leaving the previous date in place.
            grpBBO_.InitialDate = Date.MinValue.ToShortDateString()
        End If

    End Sub

    ''' <summary>
    ''' Same Format rule as the initial deposit date, chosen by SecondDepositDateExists on the same
    ''' grpBBO_ object.
    ''' </summary>
    Private Sub dtSecDeposiDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSecDeposiDtCheckBinder.Format
        If grpBBO_.SecondDepositDateExists Then
            dtpSecDepositDate.Value = grpBBO_.SecondDepositDate
        Else
            dtpSecDepositDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Writes the second deposit date to grpBBO_ as short date text only. Unchecking the picker
    ''' replaces any earlier date with the Date.MinValue text.
    ''' </summary>
    Private Sub dtSecDeposiDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSecDeposiDtCheckBinder.Parse
        If dtpSecDepositDate.Checked Then
            grpBBO_.SecondDepositDate = Me.dtpSecDepositDate.Value.ToShortDateString()
        Else
            grpBBO_.SecondDepositDate = Date.MinValue.ToShortDateString()
        End If

    End Sub

    ''' <summary>
    ''' The mortgage contingency date follows the same rule: its Exists flag picks between the
    ''' stored date and today, and the picker's Checked state is left as it is.
    ''' </summary>
    Private Sub dtMortContDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMortContDtCheckBinder.Format
        If grpBBO_.MortContingDateExists Then
            dtpMortContDt.Value = grpBBO_.MortContingDate
        Else
            dtpMortContDt.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Checked, not the picker's date, decides whether a date was entered. A picker unchecked after
    ''' the user chose a date still saves the Date.MinValue text.
    ''' </summary>
    Private Sub dtMortContDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMortContDtCheckBinder.Parse
        If dtpMortContDt.Checked Then
            grpBBO_.MortContingDate = Me.dtpMortContDt.Value.ToShortDateString()
        Else
            grpBBO_.MortContingDate = Date.MinValue.ToShortDateString()
        End If

    End Sub

    ''' <summary>
    ''' The inspection date is the fourth date read from grpBBO_ in this file. Falling back to today
    ''' affects only what the picker shows, not the object.
    ''' </summary>
    Private Sub dtPropInspectionDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPropInspectionDtCheckBinder.Format
        If grpBBO_.InspectionDateExists Then
            dtpPropInspDate.Value = grpBBO_.InspectionDate
        Else
            dtpPropInspDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Saves the inspection date to grpBBO_ as short date text, or the Date.MinValue text when
    ''' unchecked.
    ''' </summary>
    Private Sub dtPropInspectionDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPropInspectionDtCheckBinder.Parse
        If dtpPropInspDate.Checked Then
            grpBBO_.InspectionDate = Me.dtpPropInspDate.Value.ToShortDateString()
        Else
            grpBBO_.InspectionDate = Date.MinValue.ToShortDateString()
        End If

    End Sub

    ''' <summary>
    ''' The buyer marriage date comes from grpBuyerBO_, the same object whose IsEntity flag the
    ''' buyer radio buttons below set.
    ''' </summary>
    Private Sub dtBMarriageDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtBMarriageDtCheckBinder.Format
        If grpBuyerBO_.MarriageDateExists Then
            dtpBMarriageDate.Value = grpBuyerBO_.MarriageDate
        Else
            dtpBMarriageDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Writes the buyer marriage date into grpBuyerBO_ with the same checked-or-MinValue rule. The
    ''' buyer lookup button also fills this object through CopyContactData.
    ''' </summary>
    Private Sub dtBMarriageDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtBMarriageDtCheckBinder.Parse
        If dtpBMarriageDate.Checked Then
            grpBuyerBO_.MarriageDate = Me.dtpBMarriageDate.Value.ToShortDateString()
        Else
            grpBuyerBO_.MarriageDate = Date.MinValue.ToShortDateString()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the buyer pair but reads grpSellerBO_, so the buyer and seller marriage pickers are
    ''' backed by separate objects.
    ''' </summary>
    Private Sub dtSMarriageDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSMarriageDtCheckBinder.Format
        If grpSellerBO_.MarriageDateExists Then
            dtpSMarriageDate.Value = grpSellerBO_.MarriageDate
        Else
            dtpSMarriageDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Saves only into grpSellerBO_; the buyer object is not touched.
    ''' </summary>
    Private Sub dtSMarriageDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSMarriageDtCheckBinder.Parse
        If dtpSMarriageDate.Checked Then
            grpSellerBO_.MarriageDate = Me.dtpSMarriageDate.Value.ToShortDateString()
        Else
            grpSellerBO_.MarriageDate = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' The deed, recording, commitment and policy dates all come from TitleBO_. The title lookup
    ''' button below fills that same object through CopyContactData before MapTitleControls rereads
    ''' it.
    ''' </summary>
    Private Sub dtDeedDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDeedDtCheckBinder.Format
        If TitleBO_.DeedDateExists Then
            dtpDeedDate.Value = TitleBO_.DeedDate
        Else
            dtpDeedDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Deed date goes back to TitleBO_ as short date text, or as the Date.MinValue text when the
    ''' picker is unchecked.
    ''' </summary>
    Private Sub dtDeedDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDeedDtCheckBinder.Parse
        If dtpDeedDate.Checked Then
            TitleBO_.DeedDate = Me.dtpDeedDate.Value.ToShortDateString()
        Else
            TitleBO_.DeedDate = Date.MinValue.ToShortDateString()
        End If

    End Sub


    ''' <summary>
    ''' Recording date display uses the same fallback to today when RecordingDateExists is false.
    ''' </summary>
    Private Sub dtRecordingDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtRecordingDtCheckBinder.Format
        If TitleBO_.RecordingDateExists Then
            dtpRecordingDate.Value = TitleBO_.RecordingDate
        Else
            dtpRecordingDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Any time of day on the picker is lost, because only ToShortDateString output reaches
    ''' TitleBO_.RecordingDate.
    ''' </summary>
    Private Sub dtRecordingDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtRecordingDtCheckBinder.Parse
        If dtpRecordingDate.Checked Then
            TitleBO_.RecordingDate = Me.dtpRecordingDate.Value.ToShortDateString()
        Else
            TitleBO_.RecordingDate = Date.MinValue.ToShortDateString()
        End If

    End Sub

    ''' <summary>
    ''' Commitment date display from TitleBO_; CommitmentDateExists decides whether the stored date
    ''' or today is shown.
    ''' </summary>
    Private Sub dtCommitmentDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtCommitmentDtCheckBinder.Format
        If TitleBO_.CommitmentDateExists Then
            dtpCommitmentDt.Value = TitleBO_.CommitmentDate
        Else
            dtpCommitmentDt.Value = System.DateTime.Today.ToShortDateString
        End If

    End Sub

    ''' <summary>
    ''' Stores the commitment date text, or the Date.MinValue text when dtpCommitmentDt is
    ''' unchecked.
    ''' </summary>
    Private Sub dtCommitmentDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtCommitmentDtCheckBinder.Parse
        If dtpCommitmentDt.Checked Then
            TitleBO_.CommitmentDate = Me.dtpCommitmentDt.Value.ToShortDateString()
        Else
            TitleBO_.CommitmentDate = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Policy date display, the last of the four TitleBO_ dates.
    ''' </summary>
    Private Sub dtPolicyDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPolicyDtCheckBinder.Format
        If TitleBO_.PolicyDateExists Then
            dtpPolicyDate.Value = TitleBO_.PolicyDate
        Else
            dtpPolicyDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Saves the policy date to TitleBO_ with the checked-or-MinValue rule.
    ''' </summary>
    Private Sub dtPolicyDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPolicyDtCheckBinder.Parse
        If dtpPolicyDate.Checked Then
            TitleBO_.PolicyDate = Me.dtpPolicyDate.Value.ToShortDateString()
        Else
            TitleBO_.PolicyDate = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' The ten miscellaneous dates map FieldN of MiscDateBO_ to dtpMiscDateN one to one, with N
    ''' running from 1 to 10. Nothing loops over them, so each extra field needs its own Format and
    ''' Parse pair wired through Handles.
    ''' </summary>
    Private Sub dtMisc1DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc1DtCheckBinder.Format
        If MiscDateBO_.Field1DateExists Then
            dtpMiscDate1.Value = MiscDateBO_.Field1Date
        Else
            dtpMiscDate1.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Parse for field 1. As with every pair, the text written depends on the current culture's
    ''' short date pattern.
    ''' </summary>
    Private Sub dtMisc1DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc1DtCheckBinder.Parse
        If dtpMiscDate1.Checked Then
            MiscDateBO_.Field1Date = Me.dtpMiscDate1.Value.ToShortDateString()
        Else
            MiscDateBO_.Field1Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Field 2 display; falls back to today when Field2DateExists is false.
    ''' </summary>
    Private Sub dtMisc2DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc2DtCheckBinder.Format
        If MiscDateBO_.Field2DateExists Then
            dtpMiscDate2.Value = MiscDateBO_.Field2Date
        Else
            dtpMiscDate2.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    Private Sub dtMisc2DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc2DtCheckBinder.Parse
        If dtpMiscDate2.Checked Then
            MiscDateBO_.Field2Date = Me.dtpMiscDate2.Value.ToShortDateString()
        Else
            MiscDateBO_.Field2Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Field 3 display follows the same rule.
    ''' </summary>
    Private Sub dtMisc3DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc3DtCheckBinder.Format
        If MiscDateBO_.Field3DateExists Then
            dtpMiscDate3.Value = MiscDateBO_.Field3Date
        Else
            dtpMiscDate3.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    Private Sub dtMisc3DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc3DtCheckBinder.Parse
        If dtpMiscDate3.Checked Then
            MiscDateBO_.Field3Date = Me.dtpMiscDate3.Value.ToShortDateString()
        Else
            MiscDateBO_.Field3Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Field 4 display follows the same rule.
    ''' </summary>
    Private Sub dtMisc4DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc4DtCheckBinder.Format
        If MiscDateBO_.Field4DateExists Then
            dtpMiscDate4.Value = MiscDateBO_.Field4Date
        Else
            dtpMiscDate4.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    Private Sub dtMisc4DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc4DtCheckBinder.Parse
        If dtpMiscDate4.Checked Then
            MiscDateBO_.Field4Date = Me.dtpMiscDate4.Value.ToShortDateString()
        Else
            MiscDateBO_.Field4Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Field 5 display follows the same rule.
    ''' </summary>
    Private Sub dtMisc5DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc5DtCheckBinder.Format
        If MiscDateBO_.Field5DateExists Then
            dtpMiscDate5.Value = MiscDateBO_.Field5Date
        Else
            dtpMiscDate5.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    Private Sub dtMisc5DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc5DtCheckBinder.Parse
        If dtpMiscDate5.Checked Then
            MiscDateBO_.Field5Date = Me.dtpMiscDate5.Value.ToShortDateString()
        Else
            MiscDateBO_.Field5Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Field 6 display follows the same rule.
    ''' </summary>
    Private Sub dtMisc6DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc6DtCheckBinder.Format
        If MiscDateBO_.Field6DateExists Then
            dtpMiscDate6.Value = MiscDateBO_.Field6Date
        Else
            dtpMiscDate6.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    Private Sub dtMisc6DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc6DtCheckBinder.Parse
        If dtpMiscDate6.Checked Then
            MiscDateBO_.Field6Date = Me.dtpMiscDate6.Value.ToShortDateString()
        Else
            MiscDateBO_.Field6Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Field 7 display follows the same rule.
    ''' </summary>
    Private Sub dtMisc7DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc7DtCheckBinder.Format
        If MiscDateBO_.Field7DateExists Then
            dtpMiscDate7.Value = MiscDateBO_.Field7Date
        Else
            dtpMiscDate7.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    Private Sub dtMisc7DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc7DtCheckBinder.Parse
        If dtpMiscDate7.Checked Then
            MiscDateBO_.Field7Date = Me.dtpMiscDate7.Value.ToShortDateString()
        Else
            MiscDateBO_.Field7Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Field 8 display follows the same rule.
    ''' </summary>
    Private Sub dtMisc8DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc8DtCheckBinder.Format
        If MiscDateBO_.Field8DateExists Then
            dtpMiscDate8.Value = MiscDateBO_.Field8Date
        Else
            dtpMiscDate8.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    Private Sub dtMisc8DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc8DtCheckBinder.Parse
        If dtpMiscDate8.Checked Then
            MiscDateBO_.Field8Date = Me.dtpMiscDate8.Value.ToShortDateString()
        Else
            MiscDateBO_.Field8Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Field 9 display follows the same rule.
    ''' </summary>
    Private Sub dtMisc9DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc9DtCheckBinder.Format
        If MiscDateBO_.Field9DateExists Then
            dtpMiscDate9.Value = MiscDateBO_.Field9Date
        Else
            dtpMiscDate9.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    Private Sub dtMisc9DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc9DtCheckBinder.Parse
        If dtpMiscDate9.Checked Then
            MiscDateBO_.Field9Date = Me.dtpMiscDate9.Value.ToShortDateString()
        Else
            MiscDateBO_.Field9Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Field 10 display, the last miscellaneous date.
    ''' </summary>
    Private Sub dtMisc10DtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc10DtCheckBinder.Format
        If MiscDateBO_.Field10DateExists Then
            dtpMiscDate10.Value = MiscDateBO_.Field10Date
        Else
            dtpMiscDate10.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Saves field 10. Like the other nine, it writes the Date.MinValue text rather than leaving
    ''' the old value when unchecked.
    ''' </summary>
    Private Sub dtMisc10DtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc10DtCheckBinder.Parse
        If dtpMiscDate10.Checked Then
            MiscDateBO_.Field10Date = Me.dtpMiscDate10.Value.ToShortDateString()
        Else
            MiscDateBO_.Field10Date = Date.MinValue.ToShortDateString()
        End If
    End Sub

#Region "Radio Button Events"
    ''' <summary>
    ''' CheckedChanged fires both when a radio button gains its check and when it loses it. The
    ''' guard lets only the newly checked button write. Switching from No to Yes fires both
    ''' handlers, but only this one sets grpBuyerBO_.IsEntity, to True.
    ''' </summary>
    Private Sub optB1EntityYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optB1EntityYes.CheckedChanged
        If Me.optB1EntityYes.Checked = True Then
            grpBuyerBO_.IsEntity = True
        End If
    End Sub

    ''' <summary>
    ''' An unchecked No button writes nothing. If neither button is ever checked, IsEntity keeps
    ''' whatever value grpBuyerBO_ already had.
    ''' </summary>
    Private Sub optB1EntityNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optB1EntityNo.CheckedChanged
        If Me.optB1EntityNo.Checked = True Then
            grpBuyerBO_.IsEntity = False
        End If
    End Sub


    ''' <summary>
    ''' The seller pair works the same way against grpSellerBO_, independently of the buyer flag.
    ''' </summary>
    Private Sub optS1EntityYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optS1EntityYes.CheckedChanged
        If Me.optS1EntityYes.Checked = True Then
            grpSellerBO_.IsEntity = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the seller IsEntity to False only when No becomes the checked button.
    ''' </summary>
    Private Sub optS1EntityNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optS1EntityNo.CheckedChanged
        If Me.optS1EntityNo.Checked = True Then
            grpSellerBO_.IsEntity = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Handles requires grp700BO_ to be declared WithEvents, so assigning a new object to that
    ''' field moves this subscription to the new instance. The handler only remaps the controls from
    ''' the object; it writes nothing back.
    ''' </summary>
    Private Sub grp700BO__UserNeedRefresh() Handles grp700BO_.UserNeedRefresh

        MapGrp700ScreenControls()

    End Sub


    ''' <summary>
    ''' Setting e.Cancel keeps focus in the text box until Common.IsValidTIN_SSN accepts its text.
    ''' Whether empty text passes is decided by that function.
    ''' </summary>
    Private Sub txtSeller1TaxID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSeller1TaxID.Validating
        Try

            If Not Common.IsValidTIN_SSN(Me.txtSeller1TaxID.Text) Then
                MessageBox.Show("Invalid Tax ID #.")
                e.Cancel = True
            End If

        Catch ex As Exception
            ' An exception from the check also cancels, so the user cannot leave the field while
            ' the check itself is failing.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Same check and message for txtS1N2TaxID.
    ''' </summary>
    Private Sub txtS1N2TaxID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtS1N2TaxID.Validating

        Try

            If Not Common.IsValidTIN_SSN(Me.txtS1N2TaxID.Text) Then
                MessageBox.Show("Invalid Tax ID #.")
                e.Cancel = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Same check for the buyer tax ID; a rejected value keeps focus here.
    ''' </summary>
    Private Sub txtBuyer1TaxID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBuyer1TaxID.Validating
        Try

            If Not Common.IsValidTIN_SSN(Me.txtBuyer1TaxID.Text) Then
                MessageBox.Show("Invalid Tax ID #.")
                e.Cancel = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Same check for txtB1N2TaxID.
    ''' </summary>
    Private Sub txtB1N2TaxID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB1N2TaxID.Validating

        Try

            If Not Common.IsValidTIN_SSN(Me.txtB1N2TaxID.Text) Then
                MessageBox.Show("Invalid Tax ID #.")
                e.Cancel = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Same check, but with a message naming the settlement agent so the user can tell which box
    ''' failed.
    ''' </summary>
    Private Sub txtSettleAgentTin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSettleAgentTin.Validating
        Try
            If Not Common.IsValidTIN_SSN(Me.txtSettleAgentTin.Text) Then
                MessageBox.Show("Invalid Settlement Agent Tax ID #.")
                e.Cancel = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub

#Region " Lists Events "

#Region " Buyers / Sellers / Lenders "
    ''' <summary>
    ''' ShowDialog blocks until frmContacts closes. SelectedRow is then read whatever the dialog
    ''' result was, so only a non-Nothing row triggers a change. The copy happens before Using
    ''' disposes the form.
    ''' </summary>
    Private Sub btnBuyer1List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyer1List.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                ' Copy before map: MapBuyersControls refreshes the controls from grpBuyerBO_, so
                ' calling it first would show the old contact.
                grpBuyerBO_.CopyContactData(frm.SelectedRow)
                MapBuyersControls()
            End If
            End Using

        Catch ex As System.Exception
            ' Errors from the dialog, the copy or the mapping are shown and then swallowed. A
            ' failure inside MapBuyersControls can leave grpBuyerBO_ updated while the controls
            ' still show the old contact.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The seller lookup fills grpSellerBO_, then MapSellersControls redraws from it.
    ''' </summary>
    Private Sub btnSeller1List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeller1List.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                grpSellerBO_.CopyContactData(frm.SelectedRow)
                MapSellersControls()
            End If
            End Using

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The first lender goes to grpLenderBO_ and is redrawn by MapMainLenderControls.
    ''' </summary>
    Private Sub btnLener1List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLener1List.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                grpLenderBO_.CopyContactData(frm.SelectedRow)
                MapMainLenderControls()
            End If
            End Using

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The second lender fills CaseLenderBO_, a different object from grpLenderBO_, so the two
    ''' lender lookups never overwrite each other.
    ''' </summary>
    Private Sub btnLener2List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLener2List.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                CaseLenderBO_.CopyContactData(frm.SelectedRow)
                MapCaseLender2Controls()
            End If
            End Using

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Payments "

    ''' <summary>
    ''' Payment 1 uses PaymentMC1BO_; cancelling the dialog without a selection leaves it unchanged.
    ''' </summary>
    Private Sub btnPay1List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay1List.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                PaymentMC1BO_.CopyContactData(frm.SelectedRow)
                MapPayment1Controls()
            End If
            End Using

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Payment 2 uses PaymentMC2BO_, separate from payment 1.
    ''' </summary>
    Private Sub btnPay2List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay2List.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                PaymentMC2BO_.CopyContactData(frm.SelectedRow)
                MapPayment2Controls()
            End If
            End Using

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Other Parties "

    ''' <summary>
    ''' The attorney contact fills AttorneyBO_, then MapOtherAttorneyControls refreshes the screen.
    ''' </summary>
    Private Sub btnAttorneyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttorneyList.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                AttorneyBO_.CopyContactData(frm.SelectedRow)
                MapOtherAttorneyControls()
            End If
            End Using

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Realtor 1 fills Realtor1BO_ and redraws with MapRealtor1Controls.
    ''' </summary>
    Private Sub btnRealtor1List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRealtor1List.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                Realtor1BO_.CopyContactData(frm.SelectedRow)
                MapRealtor1Controls()
            End If
            End Using

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Realtor 2 fills Realtor2BO_; each realtor button touches only its own object.
    ''' </summary>
    Private Sub btnRealtor2List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRealtor2List.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                Realtor2BO_.CopyContactData(frm.SelectedRow)
                MapRealtor2Controls()
            End If
            End Using

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Title "

    ''' <summary>
    ''' Copies the chosen contact into TitleBO_, the same object that backs the four title date
    ''' pickers. MapTitleControls then rereads it.
    ''' </summary>
    Private Sub btnTitleList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTitleList.Click
        Try
            Using frm As New frmContacts
            frm.ShowDialog()

            If Not frm.SelectedRow Is Nothing Then
                TitleBO_.CopyContactData(frm.SelectedRow)
                MapTitleControls()
            End If
            End Using

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#End Region


#End Region

End Class
