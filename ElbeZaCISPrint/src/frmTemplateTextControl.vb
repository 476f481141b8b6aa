' Hosts a template text editor in a window and routes every toolbar command to it. The constructor
' must store TemplateID_ and Manager_ before LoadTextControl, because the hosted control is built
' from those two fields and docked into pnlMain_. Closing, whether by the close button or any
' other route, goes through AskForSaveChangesComplete, which can cancel the close. The PDF, RTF,
' email, cache, restore and spell-check commands all work on the single textCtrl_ instance, wrap
' it in a wait cursor and report failures in a message box.
Imports System.Drawing.Printing
Imports System.Windows.Forms.PrintDialog
Imports CIS200

Public Class frmTemplateTextControl
    ''' <summary>
    ''' Declared WithEvents so that textCtrl__OnTemplateLod can handle its template-load event and
    ''' toggle the restore buttons.
    ''' </summary>
    Private WithEvents textCtrl_ As ucTemplateTextControl
    Private Manager_ As BO.CaseManager
    Private TemplateID_ As Common.OtherTemplateID

    Public Sub New(ByVal FileName As String, ByVal TemplateID As Common.OtherTemplateID,
                   ByVal Manager As ElbeZa.CIS.BO.CaseManager)
        InitializeComponent()
        TemplateID_ = TemplateID
        Manager_ = Manager
        ' The caption joins the file name passed in with the template name minus its extension,
        ' separated by " : ".
        Me.Text = FileName & " : " & Common.GetTemplateNameWithoutExtension(TemplateID)
        LoadTextControl()
    End Sub
    ''' <summary>
    ''' If the save prompt returns False, or saving throws, the close is cancelled so unsaved edits
    ''' stay on screen.
    ''' </summary>
    Private Sub frmTemplateTextControl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If AskForSaveChangesComplete() = False Then
                e.Cancel = True
            End If
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub frmTemplateTextControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+P prints the same way as the toolbar print button.
        If e.Control AndAlso e.KeyCode = Keys.P Then
            Try
                textCtrl_.Print()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub frmTemplateTextControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region "Text Control"

    Private Sub LoadTextControl()

        ' Replaces any earlier control reference; the WithEvents field rewires its handler to the
        ' new instance on assignment.
        textCtrl_ = New ucTemplateTextControl(TemplateID_, Manager_)
        textCtrl_.Dock = DockStyle.Fill
        pnlMain_.Controls.Add(textCtrl_)
        ' Brings the docked control to the front so it fills whatever space the panel's other
        ' docked children leave.
        textCtrl_.BringToFront()
    End Sub

    ''' <summary>
    ''' Returns True when there is nothing to save, when the user declines to save, or when the save
    ''' went ahead. It returns False only when the user chose Yes here but then No at the second
    ''' confirmation in SaveChangesComplete. Exceptions from saving reach the caller.
    ''' </summary>
    Private Function AskForSaveChangesComplete() As Boolean
        Dim ret As Boolean = True
        If textCtrl_.DataChanged = True AndAlso MessageBox.Show("Do you want to save changes before closing?", "Save Changes",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            ret = SaveChangesComplete()
        Else
            ' Clearing the flag after a No means a later call does not prompt again. For example,
            ' tsClose_Click asks here, then Close() raises FormClosing, which calls this method a
            ' second time.
            textCtrl_.DataChanged = False
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Saving needs a second Yes; answering No returns False, and the close callers treat that as
    ''' "stay open".
    ''' </summary>
    Private Function SaveChangesComplete() As Boolean
        Dim ret As Boolean = False
        Try
            Dim msg As String = "Form changes made will be saved with CIS file." + vbNewLine +
                                "To restore original form at any time, click on Restore Form. Continue?"

            If MessageBox.Show(msg, "Save Form Changes", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                textCtrl_.SaveTemplateData()
                ret = True
            End If

        Catch ex As Exception
            ' The cursor is reset before rethrowing so the caller's error box does not show a wait
            ' cursor.
            Cursor.Current = Cursors.Default
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try

        Return ret
    End Function

#End Region
#Region "Toolbar functions"

    Private Sub tsPrint__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPrint_.Click
        Try
            textCtrl_.Print()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsClose.Click
        Try
            If AskForSaveChangesComplete() = True Then
                Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsSavePDF__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSavePDF_.Click
        Try
            Dim strFile As String = ""

            ' A blank or whitespace-only result means no file was chosen, so nothing is written.
            strFile = GetFileName(ExternalFileType.PDF)
            If (strFile.Trim.Length > 0) Then
                Cursor.Current = Cursors.WaitCursor
                textCtrl_.SaveAsPDF(strFile)
                MessageBox.Show(strFile & " created successfully.")
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsEmailPDF__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEmailPDF_.Click
        Try
            ' If the settings are incomplete and the user declines to set them up, the code still
            ' goes on to create and email the PDF.
            If Not IsEmailSettingsValid() Then
                Dim msg As String = "You Email settings are not complete. Do you want to setup now?"
                If MessageBox.Show(msg, "Email Settings", MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                    ShowDefaultSettings()
                    ' After opening the settings, it stops here instead of emailing, so the user
                    ' must click the button again.
                    Exit Sub
                End If
            End If

            Dim strFile As String = ""
            strFile = GetFileName(ExternalFileType.PDF)
            If (strFile.Trim.Length > 0) Then
                Cursor.Current = Cursors.WaitCursor
                textCtrl_.SaveAsPDF(strFile)
                ' The email dialog opens only if the PDF really exists on disk after SaveAsPDF.
                If IO.File.Exists(strFile) Then
                    ' The Using block disposes the email dialog once ShowDialog returns.
                    Using Email As New ElbeZa.CIS.Email.Email(strFile, Manager_, ElbeZa.CIS.Email.Email.EmailDocType.None)
                        Email.ShowDialog()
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
        ' Builds a new DefaultSettings object on each call rather than keeping one in a field.
        With (New ElbeZa.CIS.BO.DefaultSettings).EmailSettings
            Return .IsSettingsValid
        End With
    End Function

    Private Sub tsSaveRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSaveRTF.Click
        Try
            Dim strFile As String = ""

            strFile = GetFileName(ExternalFileType.RTF)
            If (strFile.Trim.Length > 0) Then
                Cursor.Current = Cursors.WaitCursor
                textCtrl_.SaveAsRTF(strFile)
                MessageBox.Show(strFile & " created successfully.")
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
            ' The Boolean result is ignored here; a declined confirmation simply does nothing.
            SaveChangesComplete()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRestore.Click
        Try
            Dim msg As String = "All form changes made will be discarded and it will be restored with " &
                                "your original template. Continue?"
            If MessageBox.Show(msg, "Restore Form", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                ' Discards the saved form changes so that the original template is used again.
                textCtrl_.DeleteTemplateData()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsSpellCheck__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSpellCheck_.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            textCtrl_.StartSpellCheck()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub textCtrl__OnTemplateLod(ByVal LoadedFromFile As Boolean) Handles textCtrl_.OnTemplateLod
        ' The restore button and its separator are shown only when the control reports that the
        ' template was loaded from a file.
        tsRestore.Visible = LoadedFromFile
        tssRestore.Visible = LoadedFromFile
    End Sub

#End Region
End Class
