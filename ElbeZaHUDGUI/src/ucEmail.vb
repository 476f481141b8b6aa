' Binds the text boxes, port mask and authentication check box two-way to a DefaultEmail object
' once the control loads, so each keystroke or click updates the matching property at once. The
' authentication name and password boxes are enabled only while authentication is on, both at load
' and whenever the check box changes. The test button copies the current settings into a
' MailSender and sends a test message, then shows either a success note or the exception's
' message.
Imports ElbeZa.HUD.BO

''' <summary>
''' The e-mail settings page of Default Settings (the layout is ElbeZaSupportNYGUI's ucEmail),
''' bound to the HUD default e-mail settings.
''' </summary>
Public Class ucEmail

    Private WithEvents EmailBO_ As DefaultEmail
    Public Sub New(ByVal EmailBO As DefaultEmail)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        EmailBO_ = EmailBO

    End Sub
    Private Sub ucEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MapScreenControls()
    End Sub
    Private Sub MapScreenControls()
        ' Each block clears first because adding a second binding to the same control property
        ' throws, so a repeated load would fail without it.
        With txtSMTP
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", EmailBO_, "SMTPServer", False, DataSourceUpdateMode.OnPropertyChanged))
        End With

        With txtSenderName
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", EmailBO_, "SenderName", False, DataSourceUpdateMode.OnPropertyChanged))
        End With

        With txtSenderEmail
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", EmailBO_, "EmailFrom", False, DataSourceUpdateMode.OnPropertyChanged))
        End With

        With mskPort
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", EmailBO_, "Port", False, DataSourceUpdateMode.OnPropertyChanged))
        End With

        With chkAuth
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Checked", EmailBO_, "Authenticate", False, DataSourceUpdateMode.OnPropertyChanged))
        End With

        With txtAuthName
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", EmailBO_, "AuthEmail", False, DataSourceUpdateMode.OnPropertyChanged))
        End With

        With txtPwd
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", EmailBO_, "Password", False, DataSourceUpdateMode.OnPropertyChanged))
        End With

        ' Set from the object rather than left to CheckedChanged, since binding a false value to
        ' an unchecked box raises no change event.
        txtAuthName.Enabled = EmailBO_.Authenticate
        txtPwd.Enabled = EmailBO_.Authenticate
    End Sub

    Private Sub chkAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuth.CheckedChanged
        txtAuthName.Enabled = chkAuth.Checked
        txtPwd.Enabled = chkAuth.Checked
    End Sub

    Private Sub btnEmailTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailTest.Click
        Try

            Cursor.Current = Cursors.WaitCursor
            Dim mailer As New MailSender
            With mailer
                .SMTPServer = EmailBO_.SMTPServer
                .SenderName = EmailBO_.SenderName
                .EmailFrom = EmailBO_.EmailFrom

                .Password = EmailBO_.Password
                .AuthEmail = EmailBO_.AuthEmail
                .Authenticate = EmailBO_.Authenticate

                .Port = EmailBO_.Port

                Dim Texto As String = "Test Email from HUD."
                ' The test message is addressed to the configured sender address and uses the same
                ' text for two of the arguments.
                .SendMail(.EmailFrom, "", "", Texto, Texto, "")
                Cursor.Current = Cursors.Default
                MessageBox.Show("Test Email was successful.")
            End With
        Catch ex As Exception
            ' Reset here as well because a failed send skips the reset after SendMail.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
