' Hosts a ucTextControl document viewer that is passed in from outside, and gives it toolbar
' actions for printing, editing, exporting to PDF or RTF, emailing a PDF, and saving or discarding
' template changes. The constructor stores the case manager and docks the viewer into the main
' panel. On load, a practice key check for the DMS module enables or disables the export, edit and
' save-to-cache buttons. The viewer's OnTemplateLod event decides whether the save and restore
' buttons are shown. Closing runs the unsaved-changes prompt, which can cancel the close.
Imports TXTextControl
Public Class frmTextControl

  ''' <summary>
  ''' Declared WithEvents so the OnTemplateLod handler below is wired to whichever control the
  ''' constructor receives.
  ''' </summary>
  Private WithEvents textCtrl_ As ucTextControl
  ''' <summary>
  ''' The case manager is used only to build the email dialog when a PDF is sent.
  ''' </summary>
  Private Manager_ As BO.CaseManager

  Public Sub New(ByVal textCtrl As ucTextControl, ByVal Manager As BO.CaseManager)
    InitializeComponent()
    Manager_ = Manager
    textCtrl_ = textCtrl
    ' Runs after InitializeComponent because it adds the viewer to pnlMain_, which must already
    ' exist.
    LoadTextControl()
  End Sub

  Private Sub frmTextControl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Try
      ' The close is cancelled when the user agrees to save but then declines the second
      ' confirmation. An exception thrown while saving also cancels the close, and its message is
      ' shown.
      If Not AskForSaveChangesComplete() Then
        e.Cancel = True
      End If
    Catch ex As Exception
      e.Cancel = True
      MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Private Sub frmTextControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'This line of code was added for the purpose of Security Check box of SupportAZKey.
    Dim valid As Boolean = True
    Dim objEZSAZKeyManager As EzSupportAZKey.clsMain = Nothing
    objEZSAZKeyManager = New EzSupportAZKey.clsMain
    ' This one result sets all five buttons below together; Print, Close and Restore are not
    ' affected by the check.
    valid = objEZSAZKeyManager.IsPracticeValid(EzSupportAZKey.clsMain.EZSupAZModules.DMS, "", "", False)
    Me.tsSavePDF_.Enabled = valid
    Me.tsSaveRTF.Enabled = valid
    Me.tsEmailPDF_.Enabled = valid
    Me.tsEdit_.Enabled = valid
    Me.tsSaveToCache.Enabled = valid
  End Sub

  Private Sub LoadTextControl()
    textCtrl_.Dock = DockStyle.Fill
    Me.pnlMain_.Controls.Add(textCtrl_)
    ' Brings the viewer above any other children of the panel so that it is the visible content.
    textCtrl_.BringToFront()
  End Sub

  Private Function AskForSaveChangesComplete() As Boolean
    Dim saveCheck As Boolean = True
    ' The default button is No. Example: with edits pending, answering Yes and then No to the save
    ' confirmation returns False, so the form stays open. Answering No here returns True.
    If textCtrl_.DataChanged AndAlso MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
      saveCheck = SaveChangesComplete()
    Else
      ' Reached both when nothing changed and when the user declines to save, so the dirty flag is
      ' cleared in either case.
      textCtrl_.DataChanged = False
    End If
    Return saveCheck
  End Function

  ''' <summary>
  ''' Returns True only when the user confirms and SaveTemplateData completes. Exceptions are
  ''' rethrown after the cursor is reset, so callers decide how to report them.
  ''' </summary>
  Private Function SaveChangesComplete() As Boolean
    Dim saveSuccess As Boolean = False
    Try
      Dim message As String = "Form changes made will be saved with SupportAZ file." & vbCrLf & "To restore original form at any time, click on Restore Form. Continue?"
      If MessageBox.Show(message, "Save Form Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
        Cursor.Current = Cursors.WaitCursor
        textCtrl_.SaveTemplateData()
        saveSuccess = True
      End If
    Catch ex As Exception
      Cursor.Current = Cursors.Default
      Throw
    Finally
      Cursor.Current = Cursors.Default
    End Try
    Return saveSuccess
  End Function

  Private Sub tsPrint__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPrint_.Click
    Try
      textCtrl_.Print()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Private Sub tsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsClose.Click
    Me.Close()
  End Sub

  Private Sub tsEdit__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEdit_.Click
    ' The merged-data notice appears only when save and restore are enabled, but edit mode is
    ' switched on in every case.
    If textCtrl_.SaveRestoreEnable Then
      Dim Message As String = ""
      Message = "You can make changes to ""merged data"" (shown in gray shades) and print," & vbCrLf & _
                "but you cannot save changes to ""merged data"" with ""Save Form Changes""" & vbCrLf & _
                "as these values get updated from SupportAZ data.  To make changes around merged data, first," & vbCrLf & _
                "use the ""Left Arrow"" and/or ""Right Arrow"" on your keyboard to move out of the" & vbCrLf & _
                "merged data’s gray area. Then type anywhere, and click the ""Save Form Changes"" option."
      MessageBox.Show(Message)
    End If
    textCtrl_.EditMode = 1
  End Sub

  Private Sub tsSavePDF__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsSavePDF_.Click
    Try
      Dim fileName As String = ""
      ' An empty or whitespace-only name is treated as a cancelled choice, and nothing is written.
      fileName = Main.GetFileName(Main.ExternalFileType.PDF)
      If fileName.Trim.Length > 0 Then
        Cursor.Current = Cursors.WaitCursor
        textCtrl_.SaveAsPDF(fileName)
        MessageBox.Show(fileName & " created successfully.")
      End If
    Catch ex As Exception
      Cursor.Current = Cursors.Default
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      Cursor.Current = Cursors.Default
    End Try
  End Sub

  Private Sub tsEmailPDF__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsEmailPDF_.Click
    Try
      ' Answering Yes opens the settings and stops here. Answering No carries on to export and
      ' open the email dialog with the incomplete settings.
      If Not IsEmailSettingsValid() Then
        Dim Message As String = "You Email settings are not complete. Do you want to setup now?"
        If MessageBox.Show(Message, "Email Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
          Main.ShowDefaultSettings()
          Exit Sub
        End If
      End If

      Dim fileName As String = ""
      fileName = Main.GetFileName(Main.ExternalFileType.PDF)
      If fileName.Trim.Length > 0 Then
        Cursor.Current = Cursors.WaitCursor
        textCtrl_.SaveAsPDF(fileName)
        ' The email dialog opens only if SaveAsPDF actually produced the file on disk.
        If System.IO.File.Exists(fileName) Then
          ' Using disposes the dialog once ShowDialog returns.
          Using objEmail As New ElbeZa.SupportAZ.Email.Email(fileName, Me.Manager_, ElbeZa.SupportAZ.Email.Email.EmailDocType.Word_To_PDF_Document)
            objEmail.ShowDialog()
          End Using
        End If
      End If
    Catch ex As Exception
      Cursor.Current = Cursors.Default
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      Cursor.Current = Cursors.Default
    End Try
  End Sub

  Private Function IsEmailSettingsValid() As Boolean
    ' A new DefaultSettings instance is created for each check rather than being held by the form.
    Dim DefSetting As New BO.DefaultSettings
    Return DefSetting.EmailSettings.IsSettingsValid
  End Function

  Private Sub tsSaveRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSaveRTF.Click
    Try
      Dim fileName As String = ""
      fileName = Main.GetFileName(Main.ExternalFileType.RTF)
      If fileName.Trim.Length > 0 Then
        Cursor.Current = Cursors.WaitCursor
        textCtrl_.SaveAsRTF(fileName)
        MessageBox.Show(fileName & " created successfully.")
      End If
    Catch ex As Exception
      Cursor.Current = Cursors.Default
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      Cursor.Current = Cursors.Default
    End Try
  End Sub

  Private Sub tsSaveToCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSaveToCache.Click
    Try
      ' The Boolean result is ignored, so declining the confirmation leaves the document unchanged
      ' without any message.
      SaveChangesComplete()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Private Sub tsRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRestore.Click
    Try
      Dim message As String = "All form changes made will be discarded and it will be restored with your original template. Continue?"
      If MessageBox.Show(message, "Restore Form", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
        Cursor.Current = Cursors.WaitCursor
        ' Runs only after the user confirms the warning. A declined prompt leaves everything as it
        ' was.
        textCtrl_.DeleteTemplateData()
      End If
    Catch ex As Exception
      Cursor.Current = Cursors.Default
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      Cursor.Current = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Save-to-cache and its separator follow SaveRestoreEnable, while Restore and its separator are
  ''' shown only when the template was loaded from a file.
  ''' </summary>
  Private Sub textCtrl__OnTemplateLod(ByVal LoadedFromFile As Boolean) Handles textCtrl_.OnTemplateLod
    Me.tsSaveToCache.Visible = textCtrl_.SaveRestoreEnable
    Me.tssSavesaveToCache.Visible = textCtrl_.SaveRestoreEnable
    Me.tsRestore.Visible = LoadedFromFile
    Me.tssRestore.Visible = LoadedFromFile
  End Sub

  Private Sub frmTemplateTextControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    ' Ctrl+P goes through the same Print call and error display as the toolbar button.
    If e.Control AndAlso e.KeyCode = Keys.P Then
      Try
        textCtrl_.Print()
      Catch ex As Exception
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
    End If
  End Sub

  Private Sub pnlMain__Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlMain_.Paint

  End Sub
End Class
