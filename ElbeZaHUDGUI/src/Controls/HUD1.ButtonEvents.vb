' Handles the user actions of the HUD1 control. Buttons open modal dialogs that work on the shared
' purchase business object, text boxes check tax IDs and select their contents on focus, and some
' amount fields show a one-time notice after a change. When a dialog changes a group business
' object, the matching Map...ScreenControls call follows so the controls show the new data. While
' automatic GFE printing is on, the GFE area keeps the manual-entry tab page in colRemovedGfeTabs,
' and it puts the page back when that printing is turned off. Many handlers catch exceptions and
' report them in a message box.
Option Explicit On

Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing

Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.BO

Namespace Controls
Partial Public Class HUD1
    Inherits System.Windows.Forms.UserControl
    Implements IHudRefControl

    ''' <summary>
    ''' Each More button opens a modal dialog built from PurchaseBO_ and the More member of one
    ''' group. Groups 800, 900, 1100, 1200 and 1300 use frmMoreLines, group 1000 uses
    ''' frmMoreDescMthsRateAmt, and the seller uses frmMoreBuySellLines. Any exception while
    ''' building or showing the dialog is reported with the caption Invalid.
    ''' </summary>
    Private Sub btn800More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn800More.Click
        Try
            Dim frmMore As New frmMoreLines(Me.PurchaseBO_, PurchaseBO_.Group800.More)
            frmMore.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btn900More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn900More.Click
        Try
            Dim frmMore As New frmMoreLines(Me.PurchaseBO_, PurchaseBO_.Group900.More)
            frmMore.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Group 1000 gets a different dialog type from the other numbered groups, taking the same two
    ''' kinds of arguments.
    ''' </summary>
    Private Sub btn1000More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1000More.Click
        Try
            Dim frmMore As New frmMoreDescMthsRateAmt(Me.PurchaseBO_, PurchaseBO_.Group1000.More)
            frmMore.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btn1100More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1100More.Click
        Try
            Dim frmMore As New frmMoreLines(Me.PurchaseBO_, PurchaseBO_.Group1100.More)
            frmMore.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
    Private Sub btn1200More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1200More.Click
        Try
            Dim frmMore As New frmMoreLines(Me.PurchaseBO_, PurchaseBO_.Group1200.More)
            frmMore.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btn1300More_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1300More.Click
        Try
            Dim frmMore As New frmMoreLines(Me.PurchaseBO_, PurchaseBO_.Group1300.More)
            frmMore.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnBorrMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim frmMore As New frmMoreBuySellLines(Me.PurchaseBO_, PurchaseBO_.Borrower.More)
            frmMore.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
   
    Private Sub btnSellerMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSellerMore.Click
        Try
            Dim frmMore As New frmMoreBuySellLines(Me.PurchaseBO_, PurchaseBO_.Seller.More)
            frmMore.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the text box, so the user cannot leave it until
    ''' IsValidTIN_SSN accepts the text. An exception from the check also cancels, so focus stays
    ''' put in either case.
    ''' </summary>
    Private Sub txtSellerTIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSellerTIN.Validating
        Try
            If Not Common.IsValidTIN_SSN(txtSellerTIN.Text) Then
                MessageBox.Show("Invalid Seller Tax ID #.")
                e.Cancel = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the seller field, applied to the settlement agent's tax ID.
    ''' </summary>
    Private Sub txtSettleAgentTin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSettleAgentTin.Validating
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
    ''' Copies an existing address into the property group: the seller's when optSeller is checked,
    ''' otherwise the borrower's. Any state of the option buttons other than seller therefore picks
    ''' the borrower.
    ''' </summary>
    Private Sub cmdCopyPropAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyPropAddress.Click
        Try
            Dim contAddress As BO.Address = Nothing
            If optSeller.Checked Then
                contAddress = grpSellerBO_.Address
            Else
                contAddress = grpBorrowerBO_.Address
            End If
            ' CopyAddress works on the business objects. MapPropertyGrpScreenControls must follow
            ' so the property controls are reloaded from grpPropBO_.
            Me.PurchaseBO_.CopyAddress(contAddress, grpPropBO_.Address)
            MapPropertyGrpScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Runs only when the user commits a pick in the combo box, not when code sets SelectedValue,
    ''' so the reset at the end does not reopen the dialog.
    ''' </summary>
    Private Sub cboJurisdiction_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJurisdiction.SelectionChangeCommitted
        Dim frmStateCharges As frmStateChargesUI
        Dim intStateID As Integer = -1
        If cboJurisdiction.SelectedValue Is Nothing Then Return
        ' When the combo box has no value member in effect, SelectedValue is the DataRowView row
        ' itself. Its type name is checked here so only a real state ID reaches CInt.
        If cboJurisdiction.SelectedValue.ToString = "System.Data.DataRowView" Then Return
        intStateID = CInt(cboJurisdiction.SelectedValue)
        frmStateCharges = New frmStateChargesUI(Me.PurchaseBO_, intStateID)
        frmStateCharges.ShowDialog()
        ' Afterwards the combo box is set to whatever state Group1200 holds. If the dialog left
        ' CurrentState unchanged, the previous selection comes back.
        cboJurisdiction.SelectedValue = PurchaseBO_.Group1200.CurrentState
    End Sub

    ''' <summary>
    ''' Shared GotFocus handler for every payor text box listed in the Handles clause.
    ''' </summary>
    Private Sub txtPayor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txt204Payor.GotFocus, txt205Payor.GotFocus, txt504Payor.GotFocus, txt505Payor.GotFocus, txt703Payor.GotFocus, txt704Payor.GotFocus, _
                    txt807Payor.GotFocus, txt808Payor.GotFocus, txt809Payor.GotFocus, txt810Payor.GotFocus, txt811Payor.GotFocus, _
                    txt904Payor.GotFocus, txt905Payor.GotFocus, _
                    txt1109Payor.GotFocus, txt1110Payor.GotFocus, txt1111Payor.GotFocus, _
                    txt1302Payor.GotFocus, txt1303Payor.GotFocus, txt1304Payor.GotFocus, txt1305Payor.GotFocus, txt1306Payor.GotFocus, txt1307Payor.GotFocus, txt1308Payor.GotFocus

        ' sender is typed Object, so .Text and .SelectionStart are resolved at run time. Any
        ' failure, including a sender without these members, is swallowed by the empty Catch.
        Try
            With sender
                Dim txt As String = .Text
                Dim bOnlyFromToText As Boolean = Common.IsOnlyFromToText(txt)
                .Text = txt
                ' When IsOnlyFromToText reports that the box holds only its from/to wording, the
                ' caret is moved to the end so typed text is added after it.
                If bOnlyFromToText Then

                    .SelectionStart = .Text.Length
                End If

            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Selects the whole content of each listed amount field when it gains focus, so typing
    ''' replaces the old amount; errors are ignored.
    ''' </summary>
    Private Sub AmountControlPage1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles uce101Amt.GotFocus, uce102Amt.GotFocus, uce103Amt.GotFocus, uce104Amt.GotFocus, uce105Amt.GotFocus, _
            uce106Amt.GotFocus, uce107Amt.GotFocus, uce108Amt.GotFocus, uce109Amt.GotFocus, uce110Amt.GotFocus, uce111Amt.GotFocus, uce112Amt.GotFocus, _
            uce201Amt.GotFocus, uce202Amt.GotFocus, uce203Amt.GotFocus, uce204Amt.GotFocus, uce205Amt.GotFocus, uce206Amt.GotFocus, uce207Amt.GotFocus, uce208Amt.GotFocus, uce209Amt.GotFocus, _
            uce210Amt.GotFocus, uce211Amt.GotFocus, uce212Amt.GotFocus, uce213Amt.GotFocus, uce214Amt.GotFocus, uce215Amt.GotFocus, uce216Amt.GotFocus, uce217Amt.GotFocus, uce218Amt.GotFocus, _
            uce219Amt.GotFocus, _
            uce401Amt.GotFocus, uce402Amt.GotFocus, uce403Amt.GotFocus, uce404Amt.GotFocus, uce405Amt.GotFocus, uce406Amt.GotFocus, uce407Amt.GotFocus, uce408Amt.GotFocus, _
            uce409Amt.GotFocus, uce410Amt.GotFocus, uce411Amt.GotFocus, uce412Amt.GotFocus, _
            uce502Amt.GotFocus, uce503Amt.GotFocus, uce501Amt.GotFocus, uce509Amt.GotFocus, uce508Amt.GotFocus, uce507Amt.GotFocus, uce506Amt.GotFocus, uce505Amt.GotFocus, uce504Amt.GotFocus, _
            uce510Amt.GotFocus, uce511Amt.GotFocus, uce512Amt.GotFocus, uce513Amt.GotFocus, uce514Amt.GotFocus, uce515Amt.GotFocus, _
            uce516Amt.GotFocus, uce517Amt.GotFocus, uce518Amt.GotFocus, uce519Amt.GotFocus
        Try
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AmountControlPage2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles num902Months.GotFocus, num903months.GotFocus, num1002Months.GotFocus, num1003Months.GotFocus, num1004Months.GotFocus, num1005Months.GotFocus, num1006Months.GotFocus, _
            uce700Price.GotFocus, uce700TotalPrice.GotFocus, uce701Amt.GotFocus, uce701Pct.GotFocus, uce702Amt.GotFocus, _
            uce703Amt_B.GotFocus, uce703Amt_S.GotFocus, uce704Amt_B.GotFocus, uce704Amt_S.GotFocus, _
            uce801Amt.GotFocus, uce802Amt.GotFocus, uce803Amt_B.GotFocus, uce803Amt_S.GotFocus, uce804Amt_B.GotFocus, uce804Amt_S.GotFocus, _
            uce805Amt_B.GotFocus, uce805Amt_S.GotFocus, uce806Amt_B.GotFocus, uce806Amt_S.GotFocus, uce807Amt_B.GotFocus, uce807Amt_S.GotFocus, _
            uce808Amt_B.GotFocus, uce808Amt_S.GotFocus, uce809Amt_B.GotFocus, uce809Amt_S.GotFocus, uce810Amt_B.GotFocus, uce810Amt_S.GotFocus, _
            uce811Amt_B.GotFocus, uce811Amt_S.GotFocus, _
            uce901Amt_B.GotFocus, uce901Amt_S.GotFocus, uce902Amt_B.GotFocus, uce902Amt_S.GotFocus, uce903Amt_B.GotFocus, uce903Amt_S.GotFocus, _
            uce904Amt_B.GotFocus, uce904Amt_S.GotFocus, uce905Amt_B.GotFocus, uce905Amt_S.GotFocus, _
            uce1001Amt_B.GotFocus, uce1001Amt_S.GotFocus, uce1002Amt.GotFocus, uce1002Rate.GotFocus, uce1003Amt.GotFocus, uce1003Rate.GotFocus, _
            uce1004Amt.GotFocus, uce1004Rate.GotFocus, uce1005Amt.GotFocus, uce1005Rate.GotFocus, uce1006Amt.GotFocus, uce1006Rate.GotFocus, uce1007Amt.GotFocus, _
            uce1100OtherCharges.GotFocus, uce1101Amt_B.GotFocus, uce1101Amt_S.GotFocus, uce1102Amt_B.GotFocus, uce1102Amt_S.GotFocus, _
            uce1103Amt_B.GotFocus, uce1103Amt_S.GotFocus, uce1104Amt_B.GotFocus, uce1104Amt_S.GotFocus, _
            uce1105Amt.GotFocus, uce1106Amt.GotFocus, uce1107Amt.GotFocus, uce1108Amt.GotFocus, _
            uce1109Amt_B.GotFocus, uce1109Amt_S.GotFocus, uce1110Amt_B.GotFocus, uce1110Amt_S.GotFocus, uce1111Amt_B.GotFocus, uce1111Amt_S.GotFocus, _
            uce1201Amt_B.GotFocus, uce1202Amt_D.GotFocus, uce1202Amt_M.GotFocus, uce1202Amt_R.GotFocus, uce1202Amt_S.GotFocus, uce1203Amt_B.GotFocus, _
            uce1204Amt_D.GotFocus, uce1204Amt_M.GotFocus, uce1204Amt_S.GotFocus, uce1205Amt_D.GotFocus, uce1205Amt_M.GotFocus, uce1205Amt_S.GotFocus, _
            uce1206Amt.GotFocus, uce1206Amt_S.GotFocus, uce1207Amt.GotFocus, uce1207Amt_S.GotFocus, _
            uce1301Amt_B.GotFocus, uce1302Amt_B.GotFocus, uce1302Amt_S.GotFocus, uce1303Amt_B.GotFocus, uce1303Amt_S.GotFocus, _
            uce1304Amt_B.GotFocus, uce1304Amt_S.GotFocus, uce1305Amt_B.GotFocus, uce1305Amt_S.GotFocus, _
            uce1306Amt_B.GotFocus, uce1306Amt_S.GotFocus, uce1307Amt_B.GotFocus, uce1307Amt_S.GotFocus, uce1308Amt_B.GotFocus, uce1308Amt_S.GotFocus
        ' NumericUpDown fields select the characters of Value's string form; for example, a Value
        ' of 360 gives Select(0, 3). Other amount controls use SelectAll.
        Try
            If TypeOf sender Is NumericUpDown Then
                sender.Select(0, sender.Value.ToString.Length)
            Else
                sender.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clearing mbContractAmtChanged before the message box makes the notice appear once per
    ''' change. The text of the notice comes from grp100BO_.GetMessage.
    ''' </summary>
    Private Sub uce101Amt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uce101Amt.LostFocus
        If mbContractAmtChanged Then
            mbContractAmtChanged = False
            Dim sMsg As String = grp100BO_.GetMessage
            MessageBox.Show(sMsg, "Contract Sales Price", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The flag is cleared in both branches, so a change made while one of the six listed state
    ''' codes is current never shows the notice later.
    ''' </summary>
    Private Sub uce202Amt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uce202Amt.LostFocus
        If mbPrincipalloanAmtChanged Then
            mbPrincipalloanAmtChanged = False
            ' The state code is looked up from the current state ID held by grp1200BO_. For the
            ' six codes listed below, the notice is skipped entirely.
            Dim intStateID As Integer = grp1200BO_.CurrentState
            Dim sStateCode As String = PurchaseBO_.StateChargesMainCache.GetStateCode(intStateID)
            If (sStateCode = "NJSR") Or (sStateCode = "NJSC") Or (sStateCode = "NJSCR") Or (sStateCode = "NJSCC") Or (sStateCode = "NJNCR") Or (sStateCode = "NJNCC") Then
                Exit Sub
            Else
                Dim sMsg As String = grp200BO_.GetMessage
                MessageBox.Show(sMsg, " Principal amount of new loan(s)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Contact pickers show frmContacts modally and read its SelectedRow after it closes. Nothing
    ''' means no row was chosen, and the lender group is left unchanged. When a row is chosen, its
    ''' data is copied into the group business object and then mapped onto the controls.
    ''' </summary>
    Private Sub btnLenderList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLenderList.Click
        Try
            Dim frmContacts As New frmContacts
            frmContacts.ShowDialog()
            If frmContacts.SelectedRow IsNot Nothing Then
                grpLenderBO_.CopyContactData(frmContacts.SelectedRow)
                MapLenderGrpScreenControls()
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' explicitly after SelectedRow has been read.
            frmContacts.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the lender list, filling the seller group.
    ''' </summary>
    Private Sub btnSellerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSellerList.Click
        Try
            Dim frmContacts As New frmContacts
            frmContacts.ShowDialog()
            If frmContacts.SelectedRow IsNot Nothing Then
                grpSellerBO_.CopyContactData(frmContacts.SelectedRow)
                MapSellerGrpScreenControls()
            End If
            frmContacts.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the lender list, filling the borrower group.
    ''' </summary>
    Private Sub btnBorroList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorroList.Click
        Try
            Dim frmContacts As New frmContacts
            frmContacts.ShowDialog()
            If frmContacts.SelectedRow IsNot Nothing Then
                grpBorrowerBO_.CopyContactData(frmContacts.SelectedRow)
                MapBorrowerGrpScreenControls()
            End If
            frmContacts.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Part of IHudRefControl: opens the tax proration dialog on PurchaseBO_ and reports any error
    ''' in a message box.
    ''' </summary>
    Public Sub ShowTaxPro() Implements IHudRefControl.ShowTaxPro
        Try
            Dim frmTaxPro As New frmTaxProration(Me.PurchaseBO_)
            frmTaxPro.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Looks up the tab page by the enum member's name, so each HudTabs member passed here must
    ''' match the Name of a page in tabMain.
    ''' </summary>
    Public Sub MoveToTab(ByVal TabName As Constants.HudTabs) Implements IHudRefControl.MoveToTab
        tabMain.SelectedTab = tabMain.TabPages(TabName.ToString)
    End Sub
    
    ''' <summary>
    ''' After the GFE group's manual-compare setting has changed, the compare control is redrawn
    ''' from the business object.
    ''' </summary>
    Private Sub grpGFEBO__ManualCompareChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpGFEBO_.ManualCompareChanged
        GFECtrl_.RefreshControl()
    End Sub
    ''' <summary>
    ''' Raised before the manual-compare setting changes. e.NewValue holds the proposed value: True
    ''' means switching to manual entry and False means going back to automatic, and each direction
    ''' gets its own warning.
    ''' </summary>
    Private Sub grpGFEBO__BeforeManualCompareChanged(ByVal sender As Object, ByVal e As BO.BeforePropertyChangedEventArgs) Handles grpGFEBO_.BeforeManualCompareChanged
        Dim Res As DialogResult

        Dim msg As String = ""

        If CBool(e.NewValue) Then
            msg = "No automatic updates will be made to GFE-HUD compare grids and you will need to manually enter all data. Continue?"
        Else
            msg = "ALL changes made will be lost and GFE-HUD compare grids will be reset." & vbCrLf & "You will need to reenter GFE charges and select tolerances. Continue?"

        End If
        ' Button2 (No) is the default, so pressing Enter declines the change.
        Res = System.Windows.Forms.MessageBox.Show(msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        ' e.Cancel is handed back to grpGFEBO_, which raised the event. Answering No is what sets
        ' it.
        e.Cancel = (Res = Windows.Forms.DialogResult.No)

        If e.Cancel Then 'Changes cancelled so reset controls.
            MapGFEScreenControl()
        End If


    End Sub

    Private Sub btnPOCFootNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPOCFootNote.Click
        Try
            Dim frmPOCFootnote As New ElbeZa.HUD.GUI.Forms.POCFootnote(PurchaseBO_)
            frmPOCFootnote.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

#Region "Add,edit misc items"
    ''' <summary>
    ''' Each misc-items button passes a group ID and the Borrower party to ShowMiscItems. Exceptions
    ''' rethrown there are shown here.
    ''' </summary>
    Private Sub btn801BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn801BMIs.Click
        Try
            ShowMiscItems(BO.MiscItems.GroupID.Grp801at, BO.MiscItems.ItemPartyID.Borrower)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btn802BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn802BMIs.Click
        Try
            ShowMiscItems(BO.MiscItems.GroupID.Grp802rm, BO.MiscItems.ItemPartyID.Borrower)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btn1100ocMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1100ocMIs.Click
        Try
            ShowMiscItems(BO.MiscItems.GroupID.Grp1100oc, BO.MiscItems.ItemPartyID.Borrower)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btn1102BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1102BMIs.Click
        Try
            ShowMiscItems(BO.MiscItems.GroupID.Grp1102at, BO.MiscItems.ItemPartyID.Borrower)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btn1103BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1103BMIs.Click
        Try
            ShowMiscItems(BO.MiscItems.GroupID.Grp1103p, BO.MiscItems.ItemPartyID.Borrower)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btn1104BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1104BMIs.Click
        Try
            ShowMiscItems(BO.MiscItems.GroupID.Grp1104p, BO.MiscItems.ItemPartyID.Borrower)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btn1107BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1107BMIs.Click
        Try
            ShowMiscItems(BO.MiscItems.GroupID.Grp1107e, BO.MiscItems.ItemPartyID.Borrower)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btn1108BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1108BMIs.Click
        Try
            ShowMiscItems(BO.MiscItems.GroupID.Grp1108tr, BO.MiscItems.ItemPartyID.Borrower)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btn1109BMIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1109BMIs.Click
        Try
            ShowMiscItems(BO.MiscItems.GroupID.Grp1109lp, BO.MiscItems.ItemPartyID.Borrower)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Opens frmMiscItems for one group and party, using the purchase object reached through
    ''' moDataProvider_.CaseManager rather than PurchaseBO_. The Catch only rethrows, leaving the
    ''' message to the calling button. Finally still refreshes the misc-items buttons and restores
    ''' the cursor whether the dialog closed normally or failed.
    ''' </summary>
    Private Sub ShowMiscItems(ByVal GrpNum As BO.MiscItems.GroupID, ByVal LineFor As BO.MiscItems.ItemPartyID)
        Try
            ' The wait cursor is set before the form is constructed, so it covers building the
            ' form as well as the call to ShowDialog.
            Cursor.Current = Cursors.WaitCursor
            Dim frmMiscBuySell As frmMiscItems = New frmMiscItems(moDataProvider_.CaseManager.PurchaseBO, GrpNum, LineFor)
            frmMiscBuySell.ShowDialog()
        Catch ex As Exception
            Throw
        Finally
            Me.SetMiscItemsButtons()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copy buttons copy the description and amount of a line-2xx row into the matching line-5xx
    ''' controls, here 206 into 506. The 506 text and value are overwritten even when the 206 fields
    ''' are empty.
    ''' </summary>
    Private Sub btn206To506_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn206To506.Click
        Try
            txt506Desc.Text = txt206Desc.Text
            uce506Amt.Value = uce206Amt.Value
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn207To507_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn207To507.Click
        Try
            txt507Desc.Text = txt207Desc.Text
            uce507Amt.Value = uce207Amt.Value
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn208To508_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn208To508.Click
        Try
            txt508Desc.Text = txt208Desc.Text
            uce508Amt.Value = uce208Amt.Value
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btn209To509_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn209To509.Click
        Try
            txt509Desc.Text = txt209Desc.Text
            uce509Amt.Value = uce209Amt.Value
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Hosts ucGFESimplified, docked to fill, in a plain Form built on the fly. The control takes
    ''' the button's font and is refreshed before the form is shown.
    ''' </summary>
    Private Sub btnSimplifiedGFE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSimplifiedGFE.Click
        Dim frmGfe As Form
        Try
            Dim ucGfe As New ucGFESimplified(Me.PurchaseBO_)
            With ucGfe
                .Dock = System.Windows.Forms.DockStyle.Fill
                .Font = btnSimplifiedGFE.Font
                .RefreshControl()
            End With
            frmGfe = New Form
            With frmGfe
                ' These defaults of 750 by 580, centred on the parent, stand unless the saved
                ' settings below replace them.
                .Width = 750
                .Height = 580
                .StartPosition = FormStartPosition.CenterParent
                .ShowIcon = False
                .Text = "Simplified GFE View"
                Try

                    ' A saved Normal state with a Manual start position restores the saved size.
                    ' Any other saved state, Minimized included, opens maximized. A failure while
                    ' reading the settings is ignored and the defaults stay.
                    If My.Settings.SimpleGfeWindowState = FormWindowState.Normal Then
                        If My.Settings.SimpleGfeStartPos = FormStartPosition.Manual Then

                            .Size = My.Settings.SimpleGfeSize
                        End If
                    Else
                        .WindowState = FormWindowState.Maximized
                    End If
                Catch ex As Exception

                End Try

                ' The control is parented to the form before ShowDialog so it is inside the dialog
                ' when it appears.
                ucGfe.Parent = frmGfe
                .ShowDialog()
                ' ShowDialog leaves the form undisposed when it closes, so Dispose is called here.
                .Dispose()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Refreshes the main GFE control whether the dialog worked or failed, so it reflects
            ' the business object after any changes made in the simplified view.
            GFECtrl_.RefreshControl()
        End Try
    End Sub

    Private Sub HUD1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    ''' <summary>
    ''' Visibility toggles only while automatic printing is on; while it is off the box is always
    ''' shown (Not binds tighter than Or). Traced: with AutoGFEPrint True and the box hidden,
    ''' Visible = False Or True = True, and a second click gives False Or False = False. With
    ''' AutoGFEPrint False, the result is True regardless.
    ''' </summary>
    Private Sub lblGfePrintOpt__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGfePrintOpt_.Click

        chkManualGfe_.Visible = Not grpGFEBO_.AutoGFEPrint Or Not chkManualGfe_.Visible

    End Sub

    ''' <summary>
    ''' Checking the box means manual GFE, so AutoGFEPrint is set to its inverse. ResetGfeTabs then
    ''' adds or removes the manual-entry tab to match.
    ''' </summary>
    Private Sub chkManualGfe__CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkManualGfe_.CheckedChanged

        grpGFEBO_.AutoGFEPrint = Not chkManualGfe_.Checked

        Me.ResetGfeTabs()

    End Sub

    ''' <summary>
    ''' Keeps the manual-entry tab page in step with AutoGFEPrint. colRemovedGfeTabs holds the page
    ''' while it is out of tabGFE_ and is Nothing while it is in. Each branch acts only when the
    ''' page is in the other place, so repeated calls with the same setting change nothing.
    ''' </summary>
    Private Sub ResetGfeTabs()

        Dim tpage As TabPage = Nothing
        If Not grpGFEBO_.AutoGFEPrint Then
            If colRemovedGfeTabs IsNot Nothing Then

                ' The VB Collection is one-based, so Item(1) is the single page stored when it was
                ' removed. It is put back as the second tab, at index 1.
                tpage = colRemovedGfeTabs.Item(1)
                tabGFE_.TabPages.Insert(1, tpage)

                ' Setting the collection to Nothing marks the page as present in tabGFE_ again.
                colRemovedGfeTabs = Nothing

                ' The manual control is loaded and refreshed before the page is selected, so it
                ' shows current data when it appears.
                LoadManualGFEControl()
                GFEManualCtrl_.RefreshControl()
                tabGFE_.SelectedTab = tabGFE_.TabPages(Constants.GFETab.GFEManualEntry.ToString)

            End If

        Else

            If tabGFE_.TabPages(Constants.GFETab.GFEManualEntry.ToString) IsNot Nothing Then

                ' The page is stored under its own name before being removed, so the same TabPage
                ' object, with its controls, can be reinserted later.
                colRemovedGfeTabs = New Collection
                tpage = tabGFE_.TabPages(Constants.GFETab.GFEManualEntry.ToString)
                colRemovedGfeTabs.Add(tpage, tpage.Name)

                tabGFE_.TabPages.RemoveByKey(Constants.GFETab.GFEManualEntry.ToString)

            End If

        End If


    End Sub

    Private Sub btn504_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn504.Click
        ShowMortPayoffForm(CaseManager_.PurchaseBO.CaseMortgageCompany1)

    End Sub

    Private Sub btn505_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn505.Click
        ShowMortPayoffForm(CaseManager_.PurchaseBO.CaseMortgageCompany2)
    End Sub

    ''' <summary>
    ''' Opens the mortgage payoff calculator modally for one mortgage company of
    ''' CaseManager_.PurchaseBO.
    ''' </summary>
    Private Sub ShowMortPayoffForm(ByVal MortCompanyBO As ElbeZa.HUD.BO.MortgageCompany)

        Dim frmMorPayoffCalc As New ElbeZa.HUD.GUI.Forms.frmMorPayoffCalc(CaseManager_.PurchaseBO, MortCompanyBO)

        With frmMorPayoffCalc
            .ShowDialog()
        End With

    End Sub

End Class
End Namespace
