' Lets the user pick a contact for each misc party, the recording and tax offices, the survey and
' the mortgage broker. Each lookup button opens a modal frmContacts dialog, copies the chosen row
' into the matching business object with CopyContactData, and then re-maps that section's screen
' controls from the object. The copy must come before the mapping, because the mapping reads the
' object's values back onto the screen. The file also re-maps controls when the business objects
' raise change or refresh events. Amount fields select their contents when they get focus.
#Region " Imports "
Imports ElbeZa.HUD.BO
Imports ElbeZa.Registrar
Imports ElbeZa.HUD.Common
#End Region

Partial Public Class ucCaseInfo
  Inherits System.Windows.Forms.UserControl
  Implements IHUDControl

#Region " Private Variables "



#End Region

#Region " Misc Party Event Handlers "

  ''' <summary>
  ''' The dialog's outcome is judged only by SelectedRow. When it stays Nothing, the party data and
  ''' the screen are left as they were.
  ''' </summary>
  Private Sub btnMisc1List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMisc1List.Click
    Try
      ' Using disposes the dialog at End Using, so SelectedRow has to be read and copied inside
      ' the block.
      Using frm As New frmContacts
      frm.ShowDialog()

      If Not frm.SelectedRow Is Nothing Then
        ' The copy writes the contact into the business object first. MapMiscParty1Controls then
        ' refreshes the controls from that object, not from the row.
        Misc1PartyBO_.CopyContactData(frm.SelectedRow)
        '' Reload Screen Controls
        MapMiscParty1Controls()
      End If
      End Using

    Catch ex As Exception
      ' Any failure in the dialog, the copy or the mapping is reported here instead of escaping
      ' the click handler.
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub
  ''' <summary>
  ''' Does the same as the first party button, but targets Misc2PartyBO_ and its own control
  ''' mapping.
  ''' </summary>
  Private Sub btnMisc2List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMisc2List.Click
    Try
      Using frm As New frmContacts
      frm.ShowDialog()

      If Not frm.SelectedRow Is Nothing Then
        Misc2PartyBO_.CopyContactData(frm.SelectedRow)
        '' Reload Screen Controls
        MapMiscParty2Controls()
      End If
      End Using

    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub
  ''' <summary>
  ''' Does the same again for the third misc party.
  ''' </summary>
  Private Sub btnMisc3List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMisc3List.Click
    Try
      Using frm As New frmContacts
      frm.ShowDialog()

      If Not frm.SelectedRow Is Nothing Then
        Misc3PartyBO_.CopyContactData(frm.SelectedRow)
        '' Reload Screen Controls
        MapMiscParty3Controls()
      End If
      End Using

    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  'Recording

  Private Sub btnRecOffice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecOffice.Click
    ' Fills the recording office from a chosen contact. The same refresh also runs when the office
    ' raises UserNeedRefresh.
    Try
      Using frm As New frmContacts
      frm.ShowDialog()

      If Not frm.SelectedRow Is Nothing Then
        RecordingOfficeBO_.CopyContactData(frm.SelectedRow)
        '' Reload Screen Controls
        MapRecordingOfficeControls()
      End If
      End Using

    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub


  Private Sub btnTaxOffice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxOffice.Click
    Try
      Using frm As New frmContacts
      frm.ShowDialog()

      If Not frm.SelectedRow Is Nothing Then
        ' Fills the tax office from a chosen contact and refreshes only the tax office controls.
        TaxOfficeBO_.CopyContactData(frm.SelectedRow)
        '' Reload Screen Controls
        MapTaxOfficeControls()
      End If
      End Using

    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub
#End Region

#Region " Amount Control Events "
  ''' <summary>
  ''' One shared handler serves every amount, rate and year control listed, so focusing any of them
  ''' selects its whole value and typing replaces it.
  ''' </summary>
  Private Sub AmountField_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceTransAmt.GotFocus, uceSecDeposit.GotFocus, uceInitialDeposit.GotFocus, uceTotalDeposit.GotFocus, uceSellerConcession.GotFocus, uceMort1Act1Amt.GotFocus, uceMort2Act1Amt.GotFocus, numL1MortIntRate.GotFocus, numL1MortYears.GotFocus, uceL1MortAmt.GotFocus, uceL1MonthPayment.GotFocus, uceL2MonthPayment.GotFocus, uceL2MortAmt.GotFocus, numL2MortYears.GotFocus, numL2MortIntRate.GotFocus, uceTitleOPAmt.GotFocus, uceTitleInvAmt.GotFocus, uceTotalPrem.GotFocus, uceSimuPolPrem.GotFocus, uceMortPPrem.GotFocus, uceMortPAmt.GotFocus, uceTitleOPPrem.GotFocus, uceBillGrandTotal.GotFocus, uceTotOtherCharges.GotFocus, uceMiscNum1.GotFocus, uceMiscNum10.GotFocus, uceMiscNum9.GotFocus, uceMiscNum8.GotFocus, uceMiscNum7.GotFocus, uceMiscNum6.GotFocus, uceMiscNum5.GotFocus, uceMiscNum4.GotFocus, uceMiscNum3.GotFocus, uceMiscNum2.GotFocus, uce701Pct.GotFocus, uce702Amt.GotFocus, uce701Amt.GotFocus, uce700Price.GotFocus, uce700TotalPrice.GotFocus, uceAssessedValue.GotFocus, uceBalDueAtClosing.GotFocus, uceRecOffice_Amt1.GotFocus, uceRecOffice_Amt4.GotFocus, uceRecOffice_Amt3.GotFocus, uceRecOffice_Amt2.GotFocus, uceTaxOffice_Amt4.GotFocus, uceTaxOffice_Amt3.GotFocus, uceTaxOffice_Amt2.GotFocus, uceTaxOffice_Amt1.GotFocus, uceMisc3InvoiceAmt.GotFocus, uceMisc2InvoiceAmt.GotFocus, uceMisc1InvoiceAmt.GotFocus
    Try
      ' Sender is used late-bound as Object, so which selection call runs depends on its runtime
      ' type.
      If TypeOf sender Is NumericUpDown Then
        ' The selection length comes from the text of Value. For example, a value of 30 gives
        ' "30", so Select(0, 2) runs.
        sender.Select(0, sender.Value.ToString.Length)
      Else
        ' Other control types get SelectAll. Any exception from either call is ignored, so focus
        ' still moves normally.
        sender.SelectAll()
      End If
    Catch ex As Exception

    End Try
  End Sub
#End Region

#Region " Mortgage Broker Events "

  ''' <summary>
  ''' A contract price change on grp100BO_ re-maps the property group controls so that dependent
  ''' values on screen stay current.
  ''' </summary>
  Private Sub grp100BO__ContractPriceChanged() Handles grp100BO_.ContractPriceChanged
    MapPropertyGrpScreenControls()
  End Sub

#End Region

#Region " Event Handlers "
  ''' <summary>
  ''' When the parent object changes its character allowance, SetUnlimitedCharAllowed reapplies it
  ''' to the controls.
  ''' </summary>
  Private Sub ParentBO__OnCharAllowedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ParentBO_.OnCharAllowedChanged
    SetUnlimitedCharAllowed()
  End Sub
#End Region


#Region " Survey Popup Click"

  Private Sub btnSurveyContactList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSurveyContactList.Click
    Try
      Using frm As New frmContacts
      frm.ShowDialog()

      If Not frm.SelectedRow Is Nothing Then
        ' Survey data is shown inside the property group, so the refresh calls
        ' MapPropertyGrpScreenControls rather than a survey-specific mapper.
        SurveyBO_.CopyContactData(frm.SelectedRow)
        '' Reload Screen Controls
        MapPropertyGrpScreenControls()
      End If
      End Using

    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub


  Private Sub btnMortBrokerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMortBrokerList.Click
    Try
      Using frm As New frmContacts
      frm.ShowDialog()

      If Not frm.SelectedRow Is Nothing Then
        ' Broker data is shown with the main lender, so MapMainLenderControls does the refresh.
        grpMortBrokerBO_.CopyContactData(frm.SelectedRow)
        '' Reload Screen Controls
        MapMainLenderControls()
      End If
      End Using

    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub


#End Region

#Region " Office Event Handlers "
  ''' <summary>
  ''' The office object raises this when its data changes outside these handlers, and the controls
  ''' are mapped again.
  ''' </summary>
  Private Sub RecordingOfficeBO__UserNeedRefresh() Handles RecordingOfficeBO_.UserNeedRefresh
    MapRecordingOfficeControls()
  End Sub

  ''' <summary>
  ''' Works the same way for the tax office.
  ''' </summary>
  Private Sub TaxOfficeBO__UserNeedRefresh() Handles TaxOfficeBO_.UserNeedRefresh
    MapTaxOfficeControls()
  End Sub

#End Region


End Class
