' Connects the Sole control's buttons, option buttons, bound date picker and business-object
' events to the worksheet business objects. Each button that opens a data-editing dialog clears
' IsControlActive first, so the event handlers below ignore business-object events raised while
' the dialog edits data. Its Finally block then sets the flag back and calls MapSoleShareCommon
' once to bring the screen back in line. Option-button handlers write enum values into
' CustodialBO_, NonCustodialBO_, CaseInfoBO_ or CommentsBO_. The business-object event handlers
' remap their sections only while the control is active.
Namespace Controls
Partial Public Class Sole
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

    ''' <summary>
    ''' The custodial party; both parties raise UserNeedRefresh, which is handled by one shared handler.
    ''' </summary>
    Private WithEvents CustodialBO_ As BO.MainParty
    Public Delegate Sub RefreshCaptionEventHandler()

    Private Sub btnN2_NCP_ODD_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnN2_NCP_ODD.Click
        ' IsControlActive stays False for the whole modal dialog, and Finally restores it even
        ' when the dialog throws. That way the single MapSoleShareCommon call afterwards, not many
        ' mid-dialog refreshes, updates the screen.
        Try
            Me.IsControlActive = False
            Dim frmODD_ As New Forms.frmODD(WorkSheetBO_, Income.LoadType.NonCustodial)
            frmODD_.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.IsControlActive = True
            MapSoleShareCommon()
        End Try
    End Sub

    Private Sub btnLine8_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnLine8.Click
        Try
            Me.IsControlActive = False
            ' With zero or negative children the thrown message goes to this method's own Catch
            ' and the dialog never opens, but Finally still remaps. With 2 children, CInt passes 2
            ' to the dialog.
            If Me.GrpPartyBO_.NumOfChildren.GetAmount <= 0 Then
                Throw New Exception("Please enter # of Children.")
            End If
            Dim frma As New Forms.frmChildCare(WorkSheetBO_, WorkSheetBO_.Custodial, _
                WorkSheetBO_.NonCustodial, CInt(Me.GrpPartyBO_.NumOfChildren.GetAmount))
            frma.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.IsControlActive = True
            MapSoleShareCommon()
        End Try
    End Sub

    Private Sub btnHealthCare_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnHealthCare.Click
        Try
            Me.IsControlActive = False
            ' Only the two party objects are passed here, unlike the other dialogs, which also
            ' receive WorkSheetBO_.
            Dim frmmA As New Forms.frmHealthCare(WorkSheetBO_.Custodial, WorkSheetBO_.NonCustodial)
            frmmA.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.IsControlActive = True
            MapSoleShareCommon()
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both income buttons. It opens the income dialog for both parties
    ''' (LoadType.Both), whereas the ODD dialog loads the non-custodial party only.
    ''' </summary>
    Private Sub ShowIncome(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnN1.Click, btnN4.Click

        Try
            Me.IsControlActive = False
            Dim frm_ As Forms.frmIncome
            frm_ = New Forms.frmIncome(WorkSheetBO_, Income.LoadType.Both)
            frm_.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.IsControlActive = True
            MapSoleShareCommon()
        End Try
    End Sub

#Region "Case Info"

#Region "Custodial Updated"

    Private Sub optPlaintiff_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles optPlaintiff.CheckedChanged

        ' CheckedChanged fires for both the button being cleared and the one being set. Testing
        ' Checked makes only the newly selected button write to CaseInfoBO_.
        If (optPlaintiff.Checked) Then
            CaseInfoBO_.CustodialParentIs = Common.CustodialParentIs.Plaintiff
        End If
    End Sub

    Private Sub optDefendant_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles optDefendant.CheckedChanged

        If (optDefendant.Checked) Then
            CaseInfoBO_.CustodialParentIs = Common.CustodialParentIs.Defendant
        End If

    End Sub
#End Region

#Region "Custodial"
    Private Sub CustodialTaxMethodChanged(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) _
         Handles optTaxMethod_App9H_C.CheckedChanged, optTaxMethod_Circe_C.CheckedChanged, _
         optTaxMethod_Other_C.CheckedChanged

        ' Three separate tests rather than ElseIf. The handler runs once for the cleared button
        ' and once for the newly checked one, and each run writes only the method of whichever
        ' button is currently checked.
        If optTaxMethod_App9H_C.Checked Then
            Me.CustodialBO_.TaxMethod = Common.TaxMethod.App9H
        End If
        If optTaxMethod_Circe_C.Checked Then
            Me.CustodialBO_.TaxMethod = Common.TaxMethod.CircE
        End If
        If optTaxMethod_Other_C.Checked Then
            Me.CustodialBO_.TaxMethod = Common.TaxMethod.Other
        End If

        ' The withholding amount can be edited only for the Other method. For example, choosing
        ' Circe sets CircE and disables the field.
        uccIncometaxWithheld_C.Enabled = Me.CustodialBO_.TaxMethod = Common.TaxMethod.Other
    End Sub

#End Region

#Region "Non Custodial"
    Private Sub NonCustodialTaxMethodChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles optTaxMethod_App9H_NC.CheckedChanged, optTaxMethod_Circe_NC.CheckedChanged, _
        optTaxMethod_Other_NC.CheckedChanged

        If optTaxMethod_App9H_NC.Checked Then
            Me.NonCustodialBO_.TaxMethod = Common.TaxMethod.App9H
        End If
        If optTaxMethod_Circe_NC.Checked Then
            Me.NonCustodialBO_.TaxMethod = Common.TaxMethod.CircE
        End If
        If optTaxMethod_Other_NC.Checked Then
            Me.NonCustodialBO_.TaxMethod = Common.TaxMethod.Other
        End If

        ' Mirrors the custodial rule: the non-custodial withholding field is enabled only when
        ' TaxMethod is Other.
        uccIncometaxWithheld_NC.Enabled = Me.NonCustodialBO_.TaxMethod = Common.TaxMethod.Other
    End Sub
#End Region


    Private Sub optChildSupportOrder_Was_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles optChildSupportOrder_Was.CheckedChanged

        ' Only the button that became checked writes the flag, so the Was and WasNot handlers
        ' never overwrite each other.
        If Me.optChildSupportOrder_Was.Checked Then
            Me.CommentsBO_.ChildSupportOrderFlag = Common.ChildSupportOrderFlagType.Was
        End If
    End Sub

    Private Sub optChildSupportOrder_WasNot_CheckedChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles optChildSupportOrder_WasNot.CheckedChanged

        If Me.optChildSupportOrder_WasNot.Checked Then
            Me.CommentsBO_.ChildSupportOrderFlag = Common.ChildSupportOrderFlagType.WasNot
        End If
    End Sub

    Private Sub RefreshCaseInfo(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles CaseInfoBO_.UserNeedRefresh, CaseInfoBO_.CustodialParentChanged

        ' Case-info changes are ignored while this control is inactive, for example during a
        ' dialog or while another tab is shown. When active, the case-info, sole/share, husband
        ' and wife sections are all remapped from the business objects.
        If Not IsControlActive Then
            Exit Sub
        End If

        'reset values on Tabs
        Me.MapCaseInfoControls()
        Me.MapSoleShareCommon()
        Me.MapHusbandInfo()
        Me.MapWifeInfo()
    End Sub

    Private Sub GrpPartyBO__InvalidNumOfChildrenOver12Warning _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles GrpPartyBO_.InvalidNumOfChildrenOver12Warning

        ' The guard keeps the warning from appearing while the control is inactive.
        If Not IsControlActive Then
            Exit Sub
        End If

        MessageBox.Show("# of Children Over 12 exceeds total # of Children", _
            "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    Private Sub UserNeedRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CustodialBO_.UserNeedRefresh, NonCustodialBO_.UserNeedRefresh, GrpPartyBO_.UserNeedRefresh

        ' Any UserNeedRefresh from either party or the group only remaps the shared sole/share
        ' area, and only while the control is active.
        If Not IsControlActive Then
            Exit Sub
        End If

        Me.MapSoleShareCommon()
    End Sub

#End Region

#Region "Comments And Rebuttal"
    Private Sub CommentsBO__OnAutoInsertOver12Notes _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CommentsBO_.OnAutoInsertOver12Notes

        If Not IsControlActive Then
            Exit Sub
        End If

        ' Auto-inserted over-12 notes change CommentsBO_, so only the comments controls are
        ' remapped.
        Me.MapCommentsControls()
    End Sub
#End Region

    Private Sub dtSignDtCheckBinder_Format(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSignDtCheckBinder.Format

        ' The handler writes dtpDate directly instead of setting e.Value. A worksheet with no sign
        ' date shows today's date instead.
        If WorkSheetBO_.SignDateExists Then
            dtpDate.Value = WorkSheetBO_.SignDate
        Else
            dtpDate.Value = Date.Today.ToShortDateString
        End If
    End Sub

    Private Sub dtSignDtCheckBinder_Parse(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSignDtCheckBinder.Parse

        ' An unchecked picker stores Date.MinValue as the sign date. Both branches pass a
        ' short-date string into SignDate.
        If dtpDate.Checked Then
            WorkSheetBO_.SignDate = dtpDate.Value.ToShortDateString
        Else
            WorkSheetBO_.SignDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    Private Sub chkCalc_C_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chkCalc_C.CheckedChanged

        ' While automatic calculation is checked, the custodial allowances box is read-only.
        uneNumWitholdingAllowances_C.ReadOnly = chkCalc_C.Checked
    End Sub

    Private Sub chkCalc_NC_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chkCalc_NC.CheckedChanged

        ' The same rule applies to the non-custodial allowances box.
        uneNumWitholdingAllowances_NC.ReadOnly = chkCalc_NC.Checked
    End Sub

    Private Sub Amt_OnFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uneNumOvernights_C.GotFocus, uneNumOvernights_NC.GotFocus, _
        uneNumWitholdingAllowances_NC.GotFocus, uneNumOfChildren.GotFocus, _
        uneNumWitholdingAllowances_C.GotFocus, uneNumOfChildrenOver12.GotFocus
        ' sender is typed Object, so SelectAll is a late-bound call on whichever numeric editor
        ' gained focus. Selecting the whole value lets typing replace it.
        sender.SelectAll()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnHelp.Click

        Try
            ' The help dialog edits no worksheet data, so IsControlActive is left alone and no
            ' remap follows.
            Dim freport As New Forms.frmHelp(Forms.frmHelp.HelpType.Withholding)
            freport.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Label31.Click

    End Sub
End Class
End Namespace
