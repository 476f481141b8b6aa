Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.Win32

''' <summary>
''' Tools > Default Settings and Email Setup, File > SupportNYlite > E-Mail, and the licence of this
''' unlicensed install: demo saves, updates (activation: ElbeZa.Licence.Tests).
''' </summary>
Public Class SettingsAndLicenceTests

    ''' <summary>A local SMTP server that keeps what it is sent.</summary>
    Private Class SmtpListener
        ''' <summary>
        ''' Port 0 lets the operating system pick a free loopback port; Port reads the real number
        ''' only after Start has bound it.
        ''' </summary>
        Private ReadOnly Listener_ As New TcpListener(IPAddress.Loopback, 0)
        ''' <summary>
        ''' Written by the server thread and polled by the test thread; it holds each line between
        ''' DATA and the ending dot, each followed by a line feed.
        ''' </summary>
        Public Received As String = ""

        Public ReadOnly Property Port() As Integer
            Get
                Return CType(Listener_.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        ''' <summary>
        ''' Handles exactly one client session on a background thread, then stops the listener.
        ''' </summary>
        Public Sub Start()
            Listener_.Start()
            Dim Serve As New Threading.Thread(
                Sub()
                    Using Client As TcpClient = Listener_.AcceptTcpClient(), Stream As NetworkStream = Client.GetStream()
                        Dim Reader As New StreamReader(Stream)
                        Dim Writer As New StreamWriter(Stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                        ' The 220 greeting must come first, since an SMTP client waits for it
                        ' before its first command.
                        Writer.WriteLine("220 localhost")
                        Dim Line As String = Reader.ReadLine()
                        While Line IsNot Nothing
                            ' In SMTP a line holding only a dot ends the message; that line is not
                            ' stored.
                            If Line.StartsWith("DATA") Then
                                Writer.WriteLine("354 go on")
                                Line = Reader.ReadLine()
                                While Line <> "."
                                    Received &= Line & vbLf
                                    Line = Reader.ReadLine()
                                End While
                                Writer.WriteLine("250 ok")
                            ElseIf Line.StartsWith("QUIT") Then
                                Writer.WriteLine("221 bye")
                                Exit While
                            Else
                                ' Every other command, such as EHLO, MAIL FROM or RCPT TO, is
                                ' answered 250, so the client is never refused.
                                Writer.WriteLine("250 ok")
                            End If
                            Line = Reader.ReadLine()
                        End While
                    End Using
                    Listener_.Stop()
                End Sub)
            ' A background thread cannot keep the test process alive if no client ever connects.
            Serve.IsBackground = True
            Serve.Start()
        End Sub
    End Class

    <Fact>
    Public Sub EmailSetup_SavedAndShownAgain_PasswordKeptEncrypted()
        Dim Settings As New DefaultSettings
        With Settings.EmailSettings
            .SMTPServer = "127.0.0.1"
            .Port = 2525
            .EmailFrom = "office@example.com"
            .Password = "secret"
        End With
        Settings.AttName = "A. Lawyer"
        ' The check below shows only that the stored Pwd value is not the plain password.
        Settings.Save()
        Using Key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\EzSupport\NY\Preference\Email")
            Assert.NotEqual("secret", CStr(Key.GetValue("Pwd")))
        End Using
        ' A fresh instance reloads from the registry, so getting the plain password back shows
        ' that the stored form is decrypted on load.
        Dim Again As New DefaultSettings
        Assert.Equal("A. Lawyer", Again.AttName)
        Assert.Equal("127.0.0.1", Again.EmailSettings.SMTPServer)
        Assert.Equal(2525, Again.EmailSettings.Port)
        Assert.Equal("secret", Again.EmailSettings.Password)
        ' Removes what Save wrote so later tests see no email setup; False keeps DeleteValue from
        ' throwing when AttName is absent.
        Registry.CurrentUser.DeleteSubKeyTree("Software\ValdaLor\EzSupport\NY\Preference\Email")
        Using Key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\EzSupport\NY\Preference", True)
            Key.DeleteValue("AttName", False)
        End Using
    End Sub

    ''' <summary>
    ''' Tools > Default Settings: Save closes without the save prompt (Mono validates every field as the
    ''' dialog closes); a changed field makes Close ask, and Cancel keeps the dialog open.
    ''' </summary>
    <Fact>
    Public Sub DefaultSettings_SavedClosesWithoutPrompt_ChangedAsks()
        Dim Prompts As Integer = 0
        ' The timer ticks on the UI thread, also inside a modal dialog's message loop, so it can
        ' answer a Save prompt that would otherwise block PerformClick.
        Dim Answer As New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
        AddHandler Answer.Tick, Sub()
                                    For Each Box As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Text = "Save").ToList()
                                        Prompts += 1
                                        ' Replace drops the mnemonic ampersand so "&Cancel" also
                                        ' matches.
                                        Box.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Cancel").PerformClick()
                                    Next
                                End Sub
        Dim Saved As New ElbeZa.SupportNY.GUI.frmDefaultSettings(False, DefSettingsTabs.tbConfig)
        Saved.Show()
        CType(Saved.Controls.Find("btnSave", True)(0), Button).PerformClick()
        Assert.Equal(0, Prompts)
        Assert.False(Saved.Visible)
        Dim Changed As New ElbeZa.SupportNY.GUI.frmDefaultSettings(False, DefSettingsTabs.tbConfig)
        Changed.Show()
        ' Typing into the first TextBox on the tbConfig tab marks the dialog as changed.
        Changed.Controls.Find("tbConfig", True)(0).Controls(0).Controls.OfType(Of TextBox).First().Text = "B. Counsel"
        CType(Changed.Controls.Find("btnClose", True)(0), Button).PerformClick()
        ' Pumps messages for about a second, 20 rounds of 50 ms, so the timer can tick and answer
        ' a prompt still open.
        For i As Integer = 1 To 20
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        Answer.Stop()
        Assert.Equal(1, Prompts)
        ' Cancel must leave the changed dialog open after exactly one prompt.
        Assert.True(Changed.Visible)
        Changed.Dispose()
    End Sub

    <Fact>
    Public Sub EmailForm_ReachesTheSmtpServer_BadToAddressRefused()
        Dim Server As New SmtpListener
        Server.Start()
        Dim Form As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SupportNYlite-Form.rtf")
        Dim Mailer As New ElbeZa.MailSender With {.SMTPServer = "127.0.0.1", .Port = Server.Port, .EmailFrom = "office@example.com", .SenderName = "Office"}
        ' ThrowsAny accepts any exception type, so only the message ties the failure to the To
        ' address.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() Mailer.SendMail("not an address", "", "", "Form", "Please fill in", Form))
        Assert.Equal("To Address Not Valid", ex.Message)
        Mailer.SendMail("client@example.com", "", "", "Initial data collection form attached", "Please fill in", Form)
        ' Received fills on the server thread, so the test waits up to 50 times 100 ms for the
        ' attachment name to arrive.
        For i As Integer = 1 To 50
            If Server.Received.Contains("SupportNYlite-Form.rtf") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains("Initial data collection form attached", Server.Received)
        Assert.Contains("SupportNYlite-Form.rtf", Server.Received)
    End Sub

    <Fact>
    Public Sub DemoInstall_WithoutSaveCounter_RefusesSave()
        ' CreateSubKey makes the Preference key if it is missing, so the OpenSubKey below cannot
        ' return Nothing.
        Using Key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\EzSupport\NY\Preference")
            Key.DeleteValue("FSC", False)
        End Using
        Assert.False(New DefaultSettings().IsAllowedToSaveFile())
        ' A refused save leaves no counter behind.
        Using Key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\EzSupport\NY\Preference")
            Assert.Null(Key.GetValue("FSC"))
        End Using
    End Sub

    <Fact>
    Public Sub UnlicensedInstall_RunsAsDemo_AndGetsNoUpdate()
        Dim Display As String = "", ErrMsg As String = ""
        Dim Key As New EzSupportNYKey.clsMain
        ' With no Setup key the install is unlicensed; IsPracticeValid returns False and fills
        ' Display and ErrMsg by reference.
        Assert.False(Key.IsPracticeValid(EzSupportNYKey.clsMain.EZSupNYModules.SupportNY, Display, ErrMsg))
        Assert.Equal("Demo Version.", Display)
        Assert.Equal("", ErrMsg)
        ' An unlicensed install gets no update path and no renewal code.
        Assert.Equal("", Key.GetProductUpdatePath())
        Assert.Equal("", Key.GetRenewalCode(False))
    End Sub

    <Fact>
    Public Sub StoredSetupCode_IsRefusedByTheKeyCheck()
        Using Setup As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\EzSupport\NY\Setup")
            Setup.SetValue("ProdID", "12345") : Setup.SetValue("Owner", "Someone")
            Setup.SetValue("Serial", "1-2-3") : Setup.SetValue("Key", "ABCD")
        End Using
        Dim Display As String = "", ErrMsg As String = ""
        Try
            Assert.False(New EzSupportNYKey.clsMain().IsPracticeValid(EzSupportNYKey.clsMain.EZSupNYModules.SupportNY, Display, ErrMsg))
            Assert.Equal("Demo Version.", Display)
            Assert.StartsWith("Invalid setup code", ErrMsg)
        Finally
            ' Finally removes the Setup tree even if an assert fails, so other tests still see an
            ' unlicensed install.
            Registry.CurrentUser.DeleteSubKeyTree("Software\ValdaLor\EzSupport\NY\Setup")
        End Try
    End Sub
End Class
