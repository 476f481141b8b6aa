Imports ElbeZa.HUD.BO

''' <summary>
''' The e-mail dialog of the HUD documents: sends the attached file through the SMTP server of the
''' HUD default e-mail settings.
''' </summary>
Public Class Email

#Region " Fields "
    ''' <summary>
    ''' Set once by the constructor. Load shows it in the attachment box, but Send attaches this
    ''' path, not the box text.
    ''' </summary>
    Private FileName_ As String = ""
#End Region

    Sub New(ByVal FileName As String)
        InitializeComponent()
        FileName_ = FileName
    End Sub

    Private Sub Email_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtAttach.Text = FileName_
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim Mailer As New MailSender
            ' The default settings are read again on each click, so a changed SMTP setup applies
            ' to the next send.
            Dim Settings As DefaultEmail = New DefaultSettings().EmailSettings
            With Mailer
                .SMTPServer = Settings.SMTPServer
                .SenderName = Settings.SenderName
                .EmailFrom = Settings.EmailFrom
                .Password = Settings.Password
                .AuthEmail = Settings.AuthEmail
                .Authenticate = Settings.Authenticate
                .Port = Settings.Port
                .SendMail(txtTo.Text, txtCC.Text, txtBCC.Text, txtSubject.Text, txtMessageBox.Text, FileName_)
            End With
            ' The cursor is reset here and in the Catch, since no Finally restores it.
            Cursor.Current = Cursors.Default
            MessageBox.Show("Email sent successfully")
            ' The dialog closes only after a successful send. On failure the error is shown and
            ' the entries stay, so the user can retry.
            Close()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
