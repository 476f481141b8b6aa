' Keeps the HUD1 screen in step with its group business objects and reacts to user actions on it.
' Date pickers that have check boxes are bound through Format and Parse handlers: a date missing
' from the business object shows as today on screen, and an unchecked picker is stored as
' Date.MinValue. Group objects raise UserNeedRefresh to have their own screen controls re-mapped,
' while amount-change events only set flags. Include check boxes move the matching amount editors
' between two columns. Tab events warn before ledger, 1099 and release-track data are first built,
' build that data on entry, and offer to save changed document-template data on leaving the
' documents tab. Several buttons and keys open modal dialogs over the shared purchase object.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.DAL
Imports ElbeZa.HUD.DAL.Purchase
Imports ElbeZa.HUD.GUI.Forms
Imports ElbeZa.HUD.BO.Validation
Imports System.IO
Imports ElbeZa.HUD.BO.Documents
Imports Infragistics.Win

Imports ElbeZa.HUD.GUI.Forms.CheckPrint
Imports ElbeZa.HUD.GUI.Forms.Search
Imports ElbeZa.HUD.GUI.Utilities
Imports ElbeZa.HUD.GUI.ModuleData

Namespace Controls
    Partial Public Class HUD1
        Inherits System.Windows.Forms.UserControl
        Implements IHudRefControl

#Region "Data Binding"
        ''' <summary>
        ''' Parse runs when the binding pushes the picker back into the business object. A checked
        ''' picker stores only its date part as a short date string, so any time of day on the
        ''' picker is dropped. An unchecked picker stores Date.MinValue, which is how an empty 510
        ''' from-date is written.
        ''' </summary>
        Private Sub dt510FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt510FromCheckBinder.Parse
            If dtp510From.Checked Then
                grp500BO_.Line10.FromDate = dtp510From.Value.ToShortDateString
            Else
                ' Date.MinValue is also handed over as a short date string, so both branches give
                ' the property the same text form.
                grp500BO_.Line10.FromDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' Format runs when the binding pulls from the business object into the picker.
        ''' ToDateExists picks the source: a stored 510 to-date is shown as it is, otherwise the
        ''' picker falls back to today's date.
        ''' </summary>
        Private Sub dt510ToCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt510ToCheckBinder.Format
            If grp500BO_.Line10.ToDateExists Then
                dtp510To.Value = grp500BO_.Line10.ToDate
            Else
                ' Only the picker's Value is set here. Its Checked state is left as it was, so a
                ' fallback to today does not by itself mark the date as entered.
                dtp510To.Value = Date.Today.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' Checked decides what is stored for the 510 to-date: the picker's date, or Date.MinValue
        ''' if the user cleared the check box.
        ''' </summary>
        Private Sub dt510ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt510ToCheckBinder.Parse
            If dtp510To.Checked Then
                ' ToShortDateString formats with the current culture. The property receives text,
                ' not the Date itself.
                grp500BO_.Line10.ToDate = dtp510To.Value.ToShortDateString
            Else
                grp500BO_.Line10.ToDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        Private Sub dt511FromCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt511FromCheckBinder.Format
            If grp500BO_.Line11.FromDateExists Then
                dtp511From.Value = grp500BO_.Line11.FromDate
            Else
                dtp511From.Value = Date.Today.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' Unchecking the 511 from-date picker writes Date.MinValue, so the earlier date is cleared
        ''' rather than kept.
        ''' </summary>
        Private Sub dt511FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt511FromCheckBinder.Parse
            If dtp511From.Checked Then
                grp500BO_.Line11.FromDate = dtp511From.Value.ToShortDateString
            Else
                grp500BO_.Line11.FromDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        Private Sub dt511ToCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt511ToCheckBinder.Format
            If grp500BO_.Line11.ToDateExists Then
                dtp511To.Value = grp500BO_.Line11.ToDate
            Else
                dtp511To.Value = Date.Today.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' Stores the 511 to-date from the picker, or Date.MinValue when the picker is unchecked.
        ''' </summary>
        Private Sub dt511ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt511ToCheckBinder.Parse
            If dtp511To.Checked Then
                grp500BO_.Line11.ToDate = dtp511To.Value.ToShortDateString
            Else
                grp500BO_.Line11.ToDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        Private Sub dt512FromCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt512FromCheckBinder.Format
            If grp500BO_.Line12.FromDateExists Then
                dtp512From.Value = grp500BO_.Line12.FromDate
            Else
                dtp512From.Value = Date.Today.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' Each Parse handler reads Checked first. A picker that the user unchecked after choosing
        ''' a date therefore still clears the field.
        ''' </summary>
        Private Sub dt512FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt512FromCheckBinder.Parse
            If dtp512From.Checked Then
                grp500BO_.Line12.FromDate = dtp512From.Value.ToShortDateString
            Else
                grp500BO_.Line12.FromDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        Private Sub dt512ToCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt512ToCheckBinder.Format
            If grp500BO_.Line12.ToDateExists Then
                dtp512To.Value = grp500BO_.Line12.ToDate
            Else
                dtp512To.Value = Date.Today.ToShortDateString
            End If
        End Sub
        Private Sub dt512ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt512ToCheckBinder.Parse
            If dtp512To.Checked Then
                grp500BO_.Line12.ToDate = dtp512To.Value.ToShortDateString
            Else
                grp500BO_.Line12.ToDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' The settlement date sits on the settlement group object rather than on a numbered line.
        ''' Its handler pair works the same way: a stored date or today on the way in, and the
        ''' picker's date or Date.MinValue on the way out.
        ''' </summary>
        Private Sub dtSettleDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSettleDtCheckBinder.Format
            If grpSettlementBO_.SettlementDateExists Then
                dtpSettlementDate.Value = grpSettlementBO_.SettlementDate
            Else
                dtpSettlementDate.Value = Date.Today.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' An unchecked settlement picker stores Date.MinValue, so SettlementDateExists is the flag
        ''' that later Format calls read.
        ''' </summary>
        Private Sub dtSettleDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtSettleDtCheckBinder.Parse
            If dtpSettlementDate.Checked Then
                grpSettlementBO_.SettlementDate = dtpSettlementDate.Value.ToShortDateString
            Else
                grpSettlementBO_.SettlementDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' The funding date uses FundingDateExists to choose between the stored funding date and
        ''' today.
        ''' </summary>
        Private Sub dtFundDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtFundDtCheckBinder.Format
            If grpSettlementBO_.FundingDateExists Then
                dtpFundingDate.Value = grpSettlementBO_.FundingDate
            Else
                dtpFundingDate.Value = Date.Today.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' Writes the funding date back. Unchecking the picker clears it to Date.MinValue.
        ''' </summary>
        Private Sub dtFundDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtFundDtCheckBinder.Parse
            If dtpFundingDate.Checked Then
                grpSettlementBO_.FundingDate = dtpFundingDate.Value.ToShortDateString
            Else
                grpSettlementBO_.FundingDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        Private Sub dt901FromCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt901FromCheckBinder.Format
            If grp900BO_.Line1DatesRate.FromDateExists Then
                dtp901From.Value = grp900BO_.Line1DatesRate.FromDate
            Else
                dtp901From.Value = Date.Today.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' Stores the 901 from-date on Line1DatesRate, or Date.MinValue when unchecked.
        ''' </summary>
        Private Sub dt901FromCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt901FromCheckBinder.Parse
            If dtp901From.Checked Then
                grp900BO_.Line1DatesRate.FromDate = dtp901From.Value.ToShortDateString
            Else
                grp900BO_.Line1DatesRate.FromDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' The 901 to-date picker shows the stored to-date, or today when none exists.
        ''' </summary>
        Private Sub dt901ToCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt901ToCheckBinder.Format
            If grp900BO_.Line1DatesRate.ToDateExists Then
                dtp901To.Value = grp900BO_.Line1DatesRate.ToDate
            Else
                dtp901To.Value = Date.Today.ToShortDateString
            End If
        End Sub
        ''' <summary>
        ''' Stores the 901 to-date, or Date.MinValue when the picker is unchecked.
        ''' </summary>
        Private Sub dt901ToCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dt901ToCheckBinder.Parse
            If dtp901To.Checked Then
                grp900BO_.Line1DatesRate.ToDate = dtp901To.Value.ToShortDateString
            Else
                grp900BO_.Line1DatesRate.ToDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        'Started code changes from here for add the Closing date tab
        Private Sub dtClosingDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtClosingDtCheckBinder.Format
            ' The closing date of group 1400 follows the same Format rule, keyed on
            ' ClosingDateExists.
            If grp1400BO_.ClosingDateExists Then
                dtpClosingDate.Value = grp1400BO_.ClosingDate
            Else
                dtpClosingDate.Value = Date.Today.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' Writes the closing date back to group 1400, or Date.MinValue when unchecked.
        ''' </summary>
        Private Sub dtClosingDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtClosingDtCheckBinder.Parse
            If dtpClosingDate.Checked Then
                grp1400BO_.ClosingDate = dtpClosingDate.Value.ToShortDateString
            Else
                grp1400BO_.ClosingDate = Date.MinValue.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' When the purchase object reports a change to its allowed-character setting, the control
        ''' reruns SetUnlimitedCharAllowed so that it follows the new setting.
        ''' </summary>
        Private Sub PurchaseBO__OnCharAllowedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PurchaseBO_.OnCharAllowedChanged
            SetUnlimitedCharAllowed()
        End Sub


#End Region

        ''' <summary>
        ''' Only records that the contract price changed, by setting mbContractAmtChanged. This
        ''' handler does no recalculation itself.
        ''' </summary>
        Private Sub grp100BO__ContractPriceChanged() Handles grp100BO_.ContractPriceChanged
            mbContractAmtChanged = True

        End Sub

#Region "Group Events"

        ''' <summary>
        ''' Each UserNeedRefresh handler answers its own group object by rerunning that group's
        ''' MapGrp…ScreenControls. Only that group's controls are reloaded, not the whole screen.
        ''' </summary>
        Private Sub grp100BO__UserNeedRefresh() Handles grp100BO_.UserNeedRefresh
            MapGrp100ScreenControls()
        End Sub

        ''' <summary>
        ''' As with the contract price, a change to the principal loan amount is only flagged, here
        ''' in mbPrincipalloanAmtChanged.
        ''' </summary>
        Private Sub grp200BO__PrincipalLoanAmtChanged() Handles grp200BO_.PrincipalLoanAmtChanged
            mbPrincipalloanAmtChanged = True
        End Sub

        ''' <summary>
        ''' Group 200 re-maps its own controls on request. The same one-to-one pairing holds for
        ''' groups 300 through 1400 below.
        ''' </summary>
        Private Sub grp200BO__UserNeedRefresh() Handles grp200BO_.UserNeedRefresh
            MapGrp200ScreenControls()
        End Sub
        Private Sub grp300BO__UserNeedRefresh() Handles grp300BO_.UserNeedRefresh
            MapGrp300ScreenControls()
        End Sub

        Private Sub grp400BO__UserNeedRefresh() Handles grp400BO_.UserNeedRefresh
            MapGrp400ScreenControls()
        End Sub
        Private Sub grp500BO__UserNeedRefresh() Handles grp500BO_.UserNeedRefresh
            MapGrp500ScreenControls()
        End Sub

        Private Sub grp600BO__UserNeedRefresh() Handles grp600BO_.UserNeedRefresh
            MapGrp600ScreenControls()
        End Sub
        Private Sub grp700BO__UserNeedRefresh() Handles grp700BO_.UserNeedRefresh
            MapGrp700ScreenControls()
        End Sub
        Private Sub grp800BO__UserNeedRefresh() Handles grp800BO_.UserNeedRefresh
            MapGrp800ScreenControls()
        End Sub
        Private Sub grp900BO__UserNeedRefresh() Handles grp900BO_.UserNeedRefresh
            MapGrp900ScreenControls()
        End Sub
        Private Sub grp1000BO__UserNeedRefresh() Handles grp1000BO_.UserNeedRefresh
            MapGrp1000ScreenControls()
        End Sub
        Private Sub grp1100BO__UserNeedRefresh() Handles grp1100BO_.UserNeedRefresh
            MapGrp1100ScreenControls()
        End Sub
        Private Sub grp1200BO__UserNeedRefresh() Handles grp1200BO_.UserNeedRefresh
            MapGrp1200ScreenControls()
        End Sub
        Private Sub grp1300BO__UserNeedRefresh() Handles grp1300BO_.UserNeedRefresh
            MapGrp1300ScreenControls()
        End Sub
        ''' <summary>
        ''' Group 1400 is re-mapped through MapGrp1400ScreenControls, the same way as the numbered
        ''' groups above.
        ''' </summary>
        Private Sub grp1400BO__UserNeedRefresh() Handles grp1400BO_.UserNeedRefresh
            MapGrp1400ScreenControls()
        End Sub
#End Region
#Region "CheckBoxes checkedchanged controls"

        Private Sub chk1102Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1102Include.CheckedChanged

            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1102Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1102Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1102Payor.Location.Y - 2
            End If
            uce1102Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            ' Visibility follows the same Checked value, so the dollar sign appears only while the
            ' editor sits in the include column.
            lbl1102DollarSign.Visible = chk1102Include.Checked
        End Sub

        Private Sub chk1104Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1104Include.CheckedChanged

            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1104Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1104Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1104Payor.Location.Y - 2
            End If
            uce1104Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1104DollarSign.Visible = chk1104Include.Checked
        End Sub

        Private Sub chk1109Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1109Include.CheckedChanged

            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1109Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1109Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1109Payor.Location.Y - 2
            End If
            uce1109Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1109DollarSign.Visible = chk1109Include.Checked
            ' While the amount is included, the Net check box is disabled. Its checked value is
            ' left unchanged, only its availability changes.
            chk1109Net.Enabled = Not (chk1109Include.Checked)

        End Sub

        Private Sub chk1110Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1110Include.CheckedChanged

            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1110Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1110Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1110Payor.Location.Y - 2
            End If
            uce1110Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1110DollarSign.Visible = chk1110Include.Checked
            chk1110Net.Enabled = Not (chk1110Include.Checked)
        End Sub

        Private Sub chk1111Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1111Include.CheckedChanged
            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1111Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1111Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1111Payor.Location.Y - 2
            End If
            uce1111Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1111DollarSign.Visible = chk1111Include.Checked
            chk1111Net.Enabled = Not (chk1111Include.Checked)
        End Sub

        ''' <summary>
        ''' The 1300 lines move their editors the same way but have no Net check box to lock.
        ''' </summary>
        Private Sub chk1302Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1302Include.CheckedChanged

            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1302Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1302Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1302Payor.Location.Y - 2
            End If

            uce1302Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1302DollarSign.Visible = chk1302Include.Checked

        End Sub

        Private Sub chk1303Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1303Include.CheckedChanged

            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1303Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1303Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1303Payor.Location.Y - 2
            End If
            uce1303Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1303DollarSign.Visible = chk1303Include.Checked
        End Sub

        Private Sub chk1304Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1304Include.CheckedChanged
            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1304Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1304Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1304Payor.Location.Y - 2
            End If
            uce1304Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1304DollarSign.Visible = chk1304Include.Checked
        End Sub

        Private Sub chk1305Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1305Include.CheckedChanged
            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1305Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1305Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1305Payor.Location.Y - 2
            End If
            uce1305Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1305DollarSign.Visible = chk1305Include.Checked
        End Sub

        Private Sub chk1306Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1306Include.CheckedChanged
            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1306Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1306Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1306Payor.Location.Y - 2
            End If
            uce1306Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1306DollarSign.Visible = chk1306Include.Checked
        End Sub

        Private Sub chk1307Include_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1307Include.CheckedChanged
            Dim XLocation As Integer
            Dim YLocation As Integer
            If chk1307Include.Checked = True Then
                XLocation = IncludeXPos
                YLocation = chk1307Include.Location.Y - 3
            Else
                XLocation = ActualXPos
                YLocation = txt1307Payor.Location.Y - 2
            End If
            uce1307Amt_B.Location = New System.Drawing.Point(XLocation, YLocation)
            lbl1307DollarSign.Visible = chk1307Include.Checked
        End Sub
#End Region
#Region "Loan Type Selection"

        ''' <summary>
        ''' Only the button that became checked writes the loan type. A radio switch raises
        ''' CheckedChanged for the button losing the check and for the one gaining it. The If skips
        ''' the losing one, so switching from FHA to VA writes VA once and never writes FHA back.
        ''' </summary>
        Private Sub optFHA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If optFHA.Checked Then
                grpBBO_.LoanType = Constants.LoanType.FHA
            End If
        End Sub

        Private Sub optRHS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If optRHS.Checked Then
                grpBBO_.LoanType = Constants.LoanType.RHS
            End If
        End Sub

        Private Sub optConvUnins_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If optConvUnins.Checked Then
                grpBBO_.LoanType = Constants.LoanType.CONVENTIONAL_UNINS
            End If
        End Sub

        Private Sub optVA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If optVA.Checked Then
                grpBBO_.LoanType = Constants.LoanType.VA
            End If
        End Sub

        Private Sub optConvIns_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If optConvIns.Checked Then
                grpBBO_.LoanType = Constants.LoanType.CONVENTIONAL_INS
            End If
        End Sub

        ''' <summary>
        ''' Choosing None sets the loan type to Constants.LoanType.None, using the same
        ''' only-when-checked guard.
        ''' </summary>
        Private Sub optNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNone.CheckedChanged
            If optNone.Checked Then
                grpBBO_.LoanType = Constants.LoanType.None
            End If
        End Sub

#End Region


        ''' <summary>
        ''' Fires as the 1007 editor is about to leave edit mode, and reads Line7Amount on the group
        ''' 1000 object rather than the editor text. A positive value such as 25 triggers a warning
        ''' whose default answer is No. Answering No resets the amount to 0 and cancels the exit,
        ''' keeping the user in the editor. Yes keeps 25. Zero or negative amounts pass without a
        ''' prompt.
        ''' </summary>
        Private Sub uce1007Amt_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles uce1007Amt.BeforeExitEditMode
            If grp1000BO_.Line7Amount > 0 Then
                Dim opVal As DialogResult
                Dim sMessage As String
                sMessage = "This amount is always entered as negative number or 0, except for amounts due to rounding." + vbCrLf + "You have entered a positive number. Do you want to proceed?"
                opVal = MessageBox.Show(sMessage, "1007.", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                If opVal = Windows.Forms.DialogResult.No Then
                    grp1000BO_.Line7Amount = 0
                    e.Cancel = True
                End If


            End If
        End Sub

        'Start code for updating leading blank 
        '** If grp1100 BO 1103 line payor is blank  then updating same 1101 line payor ** 
        '              and if BO 1104 line payor is blank then updating same 1101 line payor **


        Private Sub txt1101Payor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt1101Payor.Validating
            ' Only blank payors are filled. IsNullOrEmpty treats Nothing and an empty string
            ' alike, so a payor holding a single space counts as filled and is kept. Validation
            ' itself is never cancelled.
            If String.IsNullOrEmpty(Me.txt1103Payor.Text) Then
                Me.txt1103Payor.Text = txt1101Payor.Text
            End If

            If String.IsNullOrEmpty(Me.txt1104Payor.Text) Then
                Me.txt1104Payor.Text = txt1101Payor.Text
            End If
        End Sub

        ''' <summary>
        ''' Clicking the 201 label opens the same detail dialog as typing into the 201 amount.
        ''' </summary>
        Private Sub lbl201_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl201.Click
            Show210DetailForm()
        End Sub

        ''' <summary>
        ''' Any key other than Tab, Shift, Alt (Keys.Menu) or Control opens the 201 detail dialog
        ''' instead of editing. Tab is let through so focus can move past the field. Bare modifier
        ''' presses are also let through, so pressing Shift for Shift+Tab does not open the dialog.
        ''' SuppressKeyPress stops the key from reaching the editor.
        ''' </summary>
        Private Sub uce201Amt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uce201Amt.KeyDown
            ' And evaluates all four comparisons. Since none of them has side effects, the result
            ' is the same as with AndAlso.
            If e.KeyCode <> Keys.Tab And e.KeyCode <> Keys.ShiftKey _
                   And e.KeyCode <> Keys.Menu And e.KeyCode <> Keys.ControlKey Then
                e.SuppressKeyPress = True
                e.Handled = True
                Show210DetailForm()
            End If
        End Sub

        Private Sub uce201Amt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uce201Amt.KeyPress
            ' Every character is marked as handled, so no keystroke can type into the amount. The
            ' value changes only through the detail dialog.
            e.Handled = True
        End Sub

        Private Sub Show210DetailForm()
            ' The dialog works on CaseManager_.PurchaseBO, while the other dialogs in this control
            ' receive PurchaseBO_. ShowDialog blocks until the user closes it.
            Dim objForm As New frm201Details(CaseManager_.PurchaseBO)
            With objForm
                .ShowDialog()
            End With


        End Sub


#Region "Tab control Selection"

        ''' <summary>
        ''' Runs before leaving a tab and can cancel the switch. Only the documents tab is checked.
        ''' If the document view holds changed template data, Yes saves it through SaveChanges, No
        ''' leaves without saving, and Cancel keeps the documents tab open. Cancel is also the
        ''' default button.
        ''' </summary>
        Private Sub tabMain_Deselecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs)
            Try
                If e.TabPage.Name = Constants.HudTabs.DOCUMENTS.ToString Then
                    If DocVwCtrl_.DataChanged Then
                        Dim ioption As DialogResult = DialogResult.Cancel
                        Dim sMessage As String = "Template data has changed. Do you want to save this template with file?"
                        ioption = MessageBox.Show(sMessage, "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                        Select Case ioption
                            Case DialogResult.Yes
                                ' e.Cancel is passed to SaveChanges, so the outcome of the save is
                                ' tied to the same cancel flag that decides whether the tab
                                ' changes.
                                DocVwCtrl_.SaveChanges(e.Cancel)
                            Case DialogResult.No 'nothing to do
                            Case DialogResult.Cancel
                                e.Cancel = True
                        End Select
                    End If
                End If
            Catch ex As Exception
                ' Any exception while asking or saving cancels the tab change, so the user stays
                ' on the documents tab and sees the exception message.
                e.Cancel = True
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' Runs before a tab opens. As the messages say, Ledger, 1099 and Release Track data are
        ''' built from the purchase, and later purchase changes are not carried into them. The first
        ''' visit, while the data does not exist yet, therefore asks for confirmation. OK lets the
        ''' tab open. Cancel keeps the current tab, tabMain_Selected does not run for it, and
        ''' nothing is built.
        ''' </summary>
        Private Sub tabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs)
            If e.TabPage.Name = Constants.HudTabs.Ledger.ToString() Then
                If Not PurchaseBO_.IsLedgerExist Then
                    Dim sMessage As String = "Once disbursement ledger is prepared, subsequent changes made in the Purchase" + vbCrLf _
                    + "will not be reflected in the ledger." + vbCrLf _
                    + "You can recreate ledger by clicking on ""Re-Import Ledger"". Continue?"
                    Dim iReturn As Integer
                    ' MessageBox.Show returns a DialogResult that is held here in an Integer. The
                    ' comparison still holds because the enum converts to its numeric value.
                    iReturn = MessageBox.Show(sMessage, "Ledger", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If iReturn = DialogResult.Cancel Then
                        e.Cancel = True
                    End If
                End If
            ElseIf e.TabPage.Name = Constants.HudTabs.Forms1099.ToString() Then
                If Not PurchaseBO_.Is1099Exist Then
                    Dim sMessage As String = "Once 1099 is prepared, subsequent changes made in the purchase" + vbCrLf _
                    + "file will not be reflected in 1099." + vbCrLf + "You can recreate 1099 by clicking on ""Re-Import 1099"". Continue?"
                    Dim iReturn As Integer
                    iReturn = MessageBox.Show(sMessage, "1099", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If iReturn = DialogResult.Cancel Then
                        e.Cancel = True
                    End If
                End If
            ElseIf e.TabPage.Name = Constants.HudTabs.ReleaseTrack.ToString() Then
                If Not PurchaseBO_.IsReleaseTrackExist Then
                    Dim sMessage As String = "Once Release Track is prepared, subsequent changes made in the purchase" + vbCrLf _
                    + "file will not be reflected in Release Track." + vbCrLf + "You can recreate Release Track by clicking on ""Re-Import"". Continue?"
                    Dim iReturn As Integer
                    iReturn = MessageBox.Show(sMessage, "Release Track Order", MessageBoxButtons.OKCancel _
                    , MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If iReturn = DialogResult.Cancel Then
                        e.Cancel = True
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Runs after the switch. For Ledger, 1099 and Release Track it creates the data on the
        ''' first visit, which the Selecting prompt has just announced, then refreshes that tab's
        ''' control with the purchase data. The GFE tab refreshes three controls and, unless
        ''' AutoGFEPrint is on, switches the inner GFE tab to GFEValues.
        ''' </summary>
        Private Sub tabMain_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs)
            Try
                If e.TabPage.Name = Constants.HudTabs.Ledger.ToString() Then
                    If Not PurchaseBO_.IsLedgerExist Then
                        PurchaseBO_.CreateLedger()
                    End If
                    LedCtrl_.RefreshControl()
                ElseIf e.TabPage.Name = Constants.HudTabs.Forms1099.ToString() Then
                    If Not PurchaseBO_.Is1099Exist Then
                        ' Later visits skip creation because Is1099Exist is then true. Rebuilding
                        ' is left to the Re-Import action named in the prompt.
                        PurchaseBO_.ReCreate1099()
                    End If
                    s1099Ctrl_.RefreshControl(PurchaseBO_._1099sBO)
                ElseIf e.TabPage.Name = Constants.HudTabs.ReleaseTrack.ToString() Then
                    If Not PurchaseBO_.IsReleaseTrackExist Then
                        PurchaseBO_.ReCreateReleaseTrack()
                    End If
                    ReleaseTrackCtrl_.RefreshControl(PurchaseBO_.ReleaseTrackBO)
                ElseIf e.TabPage.Name = Constants.HudTabs.GFE.ToString() Then
                    GFECtrl_.RefreshControl()
                    GFEManualCtrl_.RefreshControl()
                    LTCtrl_.RefreshControl()
                    If Not grpGFEBO_.AutoGFEPrint Then
                        ' TabPages.Item by key returns Nothing when no page has that name, so only
                        ' an existing GFEValues page is selected.
                        If Me.tabGFE_.TabPages.Item(Constants.GFETab.GFEValues.ToString()) IsNot Nothing Then
                            Me.tabGFE_.SelectedTab = Me.tabGFE_.TabPages.Item(Constants.GFETab.GFEValues.ToString())
                        End If
                    End If
                ElseIf e.TabPage.Name = Constants.HudTabs.DOCUMENTS.ToString() Then
                    DocVwCtrl_.RefreshControl()
                ElseIf e.TabPage.Name = Constants.HudTabs.CaseInfo.ToString() Then
                    CaseInfoCtrl_.RefreshControl()
                End If
                ' OnTabChange is raised with the new tab's name for every tab, after its refresh.
                ' If creation or refresh throws, the Catch skips the event and only shows the
                ' error.
                RaiseEvent OnTabChange(e.TabPage.Name)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

#End Region


        ''' <summary>
        ''' Opens the state charges dialog modally on the shared purchase object. A failure while
        ''' building or showing it is reported in a message box and does not propagate.
        ''' </summary>
        Private Sub btnStateCharges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStateCharges.Click
            Dim obj As frmStateChargesUI
            Try

                obj = New frmStateChargesUI(PurchaseBO_)
                obj.ShowDialog()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End Sub

        ''' <summary>
        ''' The form receives both the purchase object and group 200's More collection, so the same
        ''' form serves groups 200 and 500 with different lists. Errors are shown under the title
        ''' "Invalid".
        ''' </summary>
        Private Sub btn200More_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn200More.Click
            Dim frm As frmMoreDescAmtLines
            Try
                frm = New frmMoreDescAmtLines(PurchaseBO_, PurchaseBO_.Group200.More)
                frm.ShowDialog()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            End Try
        End Sub

        ''' <summary>
        ''' Same dialog as the 200 button, here bound to group 500's More collection.
        ''' </summary>
        Private Sub btn500More_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn500More.Click
            Dim frm As frmMoreDescAmtLines
            Try
                frm = New frmMoreDescAmtLines(PurchaseBO_, PurchaseBO_.Group500.More)
                frm.ShowDialog()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            End Try
        End Sub


    End Class

End Namespace
