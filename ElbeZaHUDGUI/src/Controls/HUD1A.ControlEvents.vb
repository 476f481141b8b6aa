' Event handlers for a refinance settlement-statement screen, which keep its controls, its
' business objects and its child tab controls in step. Include check boxes move their line's
' amount editor between two column positions and show or hide its dollar sign. Validation and
' edit-exit handlers warn about or reject suspect input. Tab events save pending template changes,
' warn before the ledger is first built, and refresh only the child control of the tab being
' entered. The handlers share state through PurchaseBO_ and its group objects: dialogs for extra
' lines, misc items and contacts edit those objects, and the Map* methods then redraw the screen
' from them.
Option Explicit On 
Option Strict Off
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.BO.MiscItems
Imports ElbeZa.HUD.GUI.Forms
Imports ElbeZa.HUD.Common
Imports system.ComponentModel
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
Imports System.Data
Imports ElbeZa.HUD.BO.Constants
Imports ElbeZa.MailSender.Configuration
Imports ElbeZa.MailSender
Imports ElbeZa.Utility.Other
Imports System.Drawing.Printing
Imports ElbeZa.HUD.Print
Imports ElbeZa.HUD.ExportToQB
Imports ElbeZa.HUD.CheckPrint
Imports ElbeZa.Registrar
Imports Microsoft.Reporting.WinForms
Imports ElbeZa.HUD.Common.Constants


Namespace Controls
Partial Public Class HUD1A
    Inherits System.Windows.Forms.UserControl
    Implements IHudRefControl


#Region " 1100 Textboxes On LostFocus "

    ''' <summary>
    ''' When checked, the amount editor moves to the IncludeXPos column 3 px above the check box,
    ''' the dollar sign shows and the Net box is disabled. When cleared, the editor returns to
    ''' ActualXPos 2 px above the payor textbox and Net is enabled again. For example, a check box
    ''' at Y=120 puts the editor at Y=117.
    ''' </summary>
    Private Sub chk1109Include_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1109Include.CheckedChanged
        Dim locationX As Integer
        Dim locationY As Integer
        If chk1109Include.Checked Then
            locationX = IncludeXPos
            locationY = chk1109Include.Location.Y - 3
        Else
            locationX = ActualXPos
            locationY = txt1109Payor.Location.Y - 2
        End If
        uce1109Amt_B.Location = New Point(locationX, locationY)
        lbl1109DollarSign.Visible = chk1109Include.Checked
        chk1109Net.Enabled = Not chk1109Include.Checked
    End Sub
    Private Sub chk1110Include_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1110Include.CheckedChanged
        Dim locationX As Integer
        Dim locationY As Integer
        If chk1110Include.Checked Then
            locationX = IncludeXPos
            locationY = chk1110Include.Location.Y - 3
        Else
            locationX = ActualXPos
            locationY = txt1110Payor.Location.Y - 2
        End If
        uce1110Amt_B.Location = New Point(locationX, locationY)
        lbl1110DollarSign.Visible = chk1110Include.Checked
        chk1110Net.Enabled = Not chk1110Include.Checked
    End Sub
    Private Sub chk1111Include_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1111Include.CheckedChanged
        Dim locationX As Integer
        Dim locationY As Integer
        If chk1111Include.Checked Then
            locationX = IncludeXPos
            locationY = chk1111Include.Location.Y - 3
        Else
            locationX = ActualXPos
            locationY = txt1111Payor.Location.Y - 2
        End If
        uce1111Amt_B.Location = New Point(locationX, locationY)
        lbl1111DollarSign.Visible = chk1111Include.Checked
        chk1111Net.Enabled = Not chk1111Include.Checked
    End Sub
    Private Sub chk1112Include_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1112Include.CheckedChanged
        Dim locationX As Integer
        Dim locationY As Integer
        If chk1112Include.Checked Then
            locationX = IncludeXPos
            locationY = chk1112Include.Location.Y - 3
        Else
            locationX = ActualXPos
            locationY = txt1112Payor.Location.Y - 2
        End If
        uce1112Amt_B.Location = New Point(locationX, locationY)
        lbl1112DollarSign.Visible = chk1112Include.Checked
        chk1112Net.Enabled = Not chk1112Include.Checked
    End Sub

#End Region

#Region " 1200 Textboxes On LostFocus "

    ''' <summary>
    ''' Same move and dollar-sign rule as the 1100 lines, but these lines have no Net check box to
    ''' enable or disable.
    ''' </summary>
    Private Sub chk1302Include_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1302Include.CheckedChanged
        Dim locationX As Integer
        Dim locationY As Integer
        If chk1302Include.Checked Then
            locationX = IncludeXPos
            locationY = chk1302Include.Location.Y - 3
        Else
            locationX = ActualXPos
            locationY = txt1302Payor.Location.Y - 2
        End If
        uce1302Amt_B.Location = New Point(locationX, locationY)
        lbl1302DollarSign.Visible = chk1302Include.Checked

    End Sub
    Private Sub chk1303Include_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1303Include.CheckedChanged
        Dim locationX As Integer
        Dim locationY As Integer
        If chk1303Include.Checked Then
            locationX = IncludeXPos
            locationY = chk1303Include.Location.Y - 3
        Else
            locationX = ActualXPos
            locationY = txt1303Payor.Location.Y - 2
        End If
        uce1303Amt_B.Location = New Point(locationX, locationY)
        lbl1303DollarSign.Visible = chk1303Include.Checked
    End Sub

    Private Sub chk1304Include_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1304Include.CheckedChanged
        Dim locationX As Integer
        Dim locationY As Integer
        If chk1304Include.Checked Then
            locationX = IncludeXPos
            locationY = chk1304Include.Location.Y - 3
        Else
            locationX = ActualXPos
            locationY = txt1304Payor.Location.Y - 2
        End If
        uce1304Amt_B.Location = New Point(locationX, locationY)
        lbl1304DollarSign.Visible = chk1304Include.Checked
    End Sub
    Private Sub chk1305Include_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1305Include.CheckedChanged
        Dim locationX As Integer
        Dim locationY As Integer
        If chk1305Include.Checked Then
            locationX = IncludeXPos
            locationY = chk1305Include.Location.Y - 3
        Else
            locationX = ActualXPos
            locationY = txt1305Payor.Location.Y - 2
        End If
        uce1305Amt_B.Location = New Point(locationX, locationY)
        lbl1305DollarSign.Visible = chk1305Include.Checked
    End Sub
#End Region

    ''' <summary>
    ''' The check reads the business object's Line7Amount, so zero and negative values pass
    ''' silently. No is the default button, so pressing Enter rejects a positive amount. On No the
    ''' amount is reset to 0 and e.Cancel keeps the editor in edit mode. For example, 25 prompts the
    ''' user, while -25 and 0 do not.
    ''' </summary>
    Private Sub uce1007Amt_BeforeExitEditMode(ByVal sender As System.Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles uce1007Amt.BeforeExitEditMode
        If grp1000BO_.Line7Amount > 0 Then
            Dim Result As DialogResult
            Dim Msg As String = "This amount is always entered as negative number or 0, except for amounts due to rounding." & vbNewLine & _
                    "You have entered a positive number. Do you want to proceed?"
            Result = MessageBox.Show(Msg, "1007.", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If Result = Windows.Forms.DialogResult.No Then
                grp1000BO_.Line7Amount = 0
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the 1101 payor into the 1103 and 1104 payors only where those are still empty, so
    ''' text already typed there is never overwritten. For example, 1101 "A", 1103 empty and 1104
    ''' "B" gives 1103 "A", with 1104 left as "B".
    ''' </summary>
    Private Sub txt1101Payor_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt1101Payor.Validating
        If String.IsNullOrEmpty(txt1103Payor.Text) Then
            txt1103Payor.Text = txt1101Payor.Text
        End If
        If String.IsNullOrEmpty(txt1104Payor.Text) Then
            txt1104Payor.Text = txt1101Payor.Text
        End If
    End Sub

    ''' <summary>
    ''' Applies only when leaving the documents tab (Tab6) with changed template data. Cancel is the
    ''' default button and keeps the user on the tab. No leaves without saving. Yes calls
    ''' SaveChanges with e.Cancel as its argument. Any exception also cancels the switch, so the tab
    ''' is never left after a failed save attempt.
    ''' </summary>
    Private Sub tabMain__Deselecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs)
        Try
            If e.TabPage.Name = Constants.RefTabs.Tab6.ToString AndAlso DocVwCtrl_.DataChanged Then
                Dim Result As DialogResult = Windows.Forms.DialogResult.Cancel
                Dim Msg As String = "Template data has changed. Do you want to save this template with file?"
                Result = MessageBox.Show(Msg, "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                Select Case Result
                    Case Windows.Forms.DialogResult.Yes
                        DocVwCtrl_.SaveChanges(e.Cancel)
                    Case Windows.Forms.DialogResult.No
                    Case Windows.Forms.DialogResult.Cancel
                        e.Cancel = True
                End Select
            End If
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Warns only while no ledger exists, that is, the first time the ledger tab (Tab4) is entered.
    ''' Cancel stops the switch, so tabMain__Selected never runs and CreateLedger is not called.
    ''' </summary>
    Private Sub tabMain__Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs)
        If e.TabPage.Name = Constants.RefTabs.Tab4.ToString AndAlso Not PurchaseBO_.IsLedgerExist Then
            Dim Msg As String = "Once disbursement ledger is prepared, subsequent changes made in the Refinance" & vbNewLine & _
                    "will not be reflected in the ledger." & vbNewLine & _
                    "You can recreate ledger by clicking on ""Re-Import Ledger"". Continue?"
            If MessageBox.Show(Msg, "Ledger", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after the switch has completed. The ledger is created before LedCtrl_ is refreshed so
    ''' the control shows the new ledger. Tabs with no branch here refresh nothing. OnTabChange is
    ''' raised for every tab, after the refresh, but not when a refresh throws.
    ''' </summary>
    Private Sub tabMain__Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs)
        Try
            If e.TabPage.Name = Constants.RefTabs.Tab4.ToString Then
                If Not PurchaseBO_.IsLedgerExist Then
                    PurchaseBO_.CreateLedger()
                End If
                LedCtrl_.RefreshControl()
            ElseIf e.TabPage.Name = Constants.RefTabs.Tab3.ToString Then
                GFECtrl_.RefreshControl()
                GFEManualCtrl_.RefreshControl()
                LTCtrl_.RefreshControl()
                If Not grpGFEBO_.AutoGFEPrint Then
                    ' With automatic GFE printing off, the inner GFE tab control switches to its
                    ' manual page, but only if a page with that name exists.
                    If tabGFE_.TabPages(Constants.GFETab.ManualGFE.ToString) IsNot Nothing Then
                        tabGFE_.SelectedTab = tabGFE_.TabPages(Constants.GFETab.ManualGFE.ToString)
                    End If
                End If
            ElseIf e.TabPage.Name = Constants.RefTabs.Tab5.ToString Then
                CaseInfoCtrl_.RefreshControl()
            ElseIf e.TabPage.Name = Constants.RefTabs.Tab6.ToString Then
                DocVwCtrl_.RefreshControl()
            End If
            RaiseEvent OnTabChange(e.TabPage.Name)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a modal editor for group 800's extra lines, passing the whole PurchaseBO_ plus that
    ''' group's More collection. Errors are shown under the caption "Invalid".
    ''' </summary>
    Private Sub btn800More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn800More.Click
        Try
            Dim oFrmMoreLines As New frmMoreLines(PurchaseBO_, PurchaseBO_.Group800.More)
            oFrmMoreLines.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the 800 button, for group 900's extra lines.
    ''' </summary>
    Private Sub btn900More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn900More.Click
        Try
            Dim oFrmMoreLines As New frmMoreLines(PurchaseBO_, PurchaseBO_.Group900.More)
            oFrmMoreLines.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the 800 button, for group 1100's extra lines.
    ''' </summary>
    Private Sub btn1100More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1100More.Click
        Try
            Dim oFrmMoreLines As New frmMoreLines(PurchaseBO_, PurchaseBO_.Group1100.More)
            oFrmMoreLines.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the 800 button, for group 1200's extra lines.
    ''' </summary>
    Private Sub btn1200More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1200More.Click
        Try
            Dim oFrmMoreLines As New frmMoreLines(PurchaseBO_, PurchaseBO_.Group1200.More)
            oFrmMoreLines.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the 800 button, for group 1300's extra lines.
    ''' </summary>
    Private Sub btn1300More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1300More.Click
        Try
            Dim oFrmMoreLines As New frmMoreLines(PurchaseBO_, PurchaseBO_.Group1300.More)
            oFrmMoreLines.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the 800 button, for group 1500's extra lines.
    ''' </summary>
    Private Sub btn1500More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1500More.Click
        Try
            Dim oFrmMoreLines As New frmMoreLines(PurchaseBO_, PurchaseBO_.Group1500.More)
            oFrmMoreLines.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Borrower extra lines use the buy/sell variant of the dialog, frmMoreBuySellLines, rather
    ''' than frmMoreLines.
    ''' </summary>
    Private Sub btnBorrMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim oFrmMoreLines As New frmMoreBuySellLines(PurchaseBO_, PurchaseBO_.Borrower.More)
            oFrmMoreLines.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' e.Cancel keeps focus in the tax ID box until Common.IsValidTIN_SSN accepts the text. An
    ''' exception during the check also cancels, so focus never leaves on an unchecked value.
    ''' </summary>
    Private Sub txtSettleAgentTin_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSettleAgentTin.Validating
        Try
            If Not Common.IsValidTIN_SSN(txtSettleAgentTin.Text) Then
                MessageBox.Show("Invalid Settlement Agent Tax ID #.")
                e.Cancel = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Copies the borrower address into the property address through PurchaseBO_.
    ''' MapPropertyGrpScreenControls must follow, because the copy changes only the business object
    ''' and not the screen.
    ''' </summary>
    Private Sub cmdCopyPropAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim oAddress As ElbeZa.HUD.BO.Address = Nothing
            oAddress = grpBorrowerBO_.Address
            PurchaseBO_.CopyAddress(oAddress, grpPropBO_.Address)
            MapPropertyGrpScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the payor textboxes. When Common.IsOnlyFromToText accepts the text, the caret goes
    ''' to its end so typing appends to that text. Option Strict Off lets sender's Text and
    ''' SelectionStart resolve at run time, and the empty Catch means a focus event never shows an
    ''' error.
    ''' </summary>
    Private Sub txtPayor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt807Payor.GotFocus, _
            txt811Payor.GotFocus, txt810Payor.GotFocus, txt809Payor.GotFocus, txt808Payor.GotFocus, _
            txt905Payor.GotFocus, txt904Payor.GotFocus, txt1112Payor.GotFocus, txt1110Payor.GotFocus, _
            txt1109Payor.GotFocus, txt1111Payor.GotFocus, txt1304Payor.GotFocus, txt1303Payor.GotFocus, _
            txt1302Payor.GotFocus, txt1306Payor.GotFocus, txt1305Payor.GotFocus, txt1508Payor.GotFocus, _
            txt1507Payor.GotFocus, txt1506Payor.GotFocus, txt1505Payor.GotFocus, txt1504Payor.GotFocus, _
            txt1503Payor.GotFocus, txt1502Payor.GotFocus, txt1501Payor.GotFocus, txt1514Payor.GotFocus, _
            txt1513Payor.GotFocus, txt1512Payor.GotFocus, txt1511Payor.GotFocus, txt1510Payor.GotFocus, _
            txt1509Payor.GotFocus, txt1515Payor.GotFocus
        Try
            With sender
                If Common.IsOnlyFromToText(.Text) Then
                    .SelectionStart = .Text.Length
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Selects a control's whole value on focus so typing replaces it. NumericUpDown is handled
    ''' separately with Select(start, length), using the length of its Value as text. For example,
    ''' Value 12 selects 2 characters. The other controls get a late-bound SelectAll, and any
    ''' failure is ignored.
    ''' </summary>
    Private Sub AmountControlPage1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uce811Amt_B.GotFocus, _
            uce803Amt_B.GotFocus, uce807Amt_B.GotFocus, uce810Amt_B.GotFocus, uce808Amt_B.GotFocus, _
            uce809Amt_B.GotFocus, uce805Amt_B.GotFocus, uce806Amt_B.GotFocus, uce804Amt_B.GotFocus, _
            uce802Amt.GotFocus, uce801Amt.GotFocus, uce905Amt_B.GotFocus, uce904Amt_B.GotFocus, _
            uce903Amt_B.GotFocus, uce902Amt_B.GotFocus, uce901Amt_B.GotFocus, num903months.GotFocus, _
            num902Months.GotFocus, uce1001Amt_B.GotFocus, uce1007Amt.GotFocus, uce1006Rate.GotFocus, _
            uce1006Amt.GotFocus, uce1004Rate.GotFocus, uce1004Amt.GotFocus, uce1002Rate.GotFocus, _
            uce1005Rate.GotFocus, uce1002Amt.GotFocus, uce1005Amt.GotFocus, uce1003Rate.GotFocus, _
            uce1003Amt.GotFocus, num1004Months.GotFocus, num1006Months.GotFocus, num1005Months.GotFocus, _
            num1003Months.GotFocus, num1002Months.GotFocus, uce1101Amt_B.GotFocus, uce1112Amt_B.GotFocus, _
            uce1108Amt.GotFocus, uce1107Amt.GotFocus, uce1106Amt.GotFocus, uce1110Amt_B.GotFocus, _
            uce1104Amt_B.GotFocus, uce1102Amt_B.GotFocus, uce1109Amt_B.GotFocus, uce1103Amt_B.GotFocus, _
            uce1105Amt.GotFocus, uce1111Amt_B.GotFocus, uce1203Amt_B.GotFocus, uce1202Amt_D.GotFocus, _
            uce1205Amt_D.GotFocus, uce1207Amt.GotFocus, uce1204Amt_D.GotFocus, uce1206Amt.GotFocus, _
            uce1205Amt_M.GotFocus, uce1204Amt_M.GotFocus, uce1202Amt_M.GotFocus, uce1201Amt_B.GotFocus, _
            uce1202Amt_R.GotFocus, uce1306Amt_B.GotFocus, uce1305Amt_B.GotFocus, uce1303Amt_B.GotFocus, _
            uce1301Amt_B.GotFocus, uce1304Amt_B.GotFocus, uce1302Amt_B.GotFocus, uce1508Amt_B.GotFocus, _
            uce1507Amt_B.GotFocus, uce1506Amt_B.GotFocus, uce1505Amt_B.GotFocus, uce1504Amt_B.GotFocus, _
            uce1503Amt_B.GotFocus, uce1502Amt_B.GotFocus, uce1501Amt_B.GotFocus, uce1514Amt_B.GotFocus, _
            uce1513Amt_B.GotFocus, uce1512Amt_B.GotFocus, uce1511Amt_B.GotFocus, uce1510Amt_B.GotFocus, _
            uce1509Amt_B.GotFocus, uceChkCashFromBorro.GotFocus, uceLoanAmt.GotFocus, uce1515Amt_B.GotFocus, _
            uce1100OtherCharges.GotFocus
        Try
            If TypeOf sender Is NumericUpDown Then
                sender.Select(0, sender.Value.ToString.Length)
            Else
                sender.SelectAll()
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region " Control Load "
    ''' <summary>
    ''' Shows the contacts picker modally. Only a selected row is copied into the lender object, and
    ''' the screen is then remapped from that object. SelectedRow is read before Dispose is called.
    ''' </summary>
    Private Sub btnLenderList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim oContactsFrm As New frmContacts

            oContactsFrm.ShowDialog()

            If oContactsFrm.SelectedRow IsNot Nothing Then
                grpLenderBO_.CopyContactData(CType(oContactsFrm.SelectedRow, DataRow))
                MapLenderGrpScreenControls()
            End If
            oContactsFrm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the lender list, filling the borrower object and remapping the borrower
    ''' controls.
    ''' </summary>
    Private Sub btnBorroList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim oContactsFrm As New frmContacts

            oContactsFrm.ShowDialog()

            If oContactsFrm.SelectedRow IsNot Nothing Then
                grpBorrowerBO_.CopyContactData(CType(oContactsFrm.SelectedRow, DataRow))
                MapBorrowerGrpScreenControls()
            End If
            oContactsFrm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region " TaxPro "
    Public Sub ShowTaxPro() Implements IHudRefControl.ShowTaxPro
    End Sub
#End Region


#Region " Move To Tab "
    ''' <summary>
    ''' Moves the current form to the specified tab
    ''' </summary>
    ''' <param name="TabName"></param>
    Public Sub MoveToTab(ByVal TabName As Constants.HudTabs) Implements IHudRefControl.MoveToTab
        ' The pages of this screen carry RefTabs names: each HudTabs page maps to the RefTabs page of
        ' the same content.
        Dim sTabName As String = TabName.ToString
        ' Maps HudTabs values to this screen's RefTabs page names. For example, HudTabs.GFE
        ' selects the page named RefTabs.Tab3. A value with no case here keeps its own name as the
        ' page name.
        Select Case TabName
            Case Constants.HudTabs.Tab2
                sTabName = Constants.RefTabs.Tab2.ToString
            Case Constants.HudTabs.HUD1
                sTabName = Constants.RefTabs.HUD1.ToString
            Case Constants.HudTabs.GFE
                sTabName = Constants.RefTabs.Tab3.ToString
            Case Constants.HudTabs.Ledger
                sTabName = Constants.RefTabs.Tab4.ToString
            Case Constants.HudTabs.CaseInfo
                sTabName = Constants.RefTabs.Tab5.ToString
            Case Constants.HudTabs.DOCUMENTS
                sTabName = Constants.RefTabs.Tab6.ToString
        End Select
        tabMain_.SelectedTab = tabMain_.TabPages(sTabName)
    End Sub
#End Region

#Region " Property Binding with GFE-HUD Change "

    ''' <summary>
    ''' After the manual-compare flag changes, the GFE control is refreshed so its grids match the
    ''' new mode.
    ''' </summary>
    Private Sub grpGFEBO__ManualCompareChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpGFEBO_.ManualCompareChanged
        GFECtrl_.RefreshControl()
    End Sub

    ''' <summary>
    ''' Runs before the flag changes, so e.Cancel can veto the change. NewValue True means switching
    ''' to manual entry, and False means returning to automatic mode, which resets the grids. No is
    ''' the default button. On a veto, MapGFEScreenControl redraws the controls from the unchanged
    ''' business object.
    ''' </summary>
    Private Sub grpGFEBO__BeforeManualCompareChanged(ByVal sender As Object, ByVal e As ElbeZa.HUD.BO.BeforePropertyChangedEventArgs) Handles grpGFEBO_.BeforeManualCompareChanged
        Dim Result As DialogResult
        Dim Msg As String = ""
        If CType(e.NewValue, Boolean) Then
            Msg = "No automatic updates will be made to GFE-HUD compare grids " & _
                    "and you will need to manually enter all data. Continue?"
        Else
            Msg = "ALL changes made will be lost and GFE-HUD compare grids will be reset." & vbNewLine & _
                    "You will need to reenter GFE charges and select tolerances. Continue?"
        End If
        Result = MessageBox.Show(Msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        e.Cancel = Result = Windows.Forms.DialogResult.No

        If e.Cancel Then
            MapGFEScreenControl()
        End If

    End Sub

#End Region

#Region " Copy from HUD Purchase "


    ''' <summary>
    ''' Clicking the label reveals the chkUnlimitedChar check box. Nothing here hides it again.
    ''' </summary>
    Private Sub lblA_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        chkUnlimitedChar.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the POC footnote dialog modally on the current PurchaseBO_.
    ''' </summary>
    Private Sub btnPOCFootNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPOCFootNote.Click
        Try
            Dim frmPOC As New POCFootnote(PurchaseBO_)
            frmPOC.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Misc Items "

    Private Sub btn801BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn801BMIs.Click
        Try
            ShowMiscItems(MiscItems.GroupID.Grp801, MiscItems.ItemPartyID.BuySide)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn802BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn802BMIs.Click
        Try
            ShowMiscItems(MiscItems.GroupID.Grp802, MiscItems.ItemPartyID.BuySide)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn1100ocMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1100ocMIs.Click
        Try
            ShowMiscItems(MiscItems.GroupID.Grp1100, MiscItems.ItemPartyID.BuySide)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn1102BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1102BMIs.Click
        Try
            ShowMiscItems(MiscItems.GroupID.Grp1102, MiscItems.ItemPartyID.BuySide)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn1103BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1103BMIs.Click
        Try
            ShowMiscItems(MiscItems.GroupID.Grp1103, MiscItems.ItemPartyID.BuySide)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn1104BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1104BMIs.Click
        Try
            ShowMiscItems(MiscItems.GroupID.Grp1104, MiscItems.ItemPartyID.BuySide)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn1107BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1107BMIs.Click
        Try
            ShowMiscItems(MiscItems.GroupID.Grp1107, MiscItems.ItemPartyID.BuySide)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn1108BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1108BMIs.Click
        Try
            ShowMiscItems(MiscItems.GroupID.Grp1108, MiscItems.ItemPartyID.BuySide)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn1109BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1109BMIs.Click
        Try
            ShowMiscItems(MiscItems.GroupID.Grp1109, MiscItems.ItemPartyID.BuySide)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Takes its PurchaseBO from the data provider's case manager rather than from PurchaseBO_.
    ''' Exceptions are rethrown, so each button handler shows the message. Finally refreshes the
    ''' misc-item buttons and restores the cursor even when the dialog fails.
    ''' </summary>
    Private Sub ShowMiscItems(ByVal GrpNum As MiscItems.GroupID, ByVal LineFor As MiscItems.ItemPartyID)

        Try
            Cursor.Current = Cursors.WaitCursor
            Dim oFrm As New frmMiscItems(moDataProvider_.CaseManager().PurchaseBO, GrpNum, LineFor)
            oFrm.ShowDialog()
        Catch ex As Exception
            Throw
        Finally
            SetMiscItemsButtons()
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region

#Region "SSRS disable code"

    Private Sub tbTasksDocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTasksDocs.Click
    End Sub

#End Region

    ''' <summary>
    ''' Group 1000's extra lines use a separate dialog type, frmMoreDescMthsRateAmt, rather than
    ''' frmMoreLines. Unlike the other More buttons, errors are shown without an OK-button argument.
    ''' </summary>
    Private Sub btn1000More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1000More.Click
        Try
            Dim oFrmMoreLines As New frmMoreDescMthsRateAmt(PurchaseBO_, PurchaseBO_.Group1000.More)
            oFrmMoreLines.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
        End Try
    End Sub


End Class
End Namespace
