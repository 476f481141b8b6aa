Imports ElbeZa.CIS.BO

''' <summary>
''' Sends a saved document (PDF or RTF) by e-mail with the e-mail settings of Tools > Default
''' Settings (ported from the SupportNY e-mail form).
''' </summary>
Public Class Email
    Inherits System.Windows.Forms.Form

    Public Enum EmailDocType
        None = 0
        Report = 1
    End Enum

#Region " Fields "
    ''' <summary>
    ''' Shown in the read-only Attached box and passed to SendMail as the attachment path.
    ''' </summary>
    Private FileName_ As String = ""
    Private Manager_ As CaseManager
    Private EmailDoc_ As EmailDocType = EmailDocType.None
    Friend txtTo As New TextBox, txtCC As New TextBox, txtBCC As New TextBox, txtSubject As New TextBox
    Friend txtMessageBox As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}
    Friend txtAttach As New TextBox With {.ReadOnly = True}
    Friend WithEvents btnSend As New Button With {.Text = "Send"}
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
#End Region

    Public Sub New(ByVal FileName As String, ByVal Manager As CaseManager, ByVal EmailDoc As EmailDocType)
        FileName_ = FileName
        Manager_ = Manager
        EmailDoc_ = EmailDoc
        Text = "Email"
        ClientSize = New Size(480, 360)
        StartPosition = FormStartPosition.CenterParent
        ' Each label and box pair takes a 28-pixel row starting at y = 10. After the five rows, y
        ' is 150, so the message box is 320 - 150 = 170 pixels tall and ends just above the
        ' buttons at 328.
        Dim y As Integer = 10
        For Each pair As KeyValuePair(Of String, TextBox) In New KeyValuePair(Of String, TextBox)() {
                New KeyValuePair(Of String, TextBox)("To:", txtTo), New KeyValuePair(Of String, TextBox)("CC:", txtCC),
                New KeyValuePair(Of String, TextBox)("BCC:", txtBCC), New KeyValuePair(Of String, TextBox)("Subject:", txtSubject),
                New KeyValuePair(Of String, TextBox)("Attached:", txtAttach)}
            Controls.Add(New Label With {.Text = pair.Key, .Location = New Point(10, y + 3), .AutoSize = True})
            pair.Value.SetBounds(80, y, 390, 22)
            Controls.Add(pair.Value)
            y += 28
        Next
        txtMessageBox.SetBounds(10, y, 460, 320 - y)
        btnSend.SetBounds(310, 328, 75, 25)
        btnCancel.SetBounds(395, 328, 75, 25)
        Controls.AddRange(New Control() {txtMessageBox, btnSend, btnCancel})
        ' Esc clicks btnCancel, and its DialogResult of Cancel closes the form when it is shown
        ' with ShowDialog.
        CancelButton = btnCancel
        txtAttach.Text = FileName_
    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSend.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim Mailer As New ElbeZa.MailSender
            ' A new DefaultSettings is read on each click, so settings saved in Default Settings
            ' apply to the next send without reopening this form.
            Dim Settings As DefaultEmail = New DefaultSettings().EmailSettings
            With Mailer
                .SMTPServer = Settings.SMTPServer
                .SenderName = Settings.SenderName
                .EmailFrom = Settings.EmailFrom
                .Password = Settings.Password
                .AuthEmail = Settings.AuthEmail
                .Authenticate = Settings.Authenticate
                .Port = Settings.Port
                ' The To, CC, BCC, subject and body are passed exactly as typed, and the mail
                ' always carries the one file given to the constructor.
                .SendMail(txtTo.Text, txtCC.Text, txtBCC.Text, txtSubject.Text, txtMessageBox.Text, FileName_)
            End With
            ' The cursor is reset before the message box on both paths, so the wait cursor does
            ' not stay over the dialog.
            Cursor.Current = Cursors.Default
            MessageBox.Show("Email sent successfully")
            ' The form closes only after a send that does not throw.
            Close()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' After a failure the form stays open with its text, so the user can correct it and
            ' send again.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
