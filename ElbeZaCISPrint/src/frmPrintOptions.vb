Imports ElbeZa.Registrar
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports System.Exception

''' <summary>
''' Print options dialog. Each checkbox is bound to a flag on PrintBO_, and checking a box in one
''' group clears the other groups.
''' </summary>
Public Class frmPrintOptions

#Region "Private Members"

  Private moDataProvider_ As IDataProvider
  Private CaseManager_ As CaseManager

  ''' <summary>
  ''' Stores the fixed and plugable data for printing purposes
  ''' </summary>
  ''' <remarks></remarks>
  Private WithEvents PrintBO_ As ElbeZa.CIS.BO.Print

#End Region

#Region "UI Events"

  ''' <summary>
  ''' ctor
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    If (moDataProvider_ Is Nothing) Then
      ' Looked up by name from the registrar. A result that is not an IDataProvider throws here,
      ' and a result of Nothing fails in MapScreenControls.
      moDataProvider_ = DirectCast(Registrar.Instance().GetPlugin( _
          "ElbeZa.CIS.Data.DataProvider"), IDataProvider)
    End If

    ' Must follow InitializeComponent because it binds the checkboxes created there.
    MapScreenControls()

  End Sub

  ''' <summary>
  ''' Maps the screen controls to the PrintBO_ object properties
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub MapScreenControls()

    ' CaseManager_ and PrintBO_ are fetched again on every call, so a refresh binds to whatever
    ' PrintBO the case manager now holds. PrintBO_ must be assigned before the Map calls because
    ' every binding uses it.
    CaseManager_ = moDataProvider_.CaseManager()
    ' Assigning the WithEvents field moves the UserNeedRefresh subscription to the new object.
    PrintBO_ = CaseManager_.PrintBO

    MapCISPagesControls()
    MapWSControls()
    MapAttachmentsControls()
    MapBackgroundDataControls()

  End Sub

  ''' <summary>
  ''' Maps the CIS pages controls to the PrintBO_ object properties
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub MapCISPagesControls()

    With Me.chkCISMainPages
      ' Each Map method runs again on every refresh. Clear must come first because a second
      ' binding to "Checked" on the same control throws.
      .DataBindings.Clear()
      ' OnPropertyChanged writes to PrintBO_ as soon as Checked changes, not when the box loses
      ' focus.
      .DataBindings.Add("Checked", PrintBO_, "CISPages", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkHE
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "HE", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkALD
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "ALD", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkAttachments
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "CISAttachments", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

  End Sub

  ''' <summary>
  ''' Maps the worksheet controls to the PrintBO_ object properties
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub MapWSControls()

    With Me.chkSole
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "Sole", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkShared
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "Share", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkCustodialChildCare
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "Custodial_ChildCare", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkNonCustodialChildCare
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "NonCustodial_ChildCare", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkODD_CP
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "ODD_CP", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkODD_NCP
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "ODD_NCP", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

  End Sub

  ''' <summary>
  ''' Maps the attachments controls to the PrintBO_ object properties
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub MapAttachmentsControls()

    With Me.chkConfLitigantSheet
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "ConfLitigantSheet", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkInsCertification
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "InsuranceCertification", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkEmpBenefitSummary
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "EmploymentBenefitSummary", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkPriorFamilyActions
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "PriorFamilyActions", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkCommisionBonuses
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "CommisionBonuses", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

  End Sub

  ''' <summary>
  ''' Maps the background data controls to the PrintBO_ object properties
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub MapBackgroundDataControls()

    With Me.chkCaseNotes
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "CaseNotes", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkIncome_TaxReport
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "Income_TaxReport", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkIncomeTaxAllocation
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "IncomeTaxAllocation", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkTimeLog
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "TimeLog", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

    With Me.chkWSAlerts
      .DataBindings.Clear()
      .DataBindings.Add("Checked", PrintBO_, "WSWarnings", False, _
          DataSourceUpdateMode.OnPropertyChanged)
    End With

  End Sub

  ''' <summary>
  ''' Shows the Preview form with attachment
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub btnPreview_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnPreview.Click

    ' Built from CaseManager_.PrintBO, the same source MapScreenControls binds to PrintBO_.
    Dim ucTextControl_ As New ucTextControl(CaseManager_, _
        CaseManager_.PrintBO)

    Dim frmTextControl_ As frmTextControl = Nothing

    Try

      ' With nothing selected the dialog stays open so the user can pick again.
      If (PrintBO_.IsAnyPrintValueSelected) Then

        ' Hidden rather than closed while the modal preview runs; it closes once the preview
        ' returns.
        Me.Hide()

        frmTextControl_ = New frmTextControl(ucTextControl_, _
            CaseManager_)
        frmTextControl_.ShowDialog()
        frmTextControl_.Close()

        Me.Close()

      Else

        MessageBox.Show("Please select atleast one form to print.")

      End If

    Catch ex As Exception
      MessageBox.Show(ex.Message)
    Finally
      ' Also closes the preview when ShowDialog or the constructor path throws.
      If (frmTextControl_ IsNot Nothing) Then
        frmTextControl_.Close()
        frmTextControl_.Dispose()
      End If
      ucTextControl_.Dispose()
    End Try

  End Sub

  ''' <summary>
  ''' Checks all attachments
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub chkCheckAllAttachments_CheckedChanged(ByVal sender As Object, _
     ByVal e As System.EventArgs) Handles chkCheckAllAttachments.CheckedChanged

    ' Unchecking the check-all box also clears every attachment.
    SetAttachmentsCheck(chkCheckAllAttachments.Checked)

  End Sub

  ''' <summary>
  ''' Checks all worksheets
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub chkCheckAllPagesAndWS_CheckedChanged(ByVal sender As Object, _
     ByVal e As System.EventArgs) Handles chkCheckAllPagesAndWS.CheckedChanged

    SetWSCheck(chkCheckAllPagesAndWS.Checked)

  End Sub

  ''' <summary>
  ''' Sets the check of all CIS pages
  ''' </summary>
  ''' <param name="Checked"></param>
  ''' <remarks></remarks>
  Private Sub SetCISPagesCheck(ByVal Checked As Boolean)

    PrintBO_.CISPages = Checked

    'refresh
    MapCISPagesControls()

  End Sub

  ''' <summary>
  ''' Sets the check of all worksheets
  ''' </summary>
  ''' <param name="Checked"></param>
  ''' <remarks></remarks>
  Private Sub SetWSCheck(ByVal Checked As Boolean)

    PrintBO_.Sole = Checked
    PrintBO_.Share = Checked
    PrintBO_.ODD_CP = Checked
    PrintBO_.ODD_NCP = Checked
    PrintBO_.Custodial_ChildCare = Checked
    PrintBO_.NonCustodial_ChildCare = Checked
    ' Setting the check-all box raises its CheckedChanged only when the value differs. The handler
    ' then calls this method once more, finds the box already equal and stops, so the recursion is
    ' one level deep. MapWSControls below rebinds so the boxes read the values just written to
    ' PrintBO_.
    Me.chkCheckAllPagesAndWS.Checked = Checked

    'refresh
    MapWSControls()

  End Sub

  ''' <summary>
  ''' Sets the check of all attachments
  ''' </summary>
  ''' <param name="Checked"></param>
  ''' <remarks></remarks>
  Private Sub SetAttachmentsCheck(ByVal Checked As Boolean)

    PrintBO_.ConfLitigantSheet = Checked
    PrintBO_.InsuranceCertification = Checked
    PrintBO_.EmploymentBenefitSummary = Checked
    PrintBO_.PriorFamilyActions = Checked
    PrintBO_.CommisionBonuses = Checked

    ' Raises the check-all handler again only when the value differs.
    chkCheckAllAttachments.Checked = Checked

    'refresh
    MapAttachmentsControls()

  End Sub

  ''' <summary>
  ''' Sets the check of all background data properties
  ''' </summary>
  ''' <param name="Checked"></param>
  ''' <remarks></remarks>
  Private Sub SetBackGroundDataCheck(ByVal Checked As Boolean)

    PrintBO_.CaseNotes = Checked
    PrintBO_.Income_TaxReport = Checked
    PrintBO_.TimeLog = Checked
    PrintBO_.IncomeTaxAllocation = Checked
    PrintBO_.WSWarnings = Checked

    ' Raises the check-all handler again only when the value differs.
    chkCheckAllBackGround.Checked = Checked

    'refresh
    MapBackgroundDataControls()

  End Sub

  ''' <summary>
  ''' Checks all background data properties
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub chkCheckAllBackGround_CheckedChanged(ByVal sender As Object, _
     ByVal e As System.EventArgs) Handles chkCheckAllBackGround.CheckedChanged

    'rise method & refresh
    SetBackGroundDataCheck(chkCheckAllBackGround.Checked)

  End Sub

  ''' <summary>
  ''' Disables all other sheets
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub OnCISPagesCheckChanged(ByVal sender As Object, _
      ByVal e As EventArgs) Handles chkCISMainPages.CheckedChanged

    ' Only a box becoming checked clears anything. Unchecking leaves the other groups and the
    ' other CIS boxes as they are.
    If (DirectCast(sender, CheckBox).Checked) Then

      'rise method & refresh
      ResetOtherGroups()

      'reset
      PrintBO_.CISAttachments = False
      PrintBO_.HE = False
      PrintBO_.ALD = False
      RefreshCISPagesGroup(sender)

    End If

  End Sub

  ''' <summary>
  ''' Disables all other sheets
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub OnCISPagesNoAttachCheckChanged(ByVal sender As Object, _
      ByVal e As EventArgs) Handles chkAttachments.CheckedChanged

    If (DirectCast(sender, CheckBox).Checked) Then

      'rise method & refresh
      ResetOtherGroups()

      'reset
      PrintBO_.CISPages = False
      PrintBO_.HE = False
      PrintBO_.ALD = False
      RefreshCISPagesGroup(sender)

    End If

  End Sub

  ''' <summary>
  ''' Disables all other sheets
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub OnHECheckChanged(ByVal sender As Object, _
      ByVal e As EventArgs) Handles chkHE.CheckedChanged

    If (DirectCast(sender, CheckBox).Checked) Then

      'rise method & refresh
      ResetOtherGroups()

      'reset
      PrintBO_.CISAttachments = False
      PrintBO_.CISPages = False
      PrintBO_.ALD = False
      RefreshCISPagesGroup(sender)

    End If

  End Sub

  ''' <summary>
  ''' Disables all other sheets
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub OnALDCheckChanged(ByVal sender As Object, _
      ByVal e As EventArgs) Handles chkALD.CheckedChanged

    If (DirectCast(sender, CheckBox).Checked) Then

      'rise method & refresh
      ResetOtherGroups()

      'reset
      PrintBO_.CISAttachments = False
      PrintBO_.CISPages = False
      PrintBO_.HE = False
      RefreshCISPagesGroup(sender)

    End If

  End Sub

  ''' <summary>
  ''' Shows the CIS pages flags again after a tick in their group. The ticked box's binding writes
  ''' its flag only after this handler, so it is written first. A box whose binding is still being
  ''' added (ticked by its remembered flag) has nothing to write and shows the flags already.
  ''' </summary>
  Private Sub RefreshCISPagesGroup(ByVal sender As Object)

    If DirectCast(sender, CheckBox).DataBindings("Checked") Is Nothing Then Exit Sub
    DirectCast(sender, CheckBox).DataBindings("Checked").WriteValue()
    MapCISPagesControls()

  End Sub

  ''' <summary>
  ''' Disables other groups from being selected
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub ResetOtherGroups()

    'rise method & refresh
    SetWSCheck(False)
    ' Together with SetWSCheck above, this clears the three non-CIS groups. The CIS flags are left
    ' for the caller to clear.
    SetAttachmentsCheck(False)
    SetBackGroundDataCheck(False)

  End Sub

  ''' <summary>
  ''' Disables all other sheets
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub OnWSCheckChanged(ByVal sender As Object, _
    ByVal e As EventArgs) Handles chkSole.CheckedChanged, _
      chkShared.CheckedChanged, chkCustodialChildCare.CheckedChanged, _
      chkNonCustodialChildCare.CheckedChanged, chkODD_CP.CheckedChanged, _
      chkODD_NCP.CheckedChanged

    ' SetCISPagesCheck clears only CISPages, so HE, ALD and CISAttachments stay as they were.
    ' Other boxes in the sender's own group are not touched.
    If (DirectCast(sender, CheckBox).Checked) Then

      'rise method & refresh
      SetCISPagesCheck(False)
      SetAttachmentsCheck(False)
      SetBackGroundDataCheck(False)

    End If

  End Sub

  ''' <summary>
  ''' Disables all other sheets
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub OnAttachmentsCheckChanged(ByVal sender As Object, _
      ByVal e As EventArgs) Handles chkPriorFamilyActions.CheckedChanged, _
      chkInsCertification.CheckedChanged, chkEmpBenefitSummary.CheckedChanged, _
      chkConfLitigantSheet.CheckedChanged, chkCommisionBonuses.CheckedChanged

    ' Clears the worksheet, CIS pages and background groups; the attachment group is left.
    If (DirectCast(sender, CheckBox).Checked) Then

      'rise method & refresh
      SetWSCheck(False)
      SetCISPagesCheck(False)
      SetBackGroundDataCheck(False)

    End If

  End Sub

  ''' <summary>
  ''' Disables all other sheets
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub OnBackGroundCheckChanged(ByVal sender As Object, _
      ByVal e As EventArgs) Handles chkCaseNotes.CheckedChanged, _
      chkIncome_TaxReport.CheckedChanged, chkIncomeTaxAllocation.CheckedChanged, _
      chkTimeLog.CheckedChanged, chkWSAlerts.CheckedChanged

    ' Clears the worksheet, CIS pages and attachment groups; the background group is left.
    If (DirectCast(sender, CheckBox).Checked) Then

      SetWSCheck(False)
      SetCISPagesCheck(False)
      SetAttachmentsCheck(False)

    End If

  End Sub

  ''' <summary>
  ''' Disables all other sheets
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub OnOtherFormsCheckChanged(ByVal sender As Object, _
      ByVal e As EventArgs)

    If (DirectCast(sender, CheckBox).Checked) Then

      SetCISPagesCheck(False)
      SetWSCheck(False)
      SetBackGroundDataCheck(False)
      SetAttachmentsCheck(False)

    End If

  End Sub

  ''' <summary>
  ''' Rebinds data to the controls
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub PrintBO__UserNeedRefresh(ByVal sender As Object, _
      ByVal e As System.EventArgs) Handles PrintBO_.UserNeedRefresh

    ' Rebinds every group from the current PrintBO.
    Me.MapScreenControls()

  End Sub

  ''' <summary>
  '''  Checks if the CIS Attachments are empty
  ''' </summary>
  ''' <remarks></remarks>
  Private Function IsCISAttachmentsEmpty() As Boolean

    ' True only when all three summaries are empty; any one with data makes it False.
    Dim IsEmpty As Boolean = True

    If (Not CaseManager_.PriorPendingActionsSummary.IsEmpty()) Then
      IsEmpty = False
    End If
    If (Not CaseManager_.EmploymentBenefitsSummary.IsEmpty()) Then
      IsEmpty = False
    End If
    If (Not CaseManager_.CommissionSummary.IsEmpty()) Then
      IsEmpty = False
    End If

    Return IsEmpty

  End Function

  ''' <summary>
  ''' Form Closing
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub frmPrintOptions_FormClosing(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing

    ' An empty catch means a failure to save settings never stops the form from closing.
    Try
      My.Settings.PntOptSize = Me.Size
      ' Manual is always stored, so after the first close Load applies the saved size.
      My.Settings.PntOptStartPos = Windows.Forms.FormStartPosition.Manual
      My.Settings.PntOptWindowState = Me.WindowState

      My.Settings.Save()
    Catch ex As Exception

    End Try

  End Sub

  Private Sub frmPrintOptions_Load(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles MyBase.Load

    ' The CIS attachments option is offered only when at least one of the three summaries has
    ' data.
    Me.chkAttachments.Visible = Not Me.IsCISAttachmentsEmpty()

    Try
      ' Any saved state other than Normal opens the form maximized. In the Normal state only the
      ' size is restored and the position stays CenterParent.
      If (My.Settings.PntOptWindowState = _
            Windows.Forms.FormWindowState.Normal) Then

        If (My.Settings.PntOptStartPos = _
            Windows.Forms.FormStartPosition.Manual) Then

          Me.Size = My.Settings.PntOptSize

        End If

      Else

        Me.WindowState = FormWindowState.Maximized

      End If
    Catch ex As Exception

    End Try

  End Sub

#End Region

End Class
